Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports DevExpress.XtraGrid.Columns

Public Class PaymentHistroy
    ''' <summary>
    ''' Binds to the Windows ShellExecute function in its ANSI form, which downLoadFile uses to open
    ''' a saved attachment with the program the system associates with it.
    ''' </summary>
    Private Declare Function ShellEx Lib "shell32.dll" _
Alias "ShellExecuteA" (ByVal hWnd As Integer,
                       ByVal lpOperation As String, ByVal lpFile As String,
                       ByVal lpParameters As String,
                       ByVal lpDirectory As String,
                       ByVal nShowCmd As Integer) As Integer

    ''' <summary>
    ''' Shows the message in a new frmAlert with the given alert type.
    ''' </summary>
    Public Sub Alert(msg As String, type As frmAlert.alertTypeEnum)
        Dim frm As New frmAlert
        frm.setAlert(msg, type)
    End Sub


    ''' <summary>
    ''' Joins each PaymentStore row to its invoice and vendor, keeps only the company in the parent
    ''' form's companyid box, and binds the result to GridControl1.
    ''' </summary>
    Private Sub loaddata()

        dbUtilities.sqlSTR = " select invoice.InvoiceID, invoice.LPOPFX, PaymentStore.Paymentcomment, PaymentStore.Paymentdisciption, paymentstore.FileId, " &
                             " PaymentStore.Paymentpercentage, PaymentStore.Paymentamount, PaymentStore.ApprovedUsername, PaymentStore.PaymentStatus, " &
                             "invoice.Totalprice, invoice.LPOStatus, invoice.Paymenttype, invoice.ApprovedName, " &
                             "invoice.ProjectsName, invoice.VendorID, customer.VendorName " &
                             "from PaymentStore" &
                        " LEFT OUTER JOIN invoice ON invoice.LPOPFX = PaymentStore.LPOPFX  " &
                        " LEFT OUTER JOIN customer ON invoice.VendorID = customer.VendorID  " &
                        " WHERE invoice.CompanyID = '" & frmMDIParent.companyid.Text & "' "

        ' The helper fills a temporary DataGridView, and its DataSource is then handed to the
        ' DevExpress grid.
        Dim dataGrid = New DataGridView
        dbUtilities.FillDataGrid(dbUtilities.sqlSTR, dataGrid)
        GridControl1.DataSource = dataGrid.DataSource

        dbUtilities.ExecuteSQLQuery(dbUtilities.sqlSTR)
    End Sub

    ''' <summary>
    ''' Hides the detail panel and its close button, starts the refresh timer, and loads the grid
    ''' once without waiting for the first tick.
    ''' </summary>
    Private Sub PaymentHistroy_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Panel1.Hide()
        Timer1.Start()
        Guna2Button3.Hide()
        loaddata()

    End Sub
    ''' <summary>
    ''' Reads the ImageData bytes for the given FileId, writes them to a file in the startup folder,
    ''' and opens that file.
    ''' </summary>
    Sub downLoadFile(ByVal iFileId As Long, ByVal sFileName As String, ByVal sFileExtension As String)
        Try
            Dim sSQL As String
            sSQL = "Select ImageData from PaymentStore WHERE FileId=" & iFileId
            Using connection As New SqlConnection(dbUtilities.CnString)
                connection.Open()
                Dim command As SqlCommand = New SqlCommand(sSQL, connection)
                Dim MyData() As Byte = command.ExecuteScalar
                ' Only the last part of the stored name is kept, so "docs\quote.pdf" becomes
                ' "quote.pdf"; FileMode.Create replaces any file already there with that name.
                Dim sLocalName As String = Path.GetFileName(sFileName)
                Dim sFullPath As String = Path.Combine(System.Windows.Forms.Application.StartupPath, sLocalName)
                ' ExecuteScalar returns Nothing when no row matches, and then nothing is written
                ' or opened.
                If MyData IsNot Nothing Then
                    Using fs As New FileStream(sFullPath, FileMode.Create, FileAccess.Write)
                        fs.Write(MyData, 0, MyData.Length)
                        fs.Flush()
                        fs.Close()
                    End Using
                    ShellEx(Handle, "Open", sFullPath, String.Empty, String.Empty, 10)
                End If
                connection.Close()
            End Using

        Catch ex As Exception
            ' Errors from the connection, the query or the file write are shown in a message box.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the grid on each tick while the timer runs.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        loaddata()
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Show()

    End Sub

    ''' <summary>
    ''' Pauses refresh and looks up the focused row's FileId. It downloads the file, or shows an
    ''' alert when there is no row or no FileName.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick


        Timer1.Stop()


        Panel1.Show()

        Guna2Button3.Show()


        dbUtilities.ExecuteSQLQuery(" SELECT * FROM PaymentStore WHERE " &
                                     " FileId ='" & (GridView1.GetFocusedRowCellValue("FileId")).ToString & "' ")

        If dbUtilities.sqlDT.Rows.Count > 0 Then
            If IsDBNull(dbUtilities.sqlDT.Rows(0)("FileName")) Then
                Alert("No Attachment", frmAlert.alertTypeEnum.Error)

            Else


                downLoadFile(dbUtilities.sqlDT.Rows(0)("FileId"), dbUtilities.sqlDT.Rows(0)("FileName"), dbUtilities.sqlDT.Rows(0)("FileType"))

            End If
        Else
            Alert("No Attachment", frmAlert.alertTypeEnum.Error)
        End If
        ' Clicking the close button in code restarts the timer and hides the panel after each
        ' attempt.
        Guna2Button3.PerformClick()

    End Sub

    ''' <summary>
    ''' A click on the grid pauses refresh, so the rows stay put while the panel is shown.
    ''' </summary>
    Private Sub GridControl1_Click(sender As Object, e As EventArgs) Handles GridControl1.Click


        Timer1.Stop()

        Panel1.Show()

        Guna2Button3.Show()

    End Sub

    ''' <summary>
    ''' Reverses the grid click: refresh resumes and the panel and button are hidden again.
    ''' </summary>
    Private Sub Guna2Button3_Click(sender As Object, e As EventArgs) Handles Guna2Button3.Click


        Timer1.Start()

        Panel1.Hide()

        Guna2Button3.Hide()

    End Sub
End Class
