Imports System.IO
Imports App = LPO_system.My.MyProject

Public Class LPOFormsTests
    ' LPO A-1 of company 1 with two payment terms and two stored files of one name; B-1 of company 2.
    Private Function Open() As LPOList
        ' Company 1 gets vendors 1 and 2 (Acme, Beta) and company 2 gets vendor 3, so the Edit
        ' form's vendor list can be checked to hold only company 1's names.
        Db.Exec("INSERT INTO Customer (VendorName, CompanyID) VALUES ('Acme', 1), ('Beta', 1), ('Other Co', 2)")
        ' The same two dates go to both LPOs; A-1 becomes InvoiceID 1 and B-1 InvoiceID 2, which
        ' the later ORDER BY InvoiceID relies on.
        Db.Exec("INSERT INTO Invoice (LPOPFX, CompanyID, VendorID, UserName, LPOStatus, Paymenttype, ProjectsName, Quotationref, Totalprice, Startdate, Enddate) VALUES ('A-1', 1, 1, 'u', 'Pending', 'Cheque', 'Bridge', 'Q-7', 1000, @p0, @p1), ('B-1', 2, 3, 'u', 'Approved', 'Cash', 'Road', 'Q-9', 50, @p0, @p1)", #1/10/2024#, #2/20/2024#)
        Db.Exec("INSERT INTO PaymentStore (LPOPFX, Paymentpercentage, Paymentamount, Paymentdisciption, PaymentStatus) VALUES ('A-1', 40, 400, 'Advance', 'Approved'), ('A-1', 60, 600, 'Balance', 'Pending'), ('B-1', 100, 50, 'Full', 'Pending')")
        ' Both A-1 files share one name but hold 6 and 2 bytes, so opening the second after the
        ' first shows whether the written file is replaced whole.
        Db.Exec("INSERT INTO FileStore (LPOPFX, FileName, FileType, ImageData) VALUES ('A-1', 'lpo-t2.pdf', '.pdf', @p0), ('A-1', 'lpo-t2.pdf', '.pdf', @p1), ('B-1', 'b.pdf', '.pdf', @p1)", New Byte() {1, 2, 3, 4, 5, 6}, New Byte() {9, 9})
        ' The list is reached through the main window's LPO List button, and the default form
        ' instance is returned so later steps can read its grid.
        Return UI.Run(Function()
                          UI.OpenFromMainWindow(Function(m) m.btnLPOList)
                          Return App.Forms.LPOList
                      End Function)
    End Function

    Private Function OpenForm(Of T As Form)() As T
        ' Single fails if the form was not opened or was opened twice, so each click must open
        ' exactly one window of type T.
        Return UI.Run(Function() Application.OpenForms.OfType(Of T)().Single())
    End Function

    <Fact>
    Public Sub EditShowsAndUpdatesTheLPO()
        UI.Reset()
        Dim l = Open()
        UI.Answer("Yes")
        UI.Run(Sub() UI.ClickCell(l.GridView1, 0, "Edit"))
        Dim f = OpenForm(Of CreateLPO)()
        ' Expected fields in order: start and end date, LPO prefix, status, payment type, project,
        ' quotation, the vendor choices (company 1's only), the chosen vendor with its combo
        ' disabled, and the save button's caption.
        Assert.Equal("2024-01-10 2024-02-20|A-1|Pending|Cheque|Bridge|Q-7|Acme,Beta|Acme False|UPDATE",
                     UI.Run(Function() String.Join("|", CDate(f.StartDate.EditValue).ToString("yyyy-MM-dd") & " " & CDate(f.Enddate.EditValue).ToString("yyyy-MM-dd"),
                        f.txtinvoicepfr.Text, f.LPOStatusComboBox.SelectedItem, f.PaymentmodeComboBox.SelectedItem, f.projectnameComboBox1.Text, f.Quotationref.Text,
                        String.Join(",", f.CustomerNameComboBox11.Items.Cast(Of Object)().Select(Function(x) f.CustomerNameComboBox11.GetItemText(x))),
                        f.CustomerNameComboBox11.Text & " " & f.CustomerNameComboBox11.Enabled, f.Guna2Button2.Text)))
        UI.Answer("OK")
        UI.Run(Sub()
                   f.Enddate.EditValue = #3/31/2024#
                   f.LPOStatusComboBox.SelectedItem = "Approved"
                   f.PaymentmodeComboBox.SelectedItem = "Cash"
                   f.projectnameComboBox1.Text = "Tunnel"
                   f.Quotationref.Text = "Q-8"
                   ' Clicking UPDATE saves the edited fields of A-1; the end date of 31 March
                   ' replaces 20 February.
                   f.Guna2Button2.PerformClick()
               End Sub)
        Dim rows = Db.Table("SELECT Enddate, LPOStatus, Paymenttype, ProjectsName, Quotationref FROM Invoice ORDER BY InvoiceID").Rows
        Assert.Equal(#3/31/2024#, CDate(rows(0)(0)).Date)
        Assert.Equal("Approved Cash Tunnel Q-8", String.Join(" ", rows(0).ItemArray.Skip(1)))
        ' B-1 must keep its seeded values, showing the update touched no other invoice.
        Assert.Equal("Approved Cash Road Q-9", String.Join(" ", rows(1).ItemArray.Skip(1)))
        Assert.Equal("Update: record has been updated", UI.Prompts.Last())
        ' The edit form is expected to close itself after a successful update.
        Assert.True(UI.Run(Function() f.IsDisposed))
    End Sub

    <Fact>
    Public Sub PrintShowsTheLPOPage()
        UI.Reset()
        Dim l = Open()
        UI.Run(Sub() UI.ClickCell(l.GridView1, 0, "Print"))
        Dim r = OpenForm(Of report)()
        Assert.Equal("A-1 Acme", UI.Run(Function() r.TextBox1.Text & " " & r.TextBox2.Text))
        ' The report's lines are read only once at least one exists, so the checks do not run
        ' before the page is filled.
        Assert.True(UI.WaitFor(Function() r.Lines.Count > 0))
        UI.Run(Sub() r.btnPrint.PerformClick())
        Dim lines = UI.Run(Function() r.Lines.ToList())
        For Each line In {"LPO No.: A-1", "Vendor: Acme", "Project: Bridge", "Payment Type: Cheque", "Quotation Ref.: Q-7", "Total Price: 1000", "Status: Pending"}
            Assert.Contains(line, lines)
        Next
        ' Everything after the heading line must be exactly the two A-1 terms in stored order;
        ' B-1's term must not appear.
        Dim terms = lines.Skip(lines.IndexOf("Payment terms (percentage, amount, description, status):") + 1)
        Assert.Equal({"40%    400    Advance    Approved", "60%    600    Balance    Pending"}, terms)
        Assert.Empty(UI.Errors)
    End Sub

    <Fact>
    Public Sub AttachmentListsAndOpensTheFiles()
        UI.Reset()
        Dim l = Open()
        UI.Run(Sub() UI.ClickCell(l.GridView1, 0, "Attachment"))
        Dim p = OpenForm(Of frmPDFview)()
        ' Files 1 and 2 belong to A-1; file 3 is B-1's and must not be listed.
        Assert.Equal("A-1|System  Admin|1,2", UI.Run(Function() p.txtinvoicepfr.Text & "|" & p.txtusername.Text & "|" &
                                                String.Join(",", p.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(x) x.Cells("FileId").Value))))
        UI.Answer("OK") ' for an error prompt, which must not come
        Dim written = Path.Combine(Application.StartupPath, "lpo-t2.pdf")
        Try
            UI.Run(Sub()
                       p.DataGridView1.CurrentCell = p.DataGridView1.Rows(0).Cells(0)
                       p.btnOpen.PerformClick()
                   End Sub)
            ' Opening writes the selected row's bytes to a file named after its FileName under the
            ' startup folder.
            Assert.Equal(New Byte() {1, 2, 3, 4, 5, 6}, File.ReadAllBytes(written))
            ' The second file of the same name, shorter, replaces the first one's bytes.
            UI.Run(Sub()
                       p.DataGridView1.CurrentCell = p.DataGridView1.Rows(1).Cells(0)
                       p.btnOpen.PerformClick()
                   End Sub)
            Assert.Equal(New Byte() {9, 9}, File.ReadAllBytes(written))
            Assert.Empty(UI.Prompts)
        Finally
            ' The written file is removed even when an assertion fails, so later runs start
            ' without it.
            File.Delete(written)
        End Try
    End Sub
End Class
