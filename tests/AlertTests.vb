''' <summary>
''' Builds one alert of each of the four types on the shared UI thread. It checks that each alert
''' shows its message, a back colour specific to its type, and an icon while visible, then that all
''' of them dispose themselves.
''' </summary>
Public Class AlertTests
    <Fact>
    Public Sub AlertShowsTypeAndClosesItself()
        UI.Reset()
        Dim types = {frmAlert.alertTypeEnum.Success, frmAlert.alertTypeEnum.Error, frmAlert.alertTypeEnum.Info, frmAlert.alertTypeEnum.Warning}
        Dim alerts = UI.Run(Function() types.Select(
                                Function(t)
                                    Dim a As New frmAlert
                                    a.setAlert("Done " & t.ToString(), t)
                                    Return a
                                End Function).ToArray())
        Dim seen = UI.Run(Function() alerts.Select(Function(a) a.lblMsg.Text & " " & a.BackColor.Name & " " & (a.Visible AndAlso a.picIcon.Image IsNot Nothing)).ToArray())
        Assert.Equal({"Done Success SeaGreen True", "Done Error DarkRed True", "Done Info RoyalBlue True", "Done Warning DarkOrange True"}, seen)
        ' The test never closes the alerts, so it polls for up to eight seconds for each of them
        ' to become disposed.
        Assert.True(UI.WaitFor(Function() alerts.All(Function(a) a.IsDisposed), 8))
    End Sub
End Class
