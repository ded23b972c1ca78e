Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.IO
''' <summary>
''' The printable page of the LPO named by TextBox1 (its vendor in TextBox2), shown in a print preview.
''' </summary>
Public Class report
    ''' <summary>The page's lines, read from the database each time the page is laid out.</summary>
    Friend Lines As New List(Of String)
    ''' <summary>
    ''' The company logo of the LPO, or Nothing when none is stored. PrintPage draws it only when it
    ''' is set.
    ''' </summary>
    Private logo As Image

    ''' <summary>
    ''' Runs before each rendering, for preview and for print alike, so the page shows the current
    ''' TextBox1 and the database as they are at that moment. Clearing first keeps out lines from an
    ''' earlier rendering.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(sender As Object, e As PrintEventArgs) Handles PrintDocument1.BeginPrint
        Lines.Clear()
        logo = Nothing
        Using con As New SqlConnection(dbUtilities.CnString)
            con.Open()
            ' The LEFT OUTER JOIN keeps the invoice even when its CompanyID matches no company.
            ' CompanyName and CompanyLogo are then DBNull, which gives an empty name line and no
            ' logo.
            Dim cmd As New SqlCommand("SELECT CompanyProfile.CompanyName, CompanyProfile.CompanyLogo, Invoice.* FROM Invoice LEFT OUTER JOIN CompanyProfile ON CompanyProfile.Company_ID = Invoice.CompanyID WHERE Invoice.LPOPFX = @LPOPFX", con)
            cmd.Parameters.AddWithValue("@LPOPFX", TextBox1.Text)
            Using read As SqlDataReader = cmd.ExecuteReader()
                ' With no invoice of that LPOPFX, Lines stays empty, payment terms included, and
                ' the page comes out blank.
                If Not read.Read() Then Return
                If Not IsDBNull(read("CompanyLogo")) Then logo = Image.FromStream(New MemoryStream(CType(read("CompanyLogo"), Byte())))
                Lines.Add(read("CompanyName").ToString)
                Lines.Add("LOCAL PURCHASE ORDER")
                Lines.Add("LPO No.: " & TextBox1.Text)
                Lines.Add("Vendor: " & TextBox2.Text)
                Lines.Add("Start Date: " & read("Startdate").ToString & "    End Date: " & read("Enddate").ToString)
                Lines.Add("Project: " & read("ProjectsName").ToString)
                Lines.Add("Payment Type: " & read("Paymenttype").ToString)
                Lines.Add("Quotation Ref.: " & read("Quotationref").ToString)
                Lines.Add("Total Price: " & read("Totalprice").ToString)
                Lines.Add("Status: " & read("LPOStatus").ToString)
                Lines.Add("Approved by: " & read("ApprovedName").ToString)
            End Using
            ' The first reader is closed by this point, which the connection needs before it can
            ' run a second command.
            Lines.Add("")
            Lines.Add("Payment terms (percentage, amount, description, status):")
            cmd = New SqlCommand("SELECT Paymentpercentage, Paymentamount, Paymentdisciption, PaymentStatus FROM PaymentStore WHERE LPOPFX = @LPOPFX ORDER BY FileId", con)
            cmd.Parameters.AddWithValue("@LPOPFX", TextBox1.Text)
            Using read As SqlDataReader = cmd.ExecuteReader()
                While read.Read()
                    ' One line per payment term, in FileId order, with the four fields separated
                    ' by four spaces.
                    Lines.Add(read("Paymentpercentage").ToString & "%    " & read("Paymentamount").ToString & "    " & read("Paymentdisciption").ToString & "    " & read("PaymentStatus").ToString)
                End While
            End Using
        End Using
    End Sub

    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The logo shares the top margin with the first text lines: it sits 150 by 80 at the right
        ' edge, so long first lines can run under it.
        Dim y As Single = e.MarginBounds.Top
        If logo IsNot Nothing Then
            e.Graphics.DrawImage(logo, e.MarginBounds.Right - 150, y, 150, 80)
        End If
        Using font As New Font("Arial", 11)
            ' All lines go on one page. HasMorePages is never set, so lines below the end of the
            ' page are not drawn.
            For Each line In Lines
                e.Graphics.DrawString(line, font, Brushes.Black, e.MarginBounds.Left, y)
                y += font.GetHeight(e.Graphics) + 6
            Next
        End Using
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged
        ' Invalidating makes the preview run the document again, which reloads the lines through
        ' BeginPrint. Before the handle exists, nothing is on screen to refresh.
        If IsHandleCreated Then PrintPreviewControl1.InvalidatePreview()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' The preview leaves its own print controller on the document; printing needs the standard one.
        PrintDocument1.PrintController = New StandardPrintController()
        ' Prints to the default printer without a dialog, and BeginPrint reloads the lines once
        ' more.
        PrintDocument1.Print()
    End Sub
End Class
