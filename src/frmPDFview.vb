''' <summary>
''' The files stored for the LPO in txtinvoicepfr (FileStore); the chosen one opens through LPOList.downLoadFile.
''' </summary>
Public Class frmPDFview
    Private Sub txtinvoicepfr_TextChanged(sender As Object, e As EventArgs) Handles txtinvoicepfr.TextChanged
        DataGridView1.DataSource = dbUtilities.FillTable("SELECT FileId, FileName, FileType, AddedOn FROM FileStore WHERE LPOPFX = @p0 ORDER BY FileId", txtinvoicepfr.Text)
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click, DataGridView1.CellDoubleClick
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim file As DataRowView = CType(DataGridView1.CurrentRow.DataBoundItem, DataRowView)
        LPOList.downLoadFile(file("FileId"), file("FileName").ToString, file("FileType").ToString)
    End Sub
End Class
