Imports System.IO
Imports LPO_system.My.MyProject

Public Class PaymentListTests
    ''' <summary>Company 1: LPO A-1 (pending, 1000) with payment 1, A-2 (approved, 2000) with payments 2 and 3; company 2: B-1 with payment 4.</summary>
    Public Shared Sub Seed()
        ' Vendor A is vendor 1 of company 1 and Vendor B is vendor 2 of company 2.
        Db.Exec("INSERT INTO Customer (VendorName, CompanyID) VALUES ('Vendor A', 1), ('Vendor B', 2)")
        Db.Exec("INSERT INTO Invoice (LPOPFX, CompanyID, VendorID, Totalprice, LPOStatus) VALUES ('A-1', 1, 1, 1000, 'Pending'), ('A-2', 1, 1, 2000, 'Approved'), ('B-1', 2, 2, 500, 'Approved')")
        ' FileIds follow insert order: 1 for A-1, 2 and 3 for A-2, 4 for B-1; only payment 2 has a
        ' stored amount.
        Db.Exec("INSERT INTO PaymentStore (LPOPFX, Paymentpercentage, Paymentamount, PaymentStatus) VALUES ('A-1', 10, NULL, 'Pending'), ('A-2', 25, 123, 'Approved'), ('A-2', 50, NULL, 'Pending'), ('B-1', 40, NULL, 'Approved')")
    End Sub

    ''' <summary>
    ''' Sorting makes the result independent of grid order; values are sorted as strings, so the ids
    ''' compared here stay below 10.
    ''' </summary>
    Public Shared Function Ids(ByVal view As DevExpress.XtraGrid.Views.Grid.GridView) As String
        Return String.Join(",", Enumerable.Range(0, view.RowCount).Select(Function(i) view.GetRowCellValue(i, "FileId").ToString()).OrderBy(Function(s) s))
    End Function

    Public Shared Function RowOf(ByVal view As DevExpress.XtraGrid.Views.Grid.GridView, ByVal fileId As Integer) As Integer
        ' First throws when no row shows that FileId, so a missing payment fails the test at this
        ' point.
        Return Enumerable.Range(0, view.RowCount).First(Function(i) CInt(view.GetRowCellValue(i, "FileId")) = fileId)
    End Function

    Private Shared Function Payment(ByVal fileId As Integer) As DataRow
        ' Rows(0) throws if the payment has been deleted.
        Return Db.Table("SELECT * FROM PaymentStore WHERE FileId = @p0", fileId).Rows(0)
    End Function

    <Fact>
    Public Sub ListShowsCompanyPaymentsWithAmounts()
        UI.Reset()
        Seed()
        Db.Exec("INSERT INTO PaymentStore (LPOPFX, PaymentStatus) VALUES ('A-2', 'Pending')") ' no percentage: amount 0
        Dim shown = UI.Run(Function()
                               UI.OpenFromMainWindow(Function(m) m.btnPaymentList)
                               Dim v = Forms.frmPaymentList.GridView1
                               Return Ids(v) & ";" & String.Join(",", {1, 2, 3, 5}.Select(Function(id) v.GetRowCellValue(RowOf(v, id), "Paymentamount").ToString()))
                           End Function)
        ' Payment 1 shows 10% of 1000 = 100, payment 2 keeps its stored 123, payment 3 shows 50%
        ' of 2000 = 1000, and payment 5 has no percentage and shows 0; payment 4 of company 2 is
        ' absent.
        Assert.Equal("1,2,3,5;100,123,1000,0", shown)
        ' The role changes only after the first list is read, then the list is closed and reopened
        ' so the new role takes effect.
        LPO_system.My.MySettings.Default.LOGGED_USER_TYPE = "Finance"
        Dim finance = UI.Run(Function()
                                 Forms.frmPaymentList.Close()
                                 UI.OpenFromMainWindow(Function(m) m.btnPaymentList)
                                 Return Ids(Forms.frmPaymentList.GridView1)
                             End Function)
        ' Finance sees only payment 2, the Approved payment of company 1.
        Assert.Equal("2", finance)
    End Sub

    <Fact>
    Public Sub StatusChangeFollowsTheLpo()
        UI.Reset()
        Seed()
        UI.Run(Sub() UI.OpenFromMainWindow(Function(m) m.btnPaymentList))
        Dim pick = Sub(id As Integer, status As String) UI.Run(Sub()
                                                                   Dim v = Forms.frmPaymentList.GridView1
                                                                   UI.PickValue(v, RowOf(v, id), "PaymentStatus", status)
                                                               End Sub)
        pick(1, "Approved")
        ' Payment 1 belongs to A-1, which is still Pending, so approving it is refused and nothing
        ' is written.
        Assert.Equal("Appove the LPO 1st", UI.LastAlert())
        Assert.Equal("Pending", Payment(1)("PaymentStatus"))
        Assert.True(IsDBNull(Payment(1)("ApprovedUsername")))

        UI.Answer("Yes")
        pick(3, "Approved")
        Dim p = Payment(3)
        ' Approving payment 3 fills in its amount, 50% of A-2's 2000 = 1000, along with the
        ' approver's name and notification 3.
        Assert.Equal({"Approved", "System  Admin", "1000", "3"}, {p("PaymentStatus"), p("ApprovedUsername"), p("Paymentamount").ToString(), p("notification")})

        UI.Answer("Yes", "=Too early")
        ' Declining is allowed on a Pending LPO's payment: payment 1 takes Declined, the entered
        ' comment and notification 5.
        pick(1, "Declined")
        p = Payment(1)
        Assert.Equal({"Declined", "Too early", "5"}, {p("PaymentStatus"), p("Paymentcomment"), p("notification")})

        UI.Answer("Yes")
        pick(2, "Completed")
        ' Completed is stored in lower case.
        Assert.Equal("completed", Payment(2)("PaymentStatus"))
        Assert.Empty(UI.Errors)
    End Sub

    <Fact>
    Public Sub AttachmentIsOpenedOrMissing()
        UI.Reset()
        Seed()
        Dim data As Byte() = {37, 80, 68, 70, 1, 2}
        Db.Exec("UPDATE PaymentStore SET FileName = 't3-pay.pdf', FileType = '.pdf', ImageData = @p0 WHERE FileId = 2", data)
        Dim written = Path.Combine(System.Windows.Forms.Application.StartupPath, "t3-pay.pdf")
        ' Because a 100-byte file of that name already exists, reading back exactly the 6 stored
        ' bytes shows the file is replaced in full, not overwritten in place.
        File.WriteAllBytes(written, New Byte(99) {}) ' an earlier, longer copy of the same name
        Try
            UI.Run(Sub()
                       UI.OpenFromMainWindow(Function(m) m.btnPaymentList)
                       Dim v = Forms.frmPaymentList.GridView1
                       UI.ClickCell(v, RowOf(v, 2), "Attachment")
                   End Sub)
            Assert.Equal(data, File.ReadAllBytes(written))
            Assert.Empty(UI.Prompts)
            Assert.Empty(UI.Errors)
        Finally
            ' Deleting in Finally means a failed assertion does not leave the file behind.
            File.Delete(written)
        End Try
        UI.Run(Sub() UI.ClickCell(Forms.frmPaymentList.GridView1, RowOf(Forms.frmPaymentList.GridView1, 1), "Attachment"))
        ' Payment 1 has no stored file, so its Attachment click only raises this alert.
        Assert.Equal("No Attachment", UI.LastAlert())
    End Sub

    <Fact>
    Public Sub UploadStoresThePdf()
        UI.Reset()
        Seed()
        ' A PDF in the temp folder serves as the upload source.
        Dim pdf = Path.Combine(Path.GetTempPath(), "t3-cheque.pdf")
        Dim data As Byte() = {37, 80, 68, 70, 45, 49, 46, 52, 10}
        File.WriteAllBytes(pdf, data)
        UI.Answer("Yes", "=" & pdf)
        UI.Run(Sub()
                   UI.OpenFromMainWindow(Function(m) m.btnPaymentList)
                   Dim v = Forms.frmPaymentList.GridView1
                   UI.ClickCell(v, RowOf(v, 3), "Upload")
               End Sub)
        ' The source is deleted before the row is read, so the stored bytes must be the copy held
        ' in the database.
        File.Delete(pdf)
        Dim p = Payment(3)
        Assert.Equal({"t3-cheque.pdf", ".pdf"}, {p("FileName"), p("FileType")})
        Assert.Equal(data, CType(p("ImageData"), Byte()))
        ' AddedOn gets a value on upload.
        Assert.False(IsDBNull(p("AddedOn")))
        ' Only the clicked payment gets the file; payment 1 keeps no data.
        Assert.True(IsDBNull(Payment(1)("ImageData")))
    End Sub

    <Fact>
    Public Sub GridClickPausesAutoRefresh()
        UI.Reset()
        Seed()
        Dim pauseAndResume = Function(t As Timer, button As Button, panel As Control, grid As Control)
                                 ' The state string is timer enabled, button visible, panel
                                 ' visible.
                                 Dim s = Function() $"{t.Enabled} {button.Visible} {panel.Visible}"
                                 Dim before = s()
                                 ' Control.OnClick is protected; reflection raises the grid's
                                 ' Click as a user click would.
                                 GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {EventArgs.Empty})
                                 Dim paused = s()
                                 button.PerformClick()
                                 Return String.Join("/", before, paused, s())
                             End Function
        Dim states = UI.Run(Function()
                                UI.OpenFromMainWindow(Function(m) m.btnPaymentList)
                                UI.OpenFromMainWindow(Function(m) m.btnPaymentHistory)
                                Dim l = Forms.frmPaymentList, h = Forms.PaymentHistroy
                                ' The same sequence runs on frmPaymentList and on PaymentHistroy,
                                ' holding both forms to one behavior.
                                Return {pauseAndResume(l.Timer1, l.Guna2Button3, l.Panel1, l.GridControl1), pauseAndResume(h.Timer1, h.Guna2Button3, h.Panel1, h.GridControl1)}
                            End Function)
        ' Each form starts refreshing with the button hidden, pauses and shows the button after a
        ' grid click, and resumes and hides it again once the button is pressed.
        Assert.Equal({"True False False/False True True/True False False", "True False False/False True True/True False False"}, states)
    End Sub

    <Fact>
    Public Sub HistoryShowsCompanyPaymentsAndOpensAttachment()
        UI.Reset()
        Seed()
        Dim data As Byte() = {1, 2, 3}
        Db.Exec("UPDATE PaymentStore SET FileName = 't3-hist.pdf', FileType = '.pdf', ImageData = @p0 WHERE FileId = 3", data)
        Dim written = Path.Combine(System.Windows.Forms.Application.StartupPath, "t3-hist.pdf")
        ' A longer copy is written first, so the read-back proves the file was replaced whole.
        File.WriteAllBytes(written, New Byte(99) {})
        Try
            Dim shown = UI.Run(Function()
                                   UI.OpenFromMainWindow(Function(m) m.btnPaymentHistory)
                                   Dim v = Forms.PaymentHistroy.GridView1
                                   UI.ClickCell(v, RowOf(v, 3), "Attachment")
                                   Return Ids(v)
                               End Function)
            ' History lists payments 1 to 3 of company 1 whatever their status, and not company
            ' 2's payment 4.
            Assert.Equal("1,2,3", shown)
            Assert.Equal(data, File.ReadAllBytes(written))
            Assert.Empty(UI.Prompts)
            Assert.Empty(UI.Errors)
        Finally
            File.Delete(written)
        End Try
    End Sub
End Class
