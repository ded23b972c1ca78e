Imports System.Data.SqlClient
''' <summary>
''' The files stored for the LPO in txtinvoicepfr (FileStore); the chosen one opens through LPOList.downLoadFile.
''' </summary>
Public Class frmPDFview
    Private Sub txtinvoicepfr_TextChanged(sender As Object, e As EventArgs) Handles txtinvoicepfr.TextChanged
        Dim files As New DataTable
        Using con As New SqlConnection(dbUtilities.CnString)
            Dim adapter As New SqlDataAdapter("SELECT FileId, FileName, FileType, AddedOn FROM FileStore WHERE LPOPFX = @LPOPFX ORDER BY FileId", con)
            adapter.SelectCommand.Parameters.AddWithValue("@LPOPFX", txtinvoicepfr.Text)
            adapter.Fill(files)
        End Using
        DataGridView1.DataSource = files
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click, DataGridView1.CellDoubleClick
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim file As DataRowView = CType(DataGridView1.CurrentRow.DataBoundItem, DataRowView)
        LPOList.downLoadFile(file("FileId"), file("FileName").ToString, file("FileType").ToString)
    End Sub
End Class
