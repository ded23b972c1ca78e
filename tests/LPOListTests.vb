Imports System.Reflection
Imports App = LPO_system.My.MyProject
Imports Settings = LPO_system.My.MySettings

Public Class LPOListTests
    ' Three LPOs of company 1 (Pending, Approved, Declined) and one of company 2.
    Private Sub Seed()
        ' Vendor 1 is Acme of company 1 and every company 1 LPO uses it, so each grid row should
        ' read as the prefix followed by Acme.
        Db.Exec("INSERT INTO Customer (VendorName, CompanyID) VALUES ('Acme', 1), ('Other Co', 2)")
        ' InvoiceIDs follow insert order (1 A-1, 2 A-2, 3 A-3, 4 B-1), which Row(id) below depends
        ' on.
        Db.Exec("INSERT INTO Invoice (LPOPFX, CompanyID, VendorID, UserName, LPOStatus) VALUES ('A-1', 1, 1, 'u', 'Pending'), ('A-2', 1, 1, 'u', 'Approved'), ('A-3', 1, 1, 'u', 'Declined'), ('B-1', 2, 2, 'u', 'Approved')")
    End Sub

    ' The list opened from the main window's bar, company 1 chosen as ChooseCompany sets it.
    Private Function Open(ByVal role As String) As LPOList
        Return UI.Run(Function()
                          ' The role is set before the list opens, since the grid rows, status
                          ' choices and Delete column are expected to differ by role.
                          Settings.Default.LOGGED_USER_TYPE = role
                          UI.OpenFromMainWindow(Function(m) m.btnLPOList)
                          Return App.Forms.LPOList
                      End Function)
    End Function

    Private Function Row(ByVal id As Integer) As DataRow
        ' Rows(0) throws if no invoice has that id.
        Return Db.Table("SELECT * FROM Invoice WHERE InvoiceID = @p0", id).Rows(0)
    End Function

    <Fact>
    Public Sub ListAndChoicesByRole()
        UI.Reset()
        Seed()
        Dim all = "A-1 Acme,A-2 Acme,A-3 Acme|"
        ' Admin and Manager see all three company 1 LPOs, every status and the Delete column; User
        ' sees the same rows but may only choose Pending and has no Delete; Finance sees only the
        ' Approved A-2 and may choose Completed or Declined.
        Dim expected As New Dictionary(Of String, String) From {
            {"Admin", all & "Approved,Completed,Declined,Pending|True"}, {"Manager", all & "Approved,Completed,Declined,Pending|True"},
            {"User", all & "Pending|False"}, {"Finance", "A-2 Acme|Completed,Declined|True"}}
        For Each role In expected.Keys
            Dim l = Open(role)
            Assert.Equal(expected(role), UI.Run(Function()
                                                    Dim v = l.GridView1
                                                    Dim shown = String.Join(",", Enumerable.Range(0, v.RowCount).Select(Function(i) v.GetRowCellValue(i, "LPOPFX") & " " & v.GetRowCellValue(i, "VendorName")))
                                                    shown &= "|" & String.Join(",", l.RepositoryItemComboBox1.Items.Cast(Of Object)()) & "|" & v.Columns("Delete").Visible
                                                    ' Closing the list lets the next role's Open build a
                                                    ' fresh form under that role.
                                                    l.Close()
                                                    Return shown
                                                End Function))
        Next
    End Sub

    <Fact>
    Public Sub StatusChangeRecordsWhoAndWhy()
        UI.Reset()
        Seed()
        Dim v = Open("Admin").GridView1
        UI.Answer("No")
        UI.Run(Sub() UI.PickValue(v, 0, "LPOStatus", "Declined"))
        ' After "No", A-1 must still be Pending.
        Assert.Equal("Pending", Row(1)("LPOStatus"))
        UI.Answer("Yes")
        UI.Run(Sub() UI.PickValue(v, 0, "LPOStatus", "Approved"))
        ' Approving records the approver's name and sets notification to 3.
        Assert.Equal("System  Admin|Approved|3", Row(1)("ApprovedName") & "|" & Row(1)("LPOStatus") & "|" & Row(1)("notification"))
        Assert.Equal("Record 'Approved' successfully", UI.LastAlert())
        UI.Answer("Yes")
        UI.Run(Sub() UI.PickValue(v, 1, "LPOStatus", "Pending"))
        ' Grid row 1 is A-2 (InvoiceID 2); moving it back to Pending also records the name and
        ' sets notification to 2.
        Assert.Equal("System  Admin|Pending|2", Row(2)("ApprovedName") & "|" & Row(2)("LPOStatus") & "|" & Row(2)("notification"))
        ' Prompts are cleared so the count below covers only the Completed change.
        UI.Prompts.Clear()
        UI.Answer("Yes", "=Work done", "OK")
        UI.Run(Sub() UI.PickValue(v, 2, "LPOStatus", "Completed"))
        ' Completing A-3 stores the name in DeclinedorCompletedName rather than ApprovedName, sets
        ' notification 5 and saves the entered reason as Comments.
        Assert.Equal("System  Admin|Completed|5|Work done", Row(3)("DeclinedorCompletedName") & "|" & Row(3)("LPOStatus") & "|" & Row(3)("notification") & "|" & Row(3)("Comments"))
        Assert.Equal(3, UI.Prompts.Count)
        Assert.Equal("Confirm..: Are you sure you want to 'Completed' this record?", UI.Prompts(0))
        Assert.StartsWith("Message Entry Form: What is the Reason for 'Completed'?", UI.Prompts(1))
        ' The third prompt echoes the entered reason.
        Assert.EndsWith(": Work done", UI.Prompts(2))
        Assert.Equal("Record 'Completed' successfully", UI.LastAlert())
        ' B-1 of company 2 keeps its status, so changes reached only the chosen rows.
        Assert.Equal("Approved", Row(4)("LPOStatus"))
    End Sub

    <Fact>
    Public Sub DeleteAndNoEditForUser()
        UI.Reset()
        Seed()
        Dim l = Open("Admin")
        UI.Answer("Yes")
        UI.Run(Sub() UI.ClickCell(l.GridView1, 0, "Delete"))
        ' Deleting grid row 0 (A-1) leaves 3 of the 4 invoices, and the grid refills with A-2
        ' first.
        Assert.Equal(3L, Db.Scalar("SELECT COUNT(*) FROM Invoice"))
        Assert.Equal("A-2", UI.Run(Function() l.GridView1.GetRowCellValue(0, "LPOPFX")))
        Assert.Equal("Record Deleted", UI.LastAlert())
        UI.Run(Sub() l.Close())
        l = Open("User")
        UI.Prompts.Clear()
        UI.Answer("No")
        ' With A-1 gone, rows 0 and 1 are A-2 and A-3, neither of them Pending.
        For Each i In {0, 1} ' Approved, Declined
            Dim r = i
            UI.Run(Sub() UI.ClickCell(l.GridView1, r, "Edit"))
            Assert.Equal("No Access ", UI.LastAlert())
        Next
        ' No prompt is shown and no edit form opens, so the "No" answer goes unused.
        Assert.Empty(UI.Prompts)
        Assert.False(UI.Run(Function() Application.OpenForms.OfType(Of CreateLPO)().Any()))
    End Sub

    <Fact>
    Public Sub AutoRefreshPausesResumesAndReloads()
        UI.Reset()
        Seed()
        Dim l = Open("Admin")
        Dim state = Function() UI.Run(Function() l.Timer1.Enabled & " " & l.Guna2Button3.Visible & " " & l.Panel1.Visible)
        Assert.Equal("True False False", state())
        ' Control.OnClick is protected, so reflection raises the grid's Click the way a user click
        ' would.
        UI.Run(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(l.GridControl1, {EventArgs.Empty}))
        ' Clicking the grid stops the timer and shows the Auto Refresh button and its panel.
        Assert.Equal("False True True", state())
        UI.Run(Sub() l.Guna2Button3.PerformClick())
        Assert.Equal("True False False", state())
        Db.Exec("INSERT INTO Invoice (LPOPFX, CompanyID, VendorID, UserName, LPOStatus) VALUES ('A-4', 1, 1, 'u', 'Pending')")
        ' Timer.OnTick is protected; invoking it runs one refresh at once instead of waiting for
        ' the interval.
        Dim tick = Sub() UI.Run(Sub() GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(l.Timer1, {EventArgs.Empty}))
        tick()
        ' Four rows: the three seeded company 1 LPOs plus A-4, which only a reload could show.
        Assert.Equal(4, UI.Run(Function() l.GridView1.RowCount))
        ' A reload that fails stops the timer, says so and offers the Auto Refresh button.
        Settings.Default.SQL_CONNECTION_STRINGS = "Data Source=127.0.0.1,1;Initial Catalog=LPOsystem;User ID=sa;Password=test;Connect Timeout=2"
        tick()
        Assert.Equal("System Error Auto Refresh Failed", UI.LastAlert())
        ' After the failed reload the state matches the paused state after a grid click.
        Assert.Equal("False True True", state())
    End Sub
End Class
