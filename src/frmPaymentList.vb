Imports System.Data.SqlClient
Imports System.IO
''' <summary>
''' Lists the current company's payment records joined with their invoice and vendor, and lets the
''' user approve, decline or complete a payment, open or upload its attached file, or open the
''' payment team form. loaddata fills GridControl1 and works out missing amounts, and Timer1 reruns
''' it on each tick, raising a tray balloon for some roles. Clicking the grid or its buttons stops
''' the timer and shows Panel1 and Guna2Button3; clicking Guna2Button3 restarts the timer and hides
''' both, so a reload cannot replace rows while the user works on one. Status changes and uploads
''' find their PaymentStore row by the focused row's FileId.
''' </summary>
Public Class frmPaymentList
    ''' <summary>
    ''' Full path of the file chosen for upload, held from the moment it is picked until uploadpdf
    ''' stores it. An empty string means no upload is pending.
    ''' </summary>
    Private attachment As String = String.Empty
    ''' <summary>
    ''' Declares the Win32 ShellExecuteA function. downLoadFile uses it to open a saved file in
    ''' whatever application Windows links to its type.
    ''' </summary>
    Private Declare Function ShellEx Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hWnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
    ''' <summary>
    ''' Creates a new frmAlert and passes it the message and alert type through setAlert.
    ''' </summary>
    Sub Alert(ByVal msg As String, ByVal type As frmAlert.alertTypeEnum)
        Dim frm As New frmAlert
        frm.setAlert(msg, type)
    End Sub
    ''' <summary>
    ''' Reloads the grid from PaymentStore for the current company, then fills missing payment
    ''' amounts and the Action column row by row. Roles other than the four checked here load
    ''' nothing, so the grid keeps whatever it last showed.
    ''' </summary>
    Private Sub loaddata()
        ' Finance users see only payments whose PaymentStatus is Approved. Admin, User and Manager
        ' see every payment of the company. Because the WHERE clause tests invoice.CompanyID, a
        ' payment with no matching invoice is dropped even though the join is an outer join.
        If My.Settings.LOGGED_USER_TYPE = "Finance" Then
            sqlSTR = " select invoice.InvoiceID, invoice.LPOPFX, PaymentStore.Paymentcomment, PaymentStore.Paymentdisciption, paymentstore.FileId,  PaymentStore.Paymentpercentage, PaymentStore.Paymentamount, PaymentStore.ApprovedUsername, PaymentStore.PaymentStatus, invoice.Totalprice, invoice.LPOStatus, invoice.Paymenttype, invoice.ApprovedName, invoice.ProjectsName, invoice.VendorID, customer.VendorName from PaymentStore LEFT OUTER JOIN invoice ON invoice.LPOPFX = PaymentStore.LPOPFX   LEFT OUTER JOIN customer ON invoice.VendorID = customer.VendorID   WHERE invoice.CompanyID = '" + frmMDIParent.companyid.Text + "' and PaymentStore.PaymentStatus= 'Approved'"
            ' FillDataGrid fills a throwaway DataGridView. Only its DataSource is kept and handed
            ' to the DevExpress grid.
            Dim TempGrid As New DataGridView
            FillDataGrid(sqlSTR, TempGrid)
            GridControl1.DataSource = TempGrid.DataSource
            ' Runs the same query a second time. Timer1_Tick reads sqlDT right after loaddata, so
            ' this leaves sqlDT holding the rows this query returned.
            ExecuteSQLQuery(sqlSTR)
        ElseIf My.Settings.LOGGED_USER_TYPE = "Admin" Or My.Settings.LOGGED_USER_TYPE = "User" Or My.Settings.LOGGED_USER_TYPE = "Manager" Then
            sqlSTR = " select invoice.InvoiceID, invoice.LPOPFX, PaymentStore.Paymentcomment, PaymentStore.Paymentdisciption, paymentstore.FileId,  PaymentStore.Paymentpercentage, PaymentStore.Paymentamount, PaymentStore.ApprovedUsername, PaymentStore.PaymentStatus, invoice.Totalprice, invoice.LPOStatus, invoice.Paymenttype, invoice.ApprovedName, invoice.ProjectsName, invoice.VendorID, customer.VendorName from PaymentStore LEFT OUTER JOIN invoice ON invoice.LPOPFX = PaymentStore.LPOPFX   LEFT OUTER JOIN customer ON invoice.VendorID = customer.VendorID   WHERE invoice.CompanyID = '" + frmMDIParent.companyid.Text + "'"
            Dim TempGrid As New DataGridView
            FillDataGrid(sqlSTR, TempGrid)
            GridControl1.DataSource = TempGrid.DataSource
            ExecuteSQLQuery(sqlSTR)
        End If
        If GridView1.RowCount > 0 Then
            For I = 0 To GridView1.RowCount - 1
                Dim amount As Double = 0
                ' The amount is only computed when both cells are numeric. Otherwise it stays 0.
                ' For example, 25 percent of a Totalprice of 4000 gives 25 * 4000 / 100 = 1000.
                If IsNumeric(GridView1.GetRowCellValue(I, "Paymentpercentage")) And IsNumeric(GridView1.GetRowCellValue(I, "Totalprice")) Then
                    amount = GridView1.GetRowCellValue(I, "Paymentpercentage").ToString
                    amount = amount * GridView1.GetRowCellValue(I, "Totalprice").ToString / 100
                End If

                ' A DBNull cell gives an empty string from ToString, and VB treats Nothing as an
                ' empty string in string comparison. So only blank amounts are replaced, and
                ' stored amounts are kept.
                If GridView1.GetRowCellValue(I, "Paymentamount").ToString = Nothing Then
                    GridView1.SetRowCellValue(I, "Paymentamount", amount)
                End If
                ' Starts each row's Action cell at that row's current PaymentStatus.
                GridView1.SetRowCellValue(I, "Action", GridView1.GetRowCellValue(I, "PaymentStatus").ToString)
            Next
        End If
    End Sub
    ''' <summary>
    ''' The form opens in auto-refresh mode: the panel and resume button are hidden and the timer is
    ''' running.
    ''' </summary>
    Private Sub frmPaymentList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Panel1.Hide()
        Timer1.Start()
        Guna2Button3.Hide()
        loaddata()
    End Sub
    ''' <summary>
    ''' Reads the stored bytes for a FileId, writes them to sFileName in the application's startup
    ''' folder, replacing any file of that name, and opens the file. Any error, such as a failed
    ''' query, cast or write, is shown in a message box.
    ''' </summary>
    Public Sub downLoadFile(ByVal iFileId As Long, ByVal sFileName As String, ByVal sFileExtension As String)
        Try
            Dim sSQL As String = "Select ImageData from PaymentStore WHERE FileId=" & iFileId
            Using sCon As SqlConnection = New SqlConnection(CnString)
                sCon.Open()
                Dim fileData As Byte()
                ' ExecuteScalar returns Nothing when no row matches, and in that case nothing is
                ' written or opened.
                fileData = New SqlCommand(sSQL, sCon).ExecuteScalar
                Dim sPath As String = Path.Combine(Application.StartupPath, sFileName)
                If Not fileData Is Nothing Then
                    Using fs As FileStream = New FileStream(sPath, FileMode.Create, FileAccess.Write)
                        fs.Write(fileData, 0, fileData.Length)
                        fs.Flush()
                        fs.Close()
                    End Using
                    ShellEx(Me.Handle, "Open", sPath, String.Empty, String.Empty, 10)
                End If
                sCon.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Stores the file named by the attachment field into the PaymentStore row with this FileId,
    ''' together with its file name, extension and the current time. It does nothing if no file is
    ''' pending, and it clears attachment once the update has run.
    ''' </summary>
    Private Sub uploadpdf(FileId As String)
        If Not attachment = String.Empty Then
            Dim filePath As String = LTrim(RTrim(attachment))
            Dim extension As String = Path.GetExtension(filePath)
            Dim Binary As Byte()
            Dim FileName As String
            Dim sql As String

            Dim con As New SqlConnection(CnString)

            Dim cmd As SqlCommand
            con.Open()
            ' ReadFile supplies the file's bytes, which go into ImageData as a parameter.
            Binary = ReadFile(filePath)
            FileName = Path.GetFileName(filePath)

            sql = "update  PaymentStore set FileName =@FileName,ImageData=@ImageData,FileType =@FileType,AddedOn=@AddedOn where FileId=@FileId"
            cmd = New SqlCommand(sql, con)
            cmd.Parameters.Add(New SqlParameter("@FileName", FileName))
            cmd.Parameters.Add(New SqlParameter("@ImageData", Binary))
            cmd.Parameters.Add(New SqlParameter("@FileType", extension))
            cmd.Parameters.Add(New SqlParameter("@AddedOn", Now))
            cmd.Parameters.Add(New SqlParameter("@FileId", str_repl(FileId)))
            cmd.ExecuteNonQuery()
            con.Close()
            attachment = String.Empty
        End If
    End Sub
    ''' <summary>
    ''' Reloads the grid on each tick. For Finance, Admin and Manager users it shows a balloon
    ''' whenever the query just run returned at least one row. User accounts get no balloon.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        loaddata()
        If My.Settings.LOGGED_USER_TYPE = "Finance" Or My.Settings.LOGGED_USER_TYPE = "Admin" Or My.Settings.LOGGED_USER_TYPE = "Manager" Then
            If sqlDT.Rows.Count > 0 Then
                NotifyIcon1.ShowBalloonTip(10000, "LPO system", "You Have New Data", ToolTipIcon.None)
            End If
        End If
    End Sub
    Private Sub NotifyIcon1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        ' Shows the form again when the user double-clicks the tray icon.
        Show()
    End Sub

    ''' <summary>
    ''' Acts on the status chosen for the focused row. Approved, Declined and Completed each update
    ''' that PaymentStore row after a confirmation, and any other value does nothing. The timer
    ''' stays stopped until Guna2Button3 is clicked.
    ''' </summary>
    Private Sub Actioncobobox_EditValueChanged(sender As Object, e As EventArgs) Handles Actioncobobox.EditValueChanged
        Timer1.Stop()
        Panel1.Show()
        Guna2Button3.Show()
        ' Commits the open editor's value to the row, so the reads below see the newly chosen
        ' value and not the old one.
        GridView1.PostEditor()
        If Not GridView1.GetFocusedRowCellValue("PaymentStatus").ToString = Nothing Then
            If GridView1.GetFocusedRowCellValue("PaymentStatus").ToString = "Approved" Then
                ' A payment can only be approved once its invoice's LPOStatus is Approved.
                ' Otherwise the user gets an error alert and nothing is saved.
                If GridView1.GetFocusedRowCellValue("LPOStatus").ToString = "Approved" Then

                    If MsgBox("Are you sure you want to Approved this record?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "Confirm..") = MsgBoxResult.Yes Then
                        Dim sql As String
                        ' Looks up the logged-in user so their first and last name, joined by two
                        ' spaces, can be saved as ApprovedUsername. If no user row is found, no
                        ' update is made.
                        ExecuteSQLQuery(" SELECT * FROM ApplicationUser WHERE  USER_ID ='" & My.Settings.LOGGED_USER_ID & "' ")
                        If sqlDT.Rows.Count > 0 Then
                            Dim username As String = sqlDT.Rows(0).Item("Firstname").ToString & "  " & sqlDT.Rows(0).Item("Lastname").ToString
                            sql = "UPDATE  PaymentStore SET  ApprovedUsername=@ApprovedUsername, PaymentStatus= 'Approved', Paymentamount=@Paymentamount, notification ='3'  WHERE FileId=@FileId "
                            Using con As New SqlConnection(CnString)
                                con.Open()
                                Dim cmd As New SqlCommand(sql, con)
                                cmd.Parameters.Add(New SqlParameter("@ApprovedUsername", username))
                                cmd.Parameters.Add(New SqlParameter("@Paymentamount", GridView1.GetFocusedRowCellValue("Paymentamount").ToString))
                                cmd.Parameters.Add(New SqlParameter("@FileId", GridView1.GetFocusedRowCellValue("FileId").ToString))
                                cmd.ExecuteNonQuery()
                            End Using
                            loaddata()

                            Alert("Record Approved successfully", frmAlert.alertTypeEnum.Success)
                            Return
                        End If
                    End If
                Else
                    Alert("Appove the LPO 1st", frmAlert.alertTypeEnum.Error)
                    Return
                End If

            ElseIf GridView1.GetFocusedRowCellValue("PaymentStatus").ToString = "Declined" Then
                If MsgBox("Are you sure you want to Decline this record?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "Confirm..") = MsgBoxResult.Yes Then
                    Dim Prompt As String = "Enter the comment for Declined"
                    Dim Title As String = "Alert"
                    Dim DefaultR As String = "1"

                    ' InputBox returns an empty string when cancelled or cleared, and that skips
                    ' the decline. The prefilled text is "1".
                    Dim MyAnswer As Object = InputBox(Prompt, Title, DefaultR)
                    If MyAnswer <> String.Empty Then
                        Dim sql As String
                        ExecuteSQLQuery(" SELECT * FROM ApplicationUser WHERE  USER_ID ='" & My.Settings.LOGGED_USER_ID & "' ")
                        If sqlDT.Rows.Count > 0 Then
                            Dim username As String = sqlDT.Rows(0).Item("Firstname").ToString & "  " & sqlDT.Rows(0).Item("Lastname").ToString
                            sql = "UPDATE  PaymentStore SET  ApprovedUsername=@ApprovedUsername, PaymentStatus= 'Declined', Paymentcomment=@Paymentcomment, Paymentamount=@Paymentamount, notification ='5'  WHERE FileId=@FileId "
                            Using con As New SqlConnection(CnString)
                                con.Open()
                                Dim cmd As New SqlCommand(sql, con)
                                cmd.Parameters.Add(New SqlParameter("@ApprovedUsername", username))
                                cmd.Parameters.Add(New SqlParameter("@Paymentcomment", MyAnswer.ToString))
                                cmd.Parameters.Add(New SqlParameter("@Paymentamount", GridView1.GetFocusedRowCellValue("Paymentamount").ToString))
                                cmd.Parameters.Add(New SqlParameter("@FileId", GridView1.GetFocusedRowCellValue("FileId").ToString))
                                cmd.ExecuteNonQuery()
                            End Using
                            loaddata()

                            Alert("Record Declined successfully", frmAlert.alertTypeEnum.Success)
                            Return
                        End If
                    End If
                End If
            ElseIf GridView1.GetFocusedRowCellValue("PaymentStatus").ToString = "Completed" Then
                ' Saves the status as lower-case 'completed', and unlike the other two branches it
                ' does not reload the grid afterwards.
                If MsgBox("Are you sure you want to completed this record?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "Confirm..") = MsgBoxResult.Yes Then
                    Dim sql As String
                    ExecuteSQLQuery(" SELECT * FROM ApplicationUser WHERE  USER_ID ='" & My.Settings.LOGGED_USER_ID & "' ")
                    If sqlDT.Rows.Count > 0 Then
                        Dim username As String = sqlDT.Rows(0).Item("Firstname").ToString & "  " & sqlDT.Rows(0).Item("Lastname").ToString
                        sql = "UPDATE  PaymentStore SET  ApprovedUsername=@ApprovedUsername, PaymentStatus= 'completed', Paymentamount=@Paymentamount, notification ='5'  WHERE FileId=@FileId "
                        Using con As New SqlConnection(CnString)
                            con.Open()
                            Dim cmd As New SqlCommand(sql, con)
                            cmd.Parameters.Add(New SqlParameter("@ApprovedUsername", username))
                            cmd.Parameters.Add(New SqlParameter("@Paymentamount", GridView1.GetFocusedRowCellValue("Paymentamount").ToString))
                            cmd.Parameters.Add(New SqlParameter("@FileId", GridView1.GetFocusedRowCellValue("FileId").ToString))
                            cmd.ExecuteNonQuery()
                        End Using
                        Alert("Record completed successfully", frmAlert.alertTypeEnum.Success)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the focused payment's attachment if its FileName is set, and shows "No Attachment"
    ''' otherwise. It then clicks Guna2Button3, which restarts the timer and hides the panel again.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        Timer1.Stop()
        Panel1.Show()
        Guna2Button3.Show()
        ExecuteSQLQuery(" SELECT * FROM PaymentStore WHERE  FileId ='" & GridView1.GetFocusedRowCellValue("FileId").ToString & "' ")
        If sqlDT.Rows.Count > 0 Then
            Dim chk As Object = sqlDT.Rows(0).Item("FileName")
            If IsDBNull(chk) Then
                Alert("No Attachment", frmAlert.alertTypeEnum.Error)
            Else
                downLoadFile(sqlDT.Rows(0).Item("FileId"), sqlDT.Rows(0).Item("FileName"), sqlDT.Rows(0).Item("FileType"))
            End If
        Else
            Alert("No Attachment", frmAlert.alertTypeEnum.Error)
        End If
        Guna2Button3.PerformClick()
    End Sub

    ''' <summary>
    ''' Opens the shared frmPaymentteams instance with the focused LPOPFX. The status choices
    ''' offered depend on the role: User gets only Pending, Finance also gets Declined and completed
    ''' and loses the edit and delete columns, and other roles get Pending, Declined and Approved.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit2_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit2.ButtonClick
        Timer1.Stop()
        Panel1.Show()
        Guna2Button3.Show()

        With frmPaymentteams
            .txtinvoicepfr.Text = GridView1.GetFocusedRowCellValue("LPOPFX").ToString
            If My.Settings.LOGGED_USER_TYPE = "User" Then
                .paymentstatusComboBox1.Properties.Items.Add("Pending")
                .paymentstatusComboBox1.SelectedItem = "Pending"

            ElseIf My.Settings.LOGGED_USER_TYPE = "Finance" Then
                .paymentstatusComboBox1.Properties.Items.Add("Pending")
                .paymentstatusComboBox1.Properties.Items.Add("Declined")
                .paymentstatusComboBox1.Properties.Items.Add("completed")
                .GridView1.Columns("Editpayment").Visible = False
                .GridView1.Columns("deletepayment").Visible = False
            Else
                .paymentstatusComboBox1.Properties.Items.Add("Pending")
                .paymentstatusComboBox1.Properties.Items.Add("Declined")
                .paymentstatusComboBox1.Properties.Items.Add("Approved")
            End If

            .Show()
        End With
        Guna2Button3.PerformClick()
    End Sub

    Private Sub RepositoryItemButtonEdit3_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit3.ButtonClick
        Timer1.Stop()
        Panel1.Show()
        Guna2Button3.Show()
        ' Asks the user to pick a PDF and uploads it to the focused payment's FileId through the
        ' attachment field. uploadpdf reads that field and then clears it.
        If MsgBox("Upload the Payment Issued Copy(Cheque,visa,etc..) ?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "Confirm..") = MsgBoxResult.Yes Then
            OpenFileDialog1.Title = "Browse PDF"
            OpenFileDialog1.Filter = "PDF document(*.pdf)|*.pdf"
            If OpenFileDialog1.ShowDialog = DialogResult.OK And Not OpenFileDialog1.FileName Is String.Empty Then
                attachment = OpenFileDialog1.FileName

                uploadpdf(GridView1.GetFocusedRowCellValue("FileId").ToString)
                attachment = String.Empty
                Alert("Record Updated successfully", frmAlert.alertTypeEnum.Success)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Clicking the grid pauses auto-refresh and shows the panel and the resume button.
    ''' </summary>
    Private Sub GridControl1_Click(sender As Object, e As EventArgs) Handles GridControl1.Click
        Timer1.Stop()
        Panel1.Show()
        Guna2Button3.Show()
    End Sub

    ''' <summary>
    ''' Resumes auto-refresh and hides the panel and this button again.
    ''' </summary>
    Private Sub Guna2Button3_Click(sender As Object, e As EventArgs) Handles Guna2Button3.Click
        Timer1.Start()
        Panel1.Hide()
        Guna2Button3.Hide()
    End Sub
End Class
