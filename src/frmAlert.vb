''' <summary>
''' A small notice in the corner of the screen: the type's icon and colour, the message, and a close
''' button. It closes itself after a few seconds.
''' </summary>
Public Class frmAlert
    Public Enum alertTypeEnum
        Success
        Warning
        [Error]
        Info
    End Enum

    Public Sub setAlert(ByVal msg As String, ByVal type As alertTypeEnum)
        Select Case type
            Case alertTypeEnum.Success
                Me.BackColor = Color.SeaGreen
                picIcon.Image = My.Resources.Checkmark_28px
            Case alertTypeEnum.Error
                Me.BackColor = Color.DarkRed
                picIcon.Image = My.Resources.Error_28px
            Case alertTypeEnum.Info
                Me.BackColor = Color.RoyalBlue
                picIcon.Image = My.Resources.Info_28px
            Case alertTypeEnum.Warning
                Me.BackColor = Color.DarkOrange
                picIcon.Image = My.Resources.Warning_28px
        End Select
        lblMsg.Text = msg
        Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
        Me.Location = New Point(area.Right - Me.Width - 10, area.Bottom - Me.Height - 10)
        Me.Show()
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Me.Close()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
