' Lets the user choose between two companies stored in CompanyProfile. On load it reads every row:
' the first row's logo and name go into the first picture box and label, and the next row's go
' into the second. Later rows change nothing. Clicking either picture loads that company's row by
' Company_ID and copies its ID, prefixes and logo into frmMDIParent. It then hides the EditUser
' item for some user types, shows that form and closes this one.
Imports System.IO
Imports System.Data.SqlClient
Public Class ChooseCompany
    Dim con As New SqlConnection(dbUtilities.CnString)
    Private Sub ChooseCompany_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim con As New SqlConnection(dbUtilities.CnString)
        Dim Cmd As New SqlCommand("select * from CompanyProfile")
        Dim counter As String
        Cmd.Connection = con
        Dim read As SqlDataReader
        con.Open()
        read = Cmd.ExecuteReader()
        Dim tablecompany As DataTable = New DataTable
        ' counter records that the first slot was filled by the previous row, so only the row
        ' right after it can fill the second slot. With three rows, row 1 sets counter to 1, row 2
        ' fills slot two and resets it to 0, and row 3 matches neither branch.
        counter = 0
        If read.HasRows Then
            While read.Read
                ' CompanyLogo must hold bytes, because a NULL value cannot be cast to Byte() and
                ' raises an exception.
                Dim Image() As Byte = CType(read("CompanyLogo"), Byte())
                Dim MS As MemoryStream = New MemoryStream(Image)


                If Company1image.Image Is Nothing Then
                    Company1image.Image = System.Drawing.Image.FromStream(MS)
                    Company1image.BackgroundImageLayout = ImageLayout.Stretch
                    Label1.Text = read.Item("CompanyName").ToString
                    counter = 1
                Else
                    If counter = 1 And Company2image.Image Is Nothing Then
                        Company2image.Image = System.Drawing.Image.FromStream(MS)
                        Label2.Text = read.Item("CompanyName").ToString
                        counter = 0

                    End If
                End If

            End While
        End If
        con.Close()

    End Sub
    ''' <summary>
    ''' Builds an Image by wrapping the bytes in a memory stream and decoding them.
    ''' </summary>
    Private Function byteArrayToImage(ByVal byteArrayIn As Byte()) As Image
        Dim ms As New MemoryStream(byteArrayIn)
        Dim returnImage As Image = Image.FromStream(ms)
        Return returnImage
    End Function

    ''' <summary>
    ''' Finance users, and any type other than Admin or Manager, get EditUser hidden. Admin and
    ''' Manager leave its visibility as it already was.
    ''' </summary>
    Private Sub hideuserbutton()
        With frmMDIParent
            If My.Settings.LOGGED_USER_TYPE = "Finance" Then
                .EditUser.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            ElseIf My.Settings.LOGGED_USER_TYPE = "Admin" Or
                My.Settings.LOGGED_USER_TYPE = "Manager" Then
            Else
                .EditUser.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End If
        End With
    End Sub
    Private Sub Company1image_Click(sender As Object, e As EventArgs) Handles Company1image.Click
        Dim con As New SqlConnection(dbUtilities.CnString)
        ' The ID is fixed at 1 here and 2 in the other handler, whichever rows the load step
        ' placed in each slot.
        Dim Cmd As New SqlCommand("select * from CompanyProfile WHERE Company_ID = '1'")
        Cmd.Connection = con
        Dim read As SqlDataReader
        con.Open()
        read = Cmd.ExecuteReader()
        If read.HasRows Then

            While read.Read

                With frmMDIParent
                    Dim Image() As Byte = CType(read("CompanyLogo"), Byte())
                    .companyid.Text = read.Item("Company_ID").ToString
                    .CompanyPre.Text = read.Item("CompanyPre").ToString
                    .CompanyPreauto.Text = read.Item("CompanyPreauto").ToString
                    ' ms stays open, as the background image needs its stream while it is used.
                    Dim ms As New MemoryStream(Image, 0, Image.Length)
                    ' Writing the same bytes back over the buffer leaves the content unchanged but
                    ' moves the position to the end. The reset below is needed before decoding.
                    ms.Write(Image, 0, Image.Length)
                    ms.Position = 0
                    ' True asks the decoder to apply colour management data embedded in the image.
                    .PictureBox2.BackgroundImage = System.Drawing.Image.FromStream(ms, True)
                    hideuserbutton()
                    .Show()
                End With

            End While
            ' If several rows match, each pass overwrites the parent's fields, so the last row
            ' wins.
            Me.Close()
        Else
            con.Close()
        End If
        con.Close()

    End Sub
    ''' <summary>
    ''' Mirrors the first handler but reads the company with ID 2.
    ''' </summary>
    Private Sub Company2image_Click(sender As Object, e As EventArgs) Handles Company2image.Click
        Dim con As New SqlConnection(dbUtilities.CnString)
        Dim Cmd As New SqlCommand("select * from CompanyProfile WHERE Company_ID = '2'")
        Cmd.Connection = con
        Dim read As SqlDataReader
        con.Open()
        read = Cmd.ExecuteReader()
        If read.HasRows Then

            While read.Read

                With frmMDIParent
                    Dim Image() As Byte = CType(read("CompanyLogo"), Byte())
                    .companyid.Text = read.Item("Company_ID").ToString
                    .CompanyPre.Text = read.Item("CompanyPre").ToString
                    .CompanyPreauto.Text = read.Item("CompanyPreauto").ToString
                    ' ms stays open, as the background image needs its stream while it is used.
                    Dim ms As New MemoryStream(Image, 0, Image.Length)
                    ms.Write(Image, 0, Image.Length)
                    ms.Position = 0
                    .PictureBox2.BackgroundImage = System.Drawing.Image.FromStream(ms, True)
                    hideuserbutton()
                    .Show()
                End With

            End While
            Me.Close()
        Else
            con.Close()
        End If
        con.Close()
    End Sub
End Class
