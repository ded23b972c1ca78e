''' <summary>
''' Seeds two companies, one vendor, LPOs in every status and some payments, then opens the
''' dashboard as company 1 through the main window. It checks that the tiles count only company 1's
''' LPOs and that the grid lists company 1's payments. It also checks that the Approved and Pending
''' tiles open LPOList filtered to that status, and then approves the single row of the list opened
''' last.
''' </summary>
Public Class DashboardTests
    <Fact>
    Public Sub TilesCountTheCompanysLposAndOpenTheFilteredList()
        UI.Reset()
        Db.Exec("INSERT INTO CompanyProfile (CompanyName) VALUES ('Alpha'), ('Beta')")
        Db.Exec("INSERT INTO Customer (VendorName, CompanyID) VALUES ('Vend', 1)")
        ' Company 1 holds six LPOs (two Approved, one Pending, one Completed, two Declined); B-1
        ' belongs to company 2 and must not be counted.
        Db.Exec("INSERT INTO Invoice (LPOPFX, CompanyID, VendorID, LPOStatus) VALUES ('A-1', 1, 1, 'Approved'), ('A-2', 1, 1, 'Approved'), ('A-3', 1, 1, 'Pending'), ('A-4', 1, 1, 'Completed'), ('A-5', 1, 1, 'Declined'), ('A-6', 1, 1, 'Declined'), ('B-1', 2, 1, 'Pending')")
        ' Two payments on A-1 and one on A-3 give three company-1 grid rows, and B-1's payment
        ' drops out with its company.
        Db.Exec("INSERT INTO PaymentStore (LPOPFX, Paymentamount) VALUES ('A-1', 10), ('A-1', 20), ('A-3', 30), ('B-1', 40)")
        Dim seen = UI.Run(Function()
                              Dim f = LPO_system.My.MyProject.Forms
                              UI.OpenFromMainWindow(Function(m) m.btnDashboard)
                              Dim d = f.Dashboared
                              Dim r As New List(Of Object) From {String.Join(" ", {d.TotalLPOButton, d.Approvedlpobutton, d.PendingLPO, d.Completedlpo, d.DeclinedLPO}.Select(Function(b) b.Text))}
                              Dim g = d.GridView1
                              ' The rows are sorted before joining, so the check does not depend
                              ' on the grid's row order.
                              r.Add(String.Join("|", Enumerable.Range(0, g.RowCount).Select(Function(i) String.Join(" ", {"CompanyName", "LPOPFX", "VendorName", "Paymentamount"}.Select(Function(c) g.GetRowCellValue(i, c)))).OrderBy(Function(x) x)))
                              For Each tile In {d.Approvedlpobutton, d.PendingLPO}
                                  tile.PerformClick()
                                  Dim v = f.LPOList.GridView1
                                  r.Add(f.LPOList.Visible & " " & String.Join(",", Enumerable.Range(0, v.RowCount).Select(Function(i) v.GetRowCellValue(i, "LPOPFX") & ":" & v.GetRowCellValue(i, "LPOStatus")).OrderBy(Function(x) x)))
                              Next
                              Return r.ToArray()
                          End Function)
        Assert.Equal(New Object() {"Total LPO:- 6 Approved LPO:- 2 Pending LPO:- 1 Completed LPO:- 1 Declined LPO:- 2",
                                   "Alpha A-1 Vend 10|Alpha A-1 Vend 20|Alpha A-3 Vend 30",
                                   "True A-1:Approved,A-2:Approved", "True A-3:Pending"}, seen)
        ' A status change in the list the Pending tile opened: stored, alerted, and the row leaves the list.
        UI.Answer("Yes")
        ' Row 0 is A-3, the Pending list's only row, and the queued "Yes" answers the confirmation
        ' that the status change asks for.
        UI.Run(Sub() UI.PickValue(LPO_system.My.MyProject.Forms.LPOList.GridView1, 0, "LPOStatus", "Approved"))
        Assert.Equal("System  Admin|Approved|3", String.Join("|", Db.Table("SELECT ApprovedName, LPOStatus, notification FROM Invoice WHERE LPOPFX = 'A-3'").Rows(0).ItemArray))
        Assert.NotNull(UI.LastAlert())
        Assert.Equal(0, UI.Run(Function() LPO_system.My.MyProject.Forms.LPOList.GridView1.RowCount))
    End Sub
End Class
