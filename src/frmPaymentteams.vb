Imports System.Data.SqlClient
''' <summary>
''' The payment terms of the LPO in txtinvoicepfr: added, edited and deleted. frmPaymentList fills the
''' status choices of the user's role.
''' </summary>
Public Class frmPaymentteams
    ''' <summary>The FileId of the payment loaded by Edit, or Nothing while adding.</summary>
    Private editingId As Object

    Private Sub Execute(ByVal sql As String, ByVal ParamArray values() As Object)
        Using con As New SqlConnection(dbUtilities.CnString)
            con.Open()
            Dim cmd As New SqlCommand(sql, con)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Runs on every change of txtinvoicepfr, so a form that sets that text both picks the LPO and
    ''' fills the grid. Save and Delete call it again to show the changed rows.
    ''' </summary>
    Private Sub loaddata() Handles txtinvoicepfr.TextChanged
        GridControl1.DataSource = dbUtilities.FillTable("SELECT FileId, Paymentpercentage, Paymentamount, Paymentdisciption, Paymentcomment, PaymentStatus FROM PaymentStore WHERE LPOPFX = @p0", txtinvoicepfr.Text)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' IsNumeric rejects empty or non-numeric text, so CDbl below cannot fail on it: "12.5"
        ' passes and is stored as 12.5, while "" stops here.
        If Not IsNumeric(txtpercentage.Text) Or paymentstatusComboBox1.SelectedItem Is Nothing Then
            MsgBox("Enter the percentage and choose a status.", MsgBoxStyle.Exclamation, "Payment")
            Exit Sub
        End If
        ' editingId decides the statement. Nothing inserts a new term for the LPO in
        ' txtinvoicepfr; otherwise the row with that FileId is updated. Neither statement writes
        ' Paymentamount or Paymentcomment.
        If editingId Is Nothing Then
            Execute("INSERT INTO PaymentStore (LPOPFX, Paymentpercentage, Paymentdisciption, PaymentStatus) VALUES (@p0, @p1, @p2, @p3)",
                    txtinvoicepfr.Text, CDbl(txtpercentage.Text), txtdescription.Text, paymentstatusComboBox1.SelectedItem)
        Else
            Execute("UPDATE PaymentStore SET Paymentpercentage=@p0, Paymentdisciption=@p1, PaymentStatus=@p2 WHERE FileId=@p3",
                    CDbl(txtpercentage.Text), txtdescription.Text, paymentstatusComboBox1.SelectedItem, editingId)
        End If
        ' Returns to adding after every save, so the next click inserts a row instead of updating
        ' the same row again.
        editingId = Nothing
        txtpercentage.Text = String.Empty
        txtdescription.Text = String.Empty
        btnSave.Text = "Add"
        loaddata()
    End Sub

    Private Sub RepositoryItemButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        ' Edit loads the focused row into the fields and keeps its FileId until Save. A null
        ' description or status becomes empty text through ToString.
        editingId = GridView1.GetFocusedRowCellValue("FileId")
        txtpercentage.Text = GridView1.GetFocusedRowCellValue("Paymentpercentage").ToString
        txtdescription.Text = GridView1.GetFocusedRowCellValue("Paymentdisciption").ToString
        paymentstatusComboBox1.SelectedItem = GridView1.GetFocusedRowCellValue("PaymentStatus").ToString
        btnSave.Text = "Save"
    End Sub

    Private Sub RepositoryItemButtonEdit2_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit2.ButtonClick
        ' Only Yes deletes. The FileId comes from the row focused at the moment of the click.
        If MsgBox("Are you sure you want to delete this payment?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "Confirm..") = MsgBoxResult.Yes Then
            Execute("DELETE FROM PaymentStore WHERE FileId=@p0", GridView1.GetFocusedRowCellValue("FileId"))
            loaddata()
        End If
    End Sub
End Class
