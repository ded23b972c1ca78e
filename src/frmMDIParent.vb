''' <summary>
''' The main window of the chosen company: ChooseCompany fills companyid, CompanyPre, CompanyPreauto
''' and the logo; the bar opens the lists of that company inside it.
''' </summary>
Public Class frmMDIParent
    Private Sub OpenChild(ByVal child As Form)
        child.MdiParent = Me
        child.Show()
        child.BringToFront()
    End Sub

    Private Sub btnDashboard_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDashboard.ItemClick
        OpenChild(Dashboared)
    End Sub

    Private Sub btnLPOList_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnLPOList.ItemClick
        OpenChild(LPOList)
    End Sub

    Private Sub btnPaymentList_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPaymentList.ItemClick
        OpenChild(frmPaymentList)
    End Sub

    Private Sub btnPaymentHistory_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPaymentHistory.ItemClick
        OpenChild(PaymentHistroy)
    End Sub
End Class
