Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

''' <summary>
''' Invoice list form for the signed-in company. The grid reloads on each Timer1 tick. Any action on
''' a row pauses the timer and shows Panel1 and Guna2Button3, and clicking Guna2Button3 resumes the
''' refresh. The status choices offered depend on My.Settings.LOGGED_USER_TYPE.
''' </summary>
Public Class LPOList
    ''' <summary>
    ''' ShellExecuteA binding, used by downLoadFile to open a saved file with the program Windows
    ''' associates with it.
    ''' </summary>
    Private Declare Function ShellEx Lib "shell32.dll" Alias "ShellExecuteA" _
  (ByVal hWnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, _
  ByVal lpParameters As String, ByVal lpDirectory As String, _
  ByVal nShowCmd As Integer) As Integer

    ''' <summary>
    ''' Starts in refresh mode: panel and resume button hidden, timer running. The grid is loaded
    ''' once straight away so it is not empty until the first tick.
    ''' </summary>
    Private Sub LPOList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Panel1.Hide()
        Timer1.Start()
        Guna2Button3.Hide()

        loaddata()

        ' Each role branch exits early, so a role gets only its own status items. A role matching
        ' none of the checks gets an empty status list.
        If My.Settings.LOGGED_USER_TYPE = "User" Then

            RepositoryItemComboBox1.Items.Add("Pending")

            ' Users also lose the Delete column, so they cannot reach the
            ' RepositoryItemButtonEdit3 handler from the grid.
            GridView1.Columns("Delete").Visible = False

            Exit Sub

        End If

        If My.Settings.LOGGED_USER_TYPE = "Finance" Then

            RepositoryItemComboBox1.Items.Add("Completed")
            RepositoryItemComboBox1.Items.Add("Declined")
            Exit Sub

        End If

        If My.Settings.LOGGED_USER_TYPE = "Admin" Or My.Settings.LOGGED_USER_TYPE = "Manager" Then

            RepositoryItemComboBox1.Items.Add("Approved")
            RepositoryItemComboBox1.Items.Add("Completed")
            RepositoryItemComboBox1.Items.Add("Declined")
            RepositoryItemComboBox1.Items.Add("Pending")

        End If

    End Sub

    ''' <summary>
    ''' Runs on every tick. Because loaddata runs its query last, the sqlSTR result is what fills
    ''' the unqualified sqlDT checked below.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        Try

            loaddata()

            If My.Settings.LOGGED_USER_TYPE = "Finance" Then
                ' For Finance the query returns only Approved rows. The balloon therefore shows on
                ' every tick while at least one Approved invoice exists, not only when a new one
                ' appears. For example, 3 approved rows give a balloon on each tick until all 3
                ' change status.
                If sqlDT.Rows.Count > 0 Then

                    NotifyIcon1.ShowBalloonTip(10000, "LPO system", "You Have New Data", System.Windows.Forms.ToolTipIcon.None)

                End If
            End If

        Catch ex As Exception

            ' Stopping the timer keeps a failing refresh from raising the error again on every
            ' tick. Showing the resume button lets the user retry by hand.
            Timer1.Stop()

            Alert("System Error Auto Refresh Failed", frmAlert.alertTypeEnum.Error)

            Guna2Button3.Visible = True
            Panel1.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Creates a new frmAlert for each message and passes it the text and alert type through
    ''' setAlert.
    ''' </summary>
    Sub Alert(ByVal msg As String, ByVal type As frmAlert.alertTypeEnum)
        Dim alert As frmAlert = New frmAlert
        alert.setAlert(msg, type)
    End Sub

    ''' <summary>
    ''' Reads one stored file by id, writes it next to the executable under sFileName, and opens it.
    ''' Any failure, including a database, cast or file error, ends up in the message box at the
    ''' bottom.
    ''' </summary>
    Sub downLoadFile(ByVal iFileId As Long, ByVal sFileName As String, ByVal sFileExtension As String)

        Try
            Dim sSQL As String
            Dim sCnString As String
            Dim bytFile() As Byte
            Dim sFile As String

            sSQL = "Select ImageData from FileStore WHERE FileId=" & iFileId

            sCnString = dbUtilities.CnString
            Dim sqlCn As SqlConnection
            sqlCn = New SqlConnection(sCnString)
            Using sqlCn
                sqlCn.Open()
                Dim sqlCm As SqlCommand
                sqlCm = New SqlCommand(sSQL, sqlCn)


                ' ExecuteScalar gives the first column of the first row. If no row matches it
                ' returns Nothing, the check below then skips writing, and nothing opens.
                bytFile = sqlCm.ExecuteScalar
                sFile = System.IO.Path.Combine(Application.StartupPath, sFileName)
                If Not bytFile Is Nothing Then
                    ' FileMode.Create overwrites a file of the same name left by an earlier
                    ' download.
                    Using oFS = New System.IO.FileStream(sFile, System.IO.FileMode.Create, System.IO.FileAccess.Write)
                        oFS.Write(bytFile, 0, bytFile.Length)
                        oFS.Flush()
                        oFS.Close()

                    End Using
                    ' The file is opened only after the Using block has closed it, so the handler
                    ' program can read the complete file. Show command 10 is the Win32 default
                    ' show state.
                    ShellEx(Me.Handle, "Open", sFile, String.Empty, String.Empty, 10)
                End If


                sqlCn.Close()
            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Picks the invoice query for the role and binds the result to GridControl1. Finance sees only
    ''' Approved invoices of the current company; Admin, User and Manager see all of them.
    ''' </summary>
    Private Sub loaddata()

        If My.Settings.LOGGED_USER_TYPE = "Admin" Or My.Settings.LOGGED_USER_TYPE = "User" Or My.Settings.LOGGED_USER_TYPE = "Manager" Then
            sqlSTR = " select invoice.InvoiceID, invoice.LPOPFX, invoice.Startdate, invoice.Enddate, invoice.Createdate, invoice.Totalprice, invoice.UserName, invoice.LPOStatus, invoice.Paymenttype, invoice.ApprovedName, invoice.ProjectsName, Customer.VendorName, invoice.VendorID, invoice.Attachment, invoice.Quotationref, invoice.Comments, invoice.DeclinedorCompletedName from invoice LEFT OUTER JOIN Customer ON invoice.VendorID = Customer.VendorID WHERE invoice.CompanyID = '" & frmMDIParent.companyid.Text & "'"

        ElseIf My.Settings.LOGGED_USER_TYPE = "Finance" Then
            sqlSTR = "  select invoice.InvoiceID, invoice.LPOPFX, invoice.Startdate, invoice.Enddate, invoice.Createdate, invoice.Totalprice, invoice.UserName, invoice.LPOStatus, invoice.Paymenttype, invoice.ApprovedName, invoice.ProjectsName, Customer.VendorName, invoice.VendorID, invoice.Attachment, invoice.Quotationref, invoice.Comments, invoice.DeclinedorCompletedName from invoice LEFT OUTER JOIN Customer ON invoice.VendorID = Customer.VendorID WHERE (invoice.CompanyID ='" & frmMDIParent.companyid.Text & "'And invoice.LPOStatus = 'Approved' )"
        End If

        ' FillDataGrid needs a DataGridView target. A throwaway one is filled, and only its
        ' DataSource is handed to the DevExpress grid.
        Dim dg As New System.Windows.Forms.DataGridView()
        FillDataGrid(sqlSTR, dg)
        GridControl1.DataSource = dg.DataSource
        ' Runs the same query again, so that sqlDT holds these rows for the row count in
        ' Timer1_Tick.
        ExecuteSQLQuery(sqlSTR)

    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick

    End Sub

    ''' <summary>
    ''' Any click on the grid pauses auto refresh, so a reload cannot replace the rows the user is
    ''' working with.
    ''' </summary>
    Private Sub GridControl1_Click(sender As Object, e As EventArgs) Handles GridControl1.Click
        Timer1.Stop()

        Guna2Button3.Show()
        Panel1.Show()
    End Sub

    Private Sub RepositoryItemButtonEdit1_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick

        Timer1.Stop()

        Guna2Button3.Show()
        Panel1.Show()
        ' Opens frmPDFview for the focused invoice prefix, with the current user's full name built
        ' as first name, two spaces, last name. It reads row 0 without a count check, so it
        ' expects the logged-in user id to exist.
        With frmPDFview
            .txtinvoicepfr.Text = GridView1.GetFocusedRowCellValue("LPOPFX").ToString
            dbUtilities.ExecuteSQLQuery(" SELECT * FROM ApplicationUser WHERE  USER_ID ='" & My.Settings.LOGGED_USER_ID & "' ")
            .txtusername.Text = dbUtilities.sqlDT.Rows(0).Item("Firstname").ToString + "  " + dbUtilities.sqlDT.Rows(0).Item("Lastname").ToString
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Runs when a status is picked in the grid. PostEditor commits the picked value into the row
    ''' first, so GetFocusedRowCellValue below reads the new status rather than the old one.
    ''' </summary>
    Private Sub RepositoryItemComboBox1_EditValueChanged(sender As Object, e As EventArgs) Handles RepositoryItemComboBox1.EditValueChanged
        Timer1.Stop()

        Guna2Button3.Show()
        Panel1.Show()
        GridView1.PostEditor()

        ' Declined and Completed store the acting user in DeclinedorCompletedName and set
        ' notification 5, then ask for a reason. Other statuses go to the Else branch.
        If GridView1.GetFocusedRowCellValue("LPOStatus").ToString = "Declined" Or GridView1.GetFocusedRowCellValue("LPOStatus").ToString = "Completed" Then


            If MsgBox("Are you sure you want to '" & GridView1.GetFocusedRowCellValue("LPOStatus") & "' this record?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "Confirm..") = MsgBoxResult.Yes Then

                dbUtilities.ExecuteSQLQuery(" SELECT * FROM ApplicationUser WHERE  USER_ID ='" & My.Settings.LOGGED_USER_ID & "' ")
                If dbUtilities.sqlDT.Rows.Count > 0 Then

                    Dim username As String = dbUtilities.sqlDT.Rows(0).Item("Firstname").ToString + "  " + dbUtilities.sqlDT.Rows(0).Item("Lastname").ToString

                    dbUtilities.ExecuteSQLQuery("UPDATE  Invoice SET  DeclinedorCompletedName='" + dbUtilities.str_repl(username) + "', LPOStatus= '" & GridView1.GetFocusedRowCellValue("LPOStatus").ToString & "', notification ='5' WHERE InvoiceID=" & GridView1.GetFocusedRowCellValue("InvoiceID").ToString & " ")

                    ' InputBox returns an empty string when the user cancels. In that case
                    ' Comments is left unchanged and only "No Message" is shown.
                    Dim Message As String = InputBox("What is the Reason for '" + GridView1.GetFocusedRowCellValue("LPOStatus").ToString + "'?", "Message Entry Form", "Enter your messge here")


                    If Message <> String.Empty Then
                        MessageBox.Show(Message)
                        dbUtilities.ExecuteSQLQuery("UPDATE  Invoice SET  Comments='" + dbUtilities.str_repl(Message) + "' WHERE InvoiceID=" & GridView1.GetFocusedRowCellValue("InvoiceID").ToString & " ")

                    Else
                        MessageBox.Show("No Message")

                    End If

                    Alert("Record '" & GridView1.GetFocusedRowCellValue("LPOStatus") & "' successfully", frmAlert.alertTypeEnum.Success)
                    loaddata()

                End If
            End If
        Else
            If MsgBox("Are you sure you want to '" & GridView1.GetFocusedRowCellValue("LPOStatus") & "' this record?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "Confirm..") = MsgBoxResult.Yes Then
                dbUtilities.ExecuteSQLQuery(" SELECT * FROM ApplicationUser WHERE  USER_ID ='" & My.Settings.LOGGED_USER_ID & "' ")
                If dbUtilities.sqlDT.Rows.Count > 0 Then

                    Dim username As String = dbUtilities.sqlDT.Rows(0).Item("Firstname").ToString + "  " + dbUtilities.sqlDT.Rows(0).Item("Lastname").ToString
                    ' Approved sets notification 3, and any other status here, such as Pending,
                    ' sets 2. Both paths record the user in ApprovedName.
                    If GridView1.GetFocusedRowCellValue("LPOStatus") = "Approved" Then

                        dbUtilities.ExecuteSQLQuery("UPDATE  Invoice SET  ApprovedName='" + dbUtilities.str_repl(username) + "', LPOStatus= '" & GridView1.GetFocusedRowCellValue("LPOStatus").ToString & "', notification ='3' WHERE InvoiceID=" & GridView1.GetFocusedRowCellValue("InvoiceID").ToString & " ")

                    Else
                        dbUtilities.ExecuteSQLQuery("UPDATE  Invoice SET  ApprovedName='" + dbUtilities.str_repl(username) + "', LPOStatus= '" & GridView1.GetFocusedRowCellValue("LPOStatus").ToString & "', notification ='2' WHERE InvoiceID=" & GridView1.GetFocusedRowCellValue("InvoiceID").ToString & " ")

                    End If
                    Alert("Record '" & GridView1.GetFocusedRowCellValue("LPOStatus") & "' successfully", frmAlert.alertTypeEnum.Success)

                    loaddata()
                End If
            End If
        End If
        ' Resumes auto refresh. If the user answered No, the grid keeps the picked value until the
        ' next tick reloads the stored status.
        Guna2Button3.PerformClick()
    End Sub

    Private Sub RepositoryItemButtonEdit2_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles RepositoryItemButtonEdit2.ButtonClick
        Timer1.Stop()

        Guna2Button3.Show()
        Panel1.Show()

        ' Opens the report form with the focused row's LPO prefix and vendor name.
        With report
            .TextBox1.Text = GridView1.GetFocusedRowCellValue("LPOPFX").ToString
            .TextBox2.Text = GridView1.GetFocusedRowCellValue("VendorName").ToString
            .Show()
        End With

    End Sub
    ''' <summary>
    ''' Deletes the focused invoice by InvoiceID after confirmation. The reload below runs whether
    ''' or not the user confirms.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit3_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles RepositoryItemButtonEdit3.ButtonClick
        Timer1.Stop()

        Guna2Button3.Show()
        Panel1.Show()

        If MsgBox("Are you sure you want to delete this record?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "Confirm..") = MsgBoxResult.Yes Then
            dbUtilities.ExecuteSQLQuery("DELETE FROM Invoice WHERE  InvoiceID='" + GridView1.GetFocusedRowCellValue("InvoiceID").ToString + "'")

            Alert("Record Deleted", frmAlert.alertTypeEnum.Success)

        End If
        loaddata()

    End Sub
    ''' <summary>
    ''' Opens CreateLPO in update mode for the focused invoice.
    ''' </summary>
    Private Sub ButtonEdit4_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles ButtonEdit4.ButtonClick
        Timer1.Stop()
        Guna2Button3.Show()
        Panel1.Show()

        ' Users may not edit invoices that are already Approved or Declined. All other roles, and
        ' Users on other statuses, get the confirmation prompt.
        If (GridView1.GetFocusedRowCellValue("LPOStatus").ToString = "Approved" Or GridView1.GetFocusedRowCellValue("LPOStatus").ToString = "Declined") And My.Settings.LOGGED_USER_TYPE = "User" Then
            Alert("No Access ", frmAlert.alertTypeEnum.Error)
        Else
            If MsgBox("Are you sure you want to edit this record?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "Confirm..") = MsgBoxResult.Yes Then
                With CreateLPO
                    .Show()

                    ' Dates, user names, prefix and status come from a fresh read of the invoice
                    ' row. Payment type, project, quotation and vendor come from the grid row,
                    ' which reflects the last refresh.
                    dbUtilities.ExecuteSQLQuery(" SELECT * FROM invoice WHERE  invoiceID =" & GridView1.GetFocusedRowCellValue("InvoiceID").ToString & " ")

                    If dbUtilities.sqlDT.Rows.Count > 0 Then

                        .StartDate.EditValue = dbUtilities.sqlDT.Rows(0).Item("Startdate")
                        .Enddate.EditValue = dbUtilities.sqlDT.Rows(0).Item("Enddate")
                        .UserNameTextBox.Text = dbUtilities.sqlDT.Rows(0).Item("Username")
                        .txtinvoicepfr.Text = dbUtilities.sqlDT.Rows(0).Item("LPOPFX")
                        .ApprovedUserTextBox.Text = dbUtilities.sqlDT.Rows(0).Item("ApprovedName").ToString
                        .LPOStatusComboBox.SelectedItem = dbUtilities.sqlDT.Rows(0).Item("LPOStatus")
                        .PaymentmodeComboBox.SelectedItem = GridView1.GetFocusedRowCellValue("Paymenttype").ToString
                        .projectnameComboBox1.Text = GridView1.GetFocusedRowCellValue("ProjectsName").ToString
                        .btnDepartment.Hide()
                        .Quotationref.Text = GridView1.GetFocusedRowCellValue("Quotationref").ToString
                        ' The vendor list is loaded before the text is set, so the name can match
                        ' an item. The combo is then locked so the vendor cannot change during an
                        ' update.
                        dbUtilities.FillDataComboBox("SELECT   VendorID, VendorName  FROM   Customer WHERE CompanyID = '" + frmMDIParent.companyid.Text + "'  ORDER BY VendorName", "VendorID", "VendorName", .CustomerNameComboBox11)
                        .CustomerNameComboBox11.Text = GridView1.GetFocusedRowCellValue("VendorName").ToString
                        .CustomerNameComboBox11.Enabled = False

                        .Guna2Button2.Text = "UPDATE"

                    End If
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Undoes the pause set by the row actions: the timer restarts and the panel and this button
    ''' hide again.
    ''' </summary>
    Private Sub Guna2Button3_Click(sender As Object, e As EventArgs) Handles Guna2Button3.Click
        Timer1.Start()
        Panel1.Hide()

        Guna2Button3.Hide()
    End Sub
End Class
