Imports LPO_system.My.MyProject

Public Class PaymentTermsTests
    ''' <summary>Opens frmPaymentteams from frmPaymentList's Edit column on the row of the payment.</summary>
    Private Shared Function OpenTerms(ByVal fileId As Integer) As LPO_system.frmPaymentteams
        ' The terms form is reached only through the payment list, so the list is opened first.
        UI.OpenFromMainWindow(Function(m) m.btnPaymentList)
        Dim v = Forms.frmPaymentList.GridView1
        ' The row is found by FileId because grid order is not fixed.
        UI.ClickCell(v, PaymentListTests.RowOf(v, fileId), "Edit")
        Return Forms.frmPaymentteams
    End Function

    Private Shared Function Choices(ByVal f As LPO_system.frmPaymentteams) As String
        ' The result reads as the status choices, then whether the edit and delete columns are
        ' visible.
        Return String.Join(",", f.paymentstatusComboBox1.Properties.Items.Cast(Of Object)()) & ";" &
            f.GridView1.Columns("Editpayment").Visible & "," & f.GridView1.Columns("deletepayment").Visible
    End Function

    <Fact>
    Public Sub UserAddsPendingPayment()
        UI.Reset()
        PaymentListTests.Seed()
        LPO_system.My.MySettings.Default.LOGGED_USER_TYPE = "User"
        UI.Answer("OK")
        Dim opened = UI.Run(Function()
                                Dim f = OpenTerms(1)
                                ' A non-numeric percentage must be rejected before any insert.
                                f.txtpercentage.Text = "abc"
                                f.btnSave.PerformClick()
                                Return f.txtinvoicepfr.Text & ";" & f.paymentstatusComboBox1.SelectedItem & ";" & Choices(f) & ";" & f.GridView1.RowCount
                            End Function)
        ' Opened from payment 1, the form shows A-1, preselects Pending, offers User only Pending,
        ' shows both edit and delete columns and lists the one existing A-1 payment.
        Assert.Equal("A-1;Pending;Pending;True,True;1", opened)
        Assert.Equal({"Payment: Enter the percentage and choose a status."}, UI.Prompts)
        ' The rejected save added no row: A-1 still has one payment.
        Assert.Equal(1, Db.Scalar("SELECT COUNT(*) FROM PaymentStore WHERE LPOPFX = 'A-1'"))

        Dim amount = UI.Run(Function()
                                Dim f = Forms.frmPaymentteams
                                f.txtpercentage.Text = "20"
                                f.txtdescription.Text = "Advance"
                                f.btnSave.PerformClick()
                                ' The payment list is reopened so its grid includes the new row.
                                Forms.frmPaymentList.Close()
                                UI.OpenFromMainWindow(Function(m) m.btnPaymentList)
                                Dim v = Forms.frmPaymentList.GridView1
                                Return f.GridView1.RowCount & ";" & v.GetRowCellValue(PaymentListTests.RowOf(v, 5), "Paymentamount")
                            End Function)
        ' The new payment is FileId 5 and shows 20% of A-1's 1000 = 200 in the list, while the
        ' terms grid now holds two rows.
        Assert.Equal("2;200", amount)
        Dim p = Db.Table("SELECT * FROM PaymentStore WHERE FileId = 5").Rows(0)
        Assert.Equal({"A-1", "20", "Advance", "Pending"}, {p("LPOPFX"), p("Paymentpercentage").ToString(), p("Paymentdisciption"), p("PaymentStatus")})
    End Sub

    <Fact>
    Public Sub EditAndDeleteAPayment()
        UI.Reset()
        PaymentListTests.Seed()
        Db.Exec("UPDATE PaymentStore SET Paymentdisciption = 'Balance' WHERE FileId = 3")
        Dim loaded = UI.Run(Function()
                                Dim f = OpenTerms(3)
                                ' Editpayment on payment 3 loads its values into the input fields.
                                UI.ClickCell(f.GridView1, PaymentListTests.RowOf(f.GridView1, 3), "Editpayment")
                                Return Choices(f) & ";" & f.txtpercentage.Text & ";" & f.txtdescription.Text & ";" & f.paymentstatusComboBox1.SelectedItem
                            End Function)
        ' Admin gets Pending, Declined and Approved; payment 3 loads as 50, Balance, Pending.
        Assert.Equal("Pending,Declined,Approved;True,True;50;Balance;Pending", loaded)
        UI.Run(Sub()
                   Dim f = Forms.frmPaymentteams
                   f.txtpercentage.Text = "30"
                   f.txtdescription.Text = "Final"
                   f.paymentstatusComboBox1.SelectedItem = "Declined"
                   f.btnSave.PerformClick()
               End Sub)
        Dim p = Db.Table("SELECT * FROM PaymentStore WHERE FileId = 3").Rows(0)
        Assert.Equal({"A-2", "30", "Final", "Declined"}, {p("LPOPFX"), p("Paymentpercentage").ToString(), p("Paymentdisciption"), p("PaymentStatus")})
        ' The save changed payment 3 in place, so the count stays at the seeded 4.
        Assert.Equal(4, Db.Scalar("SELECT COUNT(*) FROM PaymentStore"))

        UI.Answer("Yes")
        Dim left = UI.Run(Function()
                              Dim v = Forms.frmPaymentteams.GridView1
                              ' Deleting payment 2 of A-2 leaves only payment 3 in this A-2 grid.
                              UI.ClickCell(v, PaymentListTests.RowOf(v, 2), "deletepayment")
                              Return PaymentListTests.Ids(v)
                          End Function)
        Assert.Equal("3", left)
        ' In the table payments 1, 3 and 4 remain, so only payment 2 was removed.
        Assert.Equal("1,3,4", String.Join(",", Db.Table("SELECT FileId FROM PaymentStore ORDER BY FileId").Rows.Cast(Of DataRow)().Select(Function(r) r(0))))
    End Sub

    <Fact>
    Public Sub FinanceGetsNoEditOrDelete()
        UI.Reset()
        PaymentListTests.Seed()
        LPO_system.My.MySettings.Default.LOGGED_USER_TYPE = "Finance"
        ' Finance, opening payment 2, gets Pending, Declined and a lower-case completed, and
        ' neither the edit nor the delete column.
        Assert.Equal("Pending,Declined,completed;False,False", UI.Run(Function() Choices(OpenTerms(2))))
    End Sub
End Class
