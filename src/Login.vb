Imports System.Data.SqlClient
''' <summary>
''' The start form: checks the user id and password against ApplicationUser and opens ChooseCompany.
''' </summary>
Public Class Login
    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        ' A blank user id or password stops here before any database call, but text of only spaces
        ' passes on to the query. Or evaluates both sides, which does no harm with two Text reads.
        If txtUserID.Text = "" Or txtPassword.Text = "" Then
            MsgBox("Enter your user id and password.", MsgBoxStyle.Exclamation, "Login")
            Exit Sub
        End If
        Using con As New SqlConnection(dbUtilities.CnString)
            con.Open()
            ' Login succeeds only when the query returns a row that matches both values exactly as
            ' typed. The parameters keep the typed text out of the SQL itself.
            Dim cmd As New SqlCommand("SELECT USER_ID, Password, UserType FROM ApplicationUser WHERE USER_ID = @USER_ID AND Password = @Password", con)
            cmd.Parameters.AddWithValue("@USER_ID", txtUserID.Text)
            cmd.Parameters.AddWithValue("@Password", txtPassword.Text)
            Dim read As SqlDataReader = cmd.ExecuteReader()
            If Not read.Read() Then
                MsgBox("Wrong user id or password.", MsgBoxStyle.Critical, "Login")
                Exit Sub
            End If
            ' The row's values go into My.Settings, where later forms can read who is logged in
            ' and with what type.
            My.Settings.LOGGED_USER_ID = read("USER_ID").ToString
            My.Settings.LOGGED_USER_PASSWORD = read("Password").ToString
            My.Settings.LOGGED_USER_TYPE = read("UserType").ToString
        End Using
        ChooseCompany.Show()
        Me.Close()
    End Sub

    Private Sub lnkAddCompany_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAddCompany.LinkClicked
        ' Login is hidden rather than closed, so it stays alive while Companyadd is open.
        Companyadd.Show()
        Me.Hide()
    End Sub
End Class
