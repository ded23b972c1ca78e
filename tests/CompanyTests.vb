Imports System.IO
Imports System.Reflection

Public Class CompanyTests
    ''' <summary>A PNG of the given width, as a logo file holds it.</summary>
    Friend Shared Function Png(ByVal width As Integer) As Byte()
        Dim ms As New MemoryStream
        ' The bitmap is always 4 pixels high, and tests read back only its width, so the width is
        ' what tells one logo from another.
        Call New Bitmap(width, 4).Save(ms, Imaging.ImageFormat.Png)
        Return ms.ToArray()
    End Function

    ''' <summary>Alpha, Beta and Gamma (ids 1 to 3), logos 8, 9 and 10 pixels wide.</summary>
    Friend Shared Sub AddCompanies()
        For i = 0 To 2
            Dim name = {"Alpha", "Beta", "Gamma"}(i)
            ' CompanyPre is the name's first letter plus a dash, and CompanyPreauto counts up from
            ' 10, so i = 0 gives Alpha, A-, 10 and an 8-pixel logo.
            Db.Exec("INSERT INTO CompanyProfile (CompanyName, CompanyLogo, CompanyPre, CompanyPreauto) VALUES (@p0, @p1, @p2, @p3)", name, Png(8 + i), name(0) & "-", 10 + i)
        Next
    End Sub

    Friend Shared Sub Click(ByVal c As Control)
        ' Control has no public method that raises Click, so the protected OnClick is invoked
        ' through reflection, as a user's click would raise it.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Shared Sub Press(ByVal f As Form, ByVal name As String)
        ' Find with True searches nested containers too; the first match is cast to Button and
        ' throws if it is another control.
        CType(f.Controls.Find(name, True)(0), Button).PerformClick()
    End Sub

    Private Shared Function Boxes(ByVal f As Companyadd) As TextBox()
        ' The order matters: tests pair these boxes by index with their values and with the
        ' CompanyProfile columns, and Take(6) leaves out the last one.
        Return {f.companyname, f.companyaddress, f.companyphone, f.email, f.faxNo, f.companypre, f.CompanyPreautoTextBox1}
    End Function

    <Fact>
    Public Sub SaveAddsOneCompanyWithItsLogo()
        UI.Reset()
        ' The save shows a modal message box; without this queued OK, it stays open and Run does
        ' not return.
        UI.Answer("OK")
        UI.Run(Sub()
                   Dim f = LPO_system.My.MyProject.Forms.Companyadd
                   f.Show()
                   Dim values = {"Alpha", "Street 1", "555", "a@b.c", "556", "AL-", "7"}
                   For i = 0 To 6
                       Boxes(f)(i).Text = values(i)
                   Next
                   ' The logo comes from an 8-pixel PNG, so the stored bytes can be checked by
                   ' decoding them back to width 8.
                   f.PictureBox1.Image = Image.FromStream(New MemoryStream(Png(8)))
                   Press(f, "save")
               End Sub)
        Dim t = Db.Table("SELECT * FROM CompanyProfile")
        Assert.Equal(1, t.Rows.Count)
        Dim r = t.Rows(0)
        Assert.Equal("Alpha|Street 1|555|a@b.c|556|AL-|7", String.Join("|", {r("CompanyName"), r("CompanyAdd"), r("CompanyPhone"), r("CompanyEmail"), r("CompanyFaxNo"), r("CompanyPre"), r("CompanyPreauto")}))
        Assert.Equal(8, Image.FromStream(New MemoryStream(CType(r("CompanyLogo"), Byte()))).Width)
        ' Prompts stores each prompt as "caption: text", so this also proves that exactly one
        ' prompt appeared.
        Assert.Equal({"Save: record has been saved"}, UI.Prompts)
    End Sub

    <Fact>
    Public Sub EmptyBoxResetDigitsAndClose()
        UI.Reset()
        Dim seen = UI.Run(Function()
                              Dim f = LPO_system.My.MyProject.Forms.Companyadd
                              f.Show()
                              ' Only six boxes are filled, leaving CompanyPreautoTextBox1 empty,
                              ' so this first save must fail validation.
                              For Each b In Boxes(f).Take(6)
                                  b.Text = "x"
                              Next
                              Press(f, "save")
                              ' Distinct must yield the single text "Mandatory field.", so every
                              ' one of the seven boxes, filled or not, has to carry that same
                              ' error after the failed save.
                              Dim marks = String.Join(",", Boxes(f).Select(Function(b) f.ErrorProvider1.GetError(b)).Distinct())
                              f.CompanyPreautoTextBox1.Text = "7"
                              Press(f, "save") ' seven boxes, no logo
                              ' With all seven boxes filled but no image set, the expected mark
                              ' moves to the browse link.
                              Dim logoMark = f.ErrorProvider1.GetError(f.lnkBrowse)
                              Press(f, "reset")
                              Dim cleared = Boxes(f).All(Function(b) b.Text = "")
                              ' Each key goes through the protected OnKeyPress, and Handled being
                              ' True means the box rejected it, so "False,True,True,False" accepts
                              ' the digit and backspace (ChrW(8)) and rejects the letter and the
                              ' dash.
                              Dim keys = String.Join(",", {"5"c, "a"c, "-"c, ChrW(8)}.Select(
                                  Function(k)
                                      Dim e As New KeyPressEventArgs(k)
                                      GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.CompanyPreautoTextBox1, {e})
                                      Return e.Handled
                                  End Function))
                              ' The last two values expect this button to show Login and leave no
                              ' Companyadd open.
                              Press(f, "Guna2Button1")
                              Return {marks, logoMark, cleared, keys, LPO_system.My.MyProject.Forms.Login.Visible, Application.OpenForms.OfType(Of Companyadd).Any()}
                          End Function)
        Assert.Equal(New Object() {"Mandatory field.", "Mandatory field.", True, "False,True,True,False", True, False}, seen)
        ' Neither save may have written a row, since both failed validation.
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM CompanyProfile")))
    End Sub

    <Fact>
    Public Sub ChooseCompanyShowsTwoAndOpensTheFirst()
        UI.Reset()
        AddCompanies()
        Dim seen = UI.Run(Function()
                              Dim f = LPO_system.My.MyProject.Forms
                              f.ChooseCompany.Show()
                              ' Three companies exist, but only two slots are read; logo widths 8
                              ' and 9 show that they hold Alpha's and Beta's images.
                              Dim shown = {f.ChooseCompany.Label1.Text, f.ChooseCompany.Company1image.Image.Width, f.ChooseCompany.Label2.Text, f.ChooseCompany.Company2image.Image.Width}
                              Click(f.ChooseCompany.Company1image)
                              Dim m = f.frmMDIParent
                              ' Clicking the first image must copy company 1's id, prefix, counter
                              ' and logo into the main window, then show it and close
                              ' ChooseCompany, giving "1", "A-", "10", 8, True, False.
                              Return shown.Concat({m.companyid.Text, m.CompanyPre.Text, m.CompanyPreauto.Text, m.PictureBox2.BackgroundImage.Width, m.Visible, Application.OpenForms.OfType(Of ChooseCompany).Any()}).ToArray()
                          End Function)
        Assert.Equal(New Object() {"Alpha", 8, "Beta", 9, "1", "A-", "10", 8, True, False}, seen)
    End Sub

    <Fact>
    Public Sub EditUserOnlyForAdminAndManager()
        UI.Reset()
        AddCompanies()
        Dim hidden = UI.Run(Function()
                                Dim f = LPO_system.My.MyProject.Forms
                                Return String.Join(",", {"User", "Finance", "Admin", "Manager"}.Select(
                                    Function(role)
                                        ' Each role is set before the company is chosen, and the
                                        ' main window is closed afterwards, so the next role gets
                                        ' a new default instance.
                                        LPO_system.My.MySettings.Default.LOGGED_USER_TYPE = role
                                        f.ChooseCompany.Show()
                                        Click(f.ChooseCompany.Company1image)
                                        Dim never = f.frmMDIParent.EditUser.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                                        f.frmMDIParent.Close()
                                        Return never
                                    End Function))
                            End Function)
        ' The results follow the role order: User and Finance have EditUser hidden, while Admin
        ' and Manager do not.
        Assert.Equal("True,True,False,False", hidden)
    End Sub
End Class
