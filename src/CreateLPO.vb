Imports System.Data.SqlClient
''' <summary>
''' The LPO form that LPOList's Edit column opens with the LPO's values; its button (labelled UPDATE
''' there) writes the edited values back to the Invoice row of txtinvoicepfr.
''' </summary>
Public Class CreateLPO
    Private Sub Guna2Button2_Click(sender As Object, e As EventArgs) Handles Guna2Button2.Click
        Using con As New SqlConnection(dbUtilities.CnString)
            con.Open()
            Dim cmd As New SqlCommand("UPDATE Invoice SET Startdate=@Startdate, Enddate=@Enddate, LPOStatus=@LPOStatus, Paymenttype=@Paymenttype, ProjectsName=@ProjectsName, Quotationref=@Quotationref WHERE LPOPFX=@LPOPFX", con)
            cmd.Parameters.AddWithValue("@Startdate", If(StartDate.EditValue, DBNull.Value))
            cmd.Parameters.AddWithValue("@Enddate", If(Enddate.EditValue, DBNull.Value))
            cmd.Parameters.AddWithValue("@LPOStatus", If(LPOStatusComboBox.SelectedItem, DBNull.Value))
            cmd.Parameters.AddWithValue("@Paymenttype", If(PaymentmodeComboBox.SelectedItem, DBNull.Value))
            cmd.Parameters.AddWithValue("@ProjectsName", projectnameComboBox1.Text)
            cmd.Parameters.AddWithValue("@Quotationref", Quotationref.Text)
            cmd.Parameters.AddWithValue("@LPOPFX", txtinvoicepfr.Text)
            cmd.ExecuteNonQuery()
        End Using
        MessageBox.Show("record has been updated", "Update", MessageBoxButtons.OK)
        Me.Close()
    End Sub
End Class
