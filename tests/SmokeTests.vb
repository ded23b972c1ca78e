Public Class SmokeTests
    <Fact>
    Public Sub LoginOpens()
        UI.Reset()
        Dim shown = UI.Run(Function()
                               LPO_system.My.MyProject.Forms.Login.Show()
                               Return LPO_system.My.MyProject.Forms.Login.Visible
                           End Function)
        Assert.True(shown)
    End Sub
End Class
