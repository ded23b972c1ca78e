Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices

Public Class StartTests
    <Fact>
    Public Sub StartObjectOpensLogin()
        UI.Reset()
        Dim seen = UI.Run(Function()
                              ' A new application object is built directly so that only its
                              ' start-up step runs, not the whole program.
                              Dim app As New LPO_system.My.MyApplication
                              Dim hidden = BindingFlags.NonPublic Or BindingFlags.Instance
                              ' OnCreateMainForm is protected, so reflection calls it the way
                              ' start-up would.
                              app.GetType().GetMethod("OnCreateMainForm", hidden).Invoke(app, Nothing)
                              Dim base = GetType(WindowsFormsApplicationBase)
                              ' MainForm and ShutdownStyle are protected on
                              ' WindowsFormsApplicationBase and are read by reflection.
                              Return {base.GetProperty("MainForm", hidden).GetValue(app) Is LPO_system.My.MyProject.Forms.Login, base.GetProperty("ShutdownStyle", hidden).GetValue(app)}
                          End Function)
        ' Login is the main form and the program keeps running until every form closes, so Login
        ' can close once ChooseCompany is open.
        Assert.Equal(New Object() {True, ShutdownMode.AfterAllFormsClose}, seen)
    End Sub

    <Fact>
    Public Sub LoginChecksIdAndPassword()
        UI.Reset()
        Db.Exec("INSERT INTO ApplicationUser (USER_ID, Password, UserType) VALUES ('fin', 'pw', 'Finance')")
        Dim s = LPO_system.My.MySettings.Default
        ' The stored password is emptied so the check below can show that failed logins leave it
        ' empty.
        s.LOGGED_USER_PASSWORD = ""
        UI.Answer("OK", "OK")
        Dim stays = UI.Run(Function()
                               Dim f = LPO_system.My.MyProject.Forms.Login
                               f.Show()
                               f.txtUserID.Text = "fin"
                               f.txtPassword.Text = "bad"
                               ' A wrong password, then an empty one, must each be refused with
                               ' its own prompt.
                               f.btnLogin.PerformClick()
                               f.txtPassword.Text = ""
                               f.btnLogin.PerformClick()
                               Return f.Visible
                           End Function)
        Assert.True(stays)
        Assert.Equal({"Login: Wrong user id or password.", "Login: Enter your user id and password."}, UI.Prompts)
        ' Both failed attempts leave the logged-in id, password and type unchanged.
        Assert.Equal("admin||Admin", s.LOGGED_USER_ID & "|" & s.LOGGED_USER_PASSWORD & "|" & s.LOGGED_USER_TYPE)
        Dim seen = UI.Run(Function()
                              Dim f = LPO_system.My.MyProject.Forms
                              f.Login.txtPassword.Text = "pw"
                              ' A correct password opens ChooseCompany and closes Login.
                              f.Login.btnLogin.PerformClick()
                              Return {f.ChooseCompany.Visible, Application.OpenForms.OfType(Of Login).Any()}
                          End Function)
        Assert.Equal({True, False}, seen)
        ' The logged-in settings now hold the user's id, password and type from ApplicationUser.
        Assert.Equal("fin|pw|Finance", s.LOGGED_USER_ID & "|" & s.LOGGED_USER_PASSWORD & "|" & s.LOGGED_USER_TYPE)
    End Sub

    <Fact>
    Public Sub MainWindowOpensTheChosenCompanysForms()
        UI.Reset()
        CompanyTests.AddCompanies()
        ' Each company gets one Pending LPO and one payment, so every list can show which company
        ' is in use.
        Db.Exec("INSERT INTO Invoice (LPOPFX, CompanyID, LPOStatus, Totalprice) VALUES ('A-1', 1, 'Pending', 100), ('B-1', 2, 'Pending', 200)")
        Db.Exec("INSERT INTO PaymentStore (LPOPFX, Paymentpercentage, PaymentStatus) VALUES ('A-1', 50, 'Pending'), ('B-1', 50, 'Pending')")
        Dim seen = UI.Run(Function()
                              Dim f = LPO_system.My.MyProject.Forms
                              f.ChooseCompany.Show()
                              ' Choosing the second company opens the main window for company 2.
                              CompanyTests.Click(f.ChooseCompany.Company2image)
                              Dim m = f.frmMDIParent
                              Dim r As New List(Of Object) From {m.companyid.Text, m.PictureBox2.BackgroundImage.Width}
                              For Each item In {m.btnDashboard, m.btnLPOList, m.btnPaymentList, m.btnPaymentHistory}
                                  item.PerformClick()
                              Next
                              For Each child As Form In {f.Dashboared, f.LPOList, f.frmPaymentList, f.PaymentHistroy}
                                  ' Each form must open as a visible MDI child of the main window.
                                  r.Add(child.MdiParent Is m AndAlso child.Visible)
                              Next
                              r.Add(f.Dashboared.TotalLPOButton.Text)
                              For Each v In {f.LPOList.GridView1, f.frmPaymentList.GridView1, f.PaymentHistroy.GridView1}
                                  r.Add(String.Join(",", Enumerable.Range(0, v.RowCount).Select(Function(i) v.GetRowCellValue(i, "LPOPFX"))))
                              Next
                              Return r.ToArray()
                          End Function)
        ' Expected: company id 2, an image 9 wide, all four children shown, a dashboard count of
        ' 1, and only B-1 in every grid.
        Assert.Equal(New Object() {"2", 9, True, True, True, True, "Total LPO:- 1", "B-1", "B-1", "B-1"}, seen)
        Assert.Empty(UI.Errors)
    End Sub
End Class
