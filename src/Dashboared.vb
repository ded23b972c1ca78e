' Shows a per-company summary of LPO records from the invoice table and a detail grid of invoices
' with their payments. On load, five status queries run one after another through dbUtilities, and
' each button caption reads the row count left in the shared dbUtilities.sqlDT. Each query must
' therefore be followed by its own caption before the next query runs. The status buttons then
' open the LPOList form with its grid already filtered to the matching status.
Imports System.Data.SqlClient
Imports DevExpress.Data.Filtering
Public Class Dashboared

    Private Sub Dashboared_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'show data for total lpos
        ' Single quotes are doubled so the company id stays inside the quoted literal of every
        ' query below.
        Dim companyId As String = Replace(frmMDIParent.companyid.Text, "'", "''")

        ' The LEFT OUTER JOIN keeps invoices that have no matching Customer row, so they still
        ' count toward the total and show a null VendorName.
        dbUtilities.ExecuteSQLQuery(" Select invoice.InvoiceID, invoice.LPOPFX, invoice.Startdate, invoice.Enddate, invoice.Createdate, invoice.Totalprice, invoice.UserName, invoice.LPOStatus, invoice.Paymenttype, invoice.ApprovedName, invoice.ProjectsName, Customer.VendorName, invoice.VendorID, invoice.Attachment, invoice.Quotationref, invoice.Comments, invoice.DeclinedorCompletedName from invoice LEFT OUTER JOIN Customer ON invoice.VendorID = Customer.VendorID WHERE invoice.CompanyID = '" & companyId & "'")
        ' The caption is the row count of the table the query just filled, so 12 rows gives "Total
        ' LPO:- 12".
        TotalLPOButton.Text = "Total LPO:- " & dbUtilities.sqlDT.Rows.Count

        'Show data for Approved LPOS
        dbUtilities.ExecuteSQLQuery("select invoice.InvoiceID, invoice.LPOPFX, invoice.Startdate, invoice.Enddate, invoice.Createdate, invoice.Totalprice, invoice.UserName, invoice.LPOStatus, invoice.Paymenttype, invoice.ApprovedName, invoice.ProjectsName, Customer.VendorName, invoice.VendorID, invoice.Attachment, invoice.Quotationref, invoice.Comments, invoice.DeclinedorCompletedName from invoice LEFT OUTER JOIN Customer ON invoice.VendorID = Customer.VendorID WHERE (invoice.CompanyID ='" & companyId & "'And invoice.LPOStatus = 'Approved' )")

        ' Same counting as the total, restricted to rows whose LPOStatus is exactly 'Approved'.
        ' Any other spelling or case the database treats as different falls outside every status
        ' button.
        Approvedlpobutton.Text = "Approved LPO:- " & dbUtilities.sqlDT.Rows.Count


        'Show data for Pending LPOs
        dbUtilities.ExecuteSQLQuery("select invoice.InvoiceID, invoice.LPOPFX, invoice.Startdate, invoice.Enddate, invoice.Createdate, invoice.Totalprice, invoice.UserName, invoice.LPOStatus, invoice.Paymenttype, invoice.ApprovedName, invoice.ProjectsName, Customer.VendorName, invoice.VendorID, invoice.Attachment, invoice.Quotationref, invoice.Comments, invoice.DeclinedorCompletedName from invoice LEFT OUTER JOIN Customer ON invoice.VendorID = Customer.VendorID WHERE (invoice.CompanyID ='" & companyId & "'And invoice.LPOStatus = 'Pending' )")

        'show data for pending lpos
        PendingLPO.Text = "Pending LPO:- " & dbUtilities.sqlDT.Rows.Count


        'show data for completed Lpo
        dbUtilities.ExecuteSQLQuery("select invoice.InvoiceID, invoice.LPOPFX, invoice.Startdate, invoice.Enddate, invoice.Createdate, invoice.Totalprice, invoice.UserName, invoice.LPOStatus, invoice.Paymenttype, invoice.ApprovedName, invoice.ProjectsName, Customer.VendorName, invoice.VendorID, invoice.Attachment, invoice.Quotationref, invoice.Comments, invoice.DeclinedorCompletedName from invoice LEFT OUTER JOIN Customer ON invoice.VendorID = Customer.VendorID WHERE (invoice.CompanyID ='" & companyId & "'And invoice.LPOStatus = 'Completed' )")

        ' Completed and declined counts follow the same pattern, each reading sqlDT immediately
        ' after its own query.
        Completedlpo.Text = "Completed LPO:- " & dbUtilities.sqlDT.Rows.Count

        'show data for declined LPOs   
        dbUtilities.ExecuteSQLQuery("select invoice.InvoiceID, invoice.LPOPFX, invoice.Startdate, invoice.Enddate, invoice.Createdate, invoice.Totalprice, invoice.UserName, invoice.LPOStatus, invoice.Paymenttype, invoice.ApprovedName, invoice.ProjectsName, Customer.VendorName, invoice.VendorID, invoice.Attachment, invoice.Quotationref, invoice.Comments, invoice.DeclinedorCompletedName from invoice LEFT OUTER JOIN Customer ON invoice.VendorID = Customer.VendorID WHERE (invoice.CompanyID ='" & companyId & "'And invoice.LPOStatus = 'Declined' )")

        DeclinedLPO.Text = "Declined LPO:- " & dbUtilities.sqlDT.Rows.Count


        ' All three joins are inner joins. An invoice appears here only with a matching company
        ' profile, customer and at least one PaymentStore row on the same LPOPFX. An invoice with
        ' three payment rows appears three times, once per payment.
        dbUtilities.sqlSTR = " select CompanyProfile.CompanyName,
       CompanyProfile.CompanyLogo,
       Invoice.Startdate, Invoice.Enddate,
       Invoice.Createdate,
       Invoice.Totalprice,
       Invoice.UserName,
       Invoice.LPOStatus,
       Invoice.Paymenttype,
       Invoice.ApprovedName,
       Invoice.ProjectsName,
       Invoice.Quotationref,
       Invoice.LPOPFX,
       Customer.VendorName,
       PaymentStore.Paymentpercentage,
       PaymentStore.Paymentamount,
       PaymentStore.PaymentStatus
  from (((dbo.CompanyProfile CompanyProfile
  inner join dbo.Invoice Invoice
       on (Invoice.CompanyID = CompanyProfile.Company_ID))
  inner join dbo.Customer Customer
       on (Customer.VendorID = Invoice.VendorID))
  inner join dbo.PaymentStore PaymentStore
       on (PaymentStore.LPOPFX = Invoice.LPOPFX)) WHERE invoice.CompanyID = '" & companyId & "'"


        ' The throwaway DataGridView is only a carrier: FillDataGrid binds the result to it, and
        ' its DataSource is handed on to the DevExpress grid.
        Dim TempGrd As New DataGridView
        dbUtilities.FillDataGrid(dbUtilities.sqlSTR, TempGrd)
        Me.GridControl1.DataSource = TempGrd.DataSource

        dbUtilities.ExecuteSQLQuery(dbUtilities.sqlSTR)


    End Sub

    ''' <summary>
    ''' Assigning ActiveFilterCriteria replaces any filter already active on LPOList's grid. Setting
    ''' it before Show means the form opens already showing only 'Approved' rows.
    ''' </summary>
    Private Sub Approvedlpobutton_Click(sender As Object, e As EventArgs) Handles Approvedlpobutton.Click
        With LPOList
            .GridView1.ActiveFilterCriteria = CriteriaOperator.Parse("[LPOStatus] = 'Approved'")
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Same as the approved button, with the filter set to 'Pending'.
    ''' </summary>
    Private Sub PendingLPO_Click(sender As Object, e As EventArgs) Handles PendingLPO.Click
        With LPOList
            .GridView1.ActiveFilterCriteria = CriteriaOperator.Parse("[LPOStatus] = 'Pending'")
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Same pattern, filtering LPOList to 'Completed'.
    ''' </summary>
    Private Sub Completedlpo_Click(sender As Object, e As EventArgs) Handles Completedlpo.Click
        With LPOList
            .GridView1.ActiveFilterCriteria = CriteriaOperator.Parse("[LPOStatus] = 'Completed'")
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Same pattern, filtering LPOList to 'Declined'.
    ''' </summary>
    Private Sub DeclinedLPO_Click(sender As Object, e As EventArgs) Handles DeclinedLPO.Click
        With LPOList
            .GridView1.ActiveFilterCriteria = CriteriaOperator.Parse("[LPOStatus] = 'Declined'")
            .Show()
        End With
    End Sub

End Class
