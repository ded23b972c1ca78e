Imports System.Data.SqlClient
Imports System.IO
''' <summary>
''' Form that adds one CompanyProfile row for each successful Save.
''' </summary>
Public Class Companyadd
    ''' <summary>
    ''' Holds the default extension until a file is picked in the browse dialog, then the chosen
    ''' file's extension.
    ''' </summary>
    Private fileExtension As String = ".png"
    Private Sub lnkBrowse_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkBrowse.LinkClicked
        OpenFileDialog1.Title = "Browse image"
        ' The one filter entry also lists *.*, so the dialog lets any file be chosen, not only PNG
        ' files.
        OpenFileDialog1.Filter = "Image Files (PNG)|*.png ; *.*"
        ' On Cancel, the current picture and extension are kept.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' Setting ImageLocation loads the picture from that path, and that loaded image is
            ' what Save checks and stores.
            PictureBox1.ImageLocation = OpenFileDialog1.FileName
            fileExtension = Path.GetExtension(OpenFileDialog1.FileName)
        End If
    End Sub
    Private Sub save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles save.Click
        ' If any one of the seven boxes or the logo is empty, all eight get the same error mark and
        ' nothing is saved.
        If (companyname.Text = "" Or companyaddress.Text = "" Or companyphone.Text = "" Or email.Text = "" Or faxNo.Text = "" Or companypre.Text = "" Or CompanyPreautoTextBox1.Text = "" Or PictureBox1.Image Is Nothing) Then
            ErrorProvider1.SetError(companyname, "Mandatory field.")
            ErrorProvider1.SetError(companyaddress, "Mandatory field.")
            ErrorProvider1.SetError(companyphone, "Mandatory field.")
            ErrorProvider1.SetError(companypre, "Mandatory field.")
            ErrorProvider1.SetError(email, "Mandatory field.")
            ErrorProvider1.SetError(faxNo, "Mandatory field.")
            ErrorProvider1.SetError(CompanyPreautoTextBox1, "Mandatory field.")
            ErrorProvider1.SetError(lnkBrowse, "Mandatory field.")
        Else
            ErrorProvider1.Clear()
            dbUtilities.ExecuteSQLQuery("SELECT * FROM CompanyProfile")
            ' Save opens its own connection from the shared connection string and closes it only
            ' after the confirmation box is dismissed.
            Dim con As New SqlConnection(dbUtilities.CnString)
            con.Open()
            ' The names in VALUES must match the ones added below exactly.
            Dim sql As String = "INSERT INTO CompanyProfile (CompanyName, CompanyLogo, CompanyPre, CompanyPreauto, CompanyAdd, CompanyPhone, CompanyEmail, CompanyFaxNo) VALUES(@CompanyName,@CompanyLogo,@CompanyPre,@CompanyPreauto,@CompanyAdd,@CompanyPhone,@companyemail,@companyfaxno)"
            Dim cmd As New SqlCommand(sql, con)
            cmd.Parameters.AddWithValue("@CompanyName", companyname.Text)
            cmd.Parameters.AddWithValue("@CompanyPre", companypre.Text)
            If (CompanyPreautoTextBox1.Text = "") Then
                CompanyPreautoTextBox1.Text = "1"
            End If
            cmd.Parameters.AddWithValue("@CompanyPreauto", CompanyPreautoTextBox1.Text)
            cmd.Parameters.AddWithValue("@CompanyAdd", companyaddress.Text)
            cmd.Parameters.AddWithValue("@CompanyPhone", companyphone.Text)
            cmd.Parameters.AddWithValue("@companyemail", email.Text)
            cmd.Parameters.AddWithValue("@companyfaxno", faxNo.Text)
            Dim ms As New IO.MemoryStream()
            ' Saving in the image's RawFormat keeps the encoding it was loaded in, so a PNG file
            ' is stored as PNG bytes rather than re-encoded.
            PictureBox1.Image.Save(ms, PictureBox1.Image.RawFormat)
            Dim data As Byte() = ms.ToArray
            ' The logo parameter is given an explicit binary type, while the text parameters take
            ' their type from the string values passed to AddWithValue.
            Dim p As New SqlParameter("@CompanyLogo", SqlDbType.Image)
            p.Value = data
            cmd.Parameters.Add(p)
            ' Each successful click inserts a new row and never updates an existing one, so
            ' pressing Save twice adds two company rows.
            cmd.ExecuteNonQuery()
            MessageBox.Show("record has been saved", "Save", MessageBoxButtons.OK)
            con.Close()
        End If
    End Sub
    Private Sub UploadCompanyLogo()
        ' Reads the file at the dialog's last chosen path and turns its bytes into Base64 text.
        ' With no WHERE clause, the UPDATE writes that text into CompanyLogo on every
        ' CompanyProfile row.
        Dim tempImage As String = Convert.ToBase64String(IO.File.ReadAllBytes(IO.Path.GetFullPath(OpenFileDialog1.FileName)))
        dbUtilities.ExecuteSQLQuery(" UPDATE CompanyProfile SET CompanyLogo='" & tempImage & "' ")
    End Sub

    ''' <summary>
    ''' The login form is shown before this form closes, so the user returns to it without saving
    ''' anything.
    ''' </summary>
    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles Guna2Button1.Click
        Login.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only digits and control keys such as Backspace get through, so typed input stays numeric.
    ''' </summary>
    Private Sub CompanyPreautoTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CompanyPreautoTextBox1.KeyPress
        ' Setting Handled to True drops the key, so a letter or a minus sign never reaches the
        ' box, while digits and Backspace do.
        If Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Only the seven text boxes are cleared; the logo picture and any error marks stay.
    ''' </summary>
    Private Sub reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles reset.Click
        companyname.Text = String.Empty
        companyaddress.Text = String.Empty
        companyphone.Text = String.Empty
        companypre.Text = String.Empty
        CompanyPreautoTextBox1.Text = String.Empty
        email.Text = String.Empty
        faxNo.Text = String.Empty
    End Sub

    Private Sub CompanyPreautoTextBox1_TextChanged(sender As Object, e As EventArgs) Handles CompanyPreautoTextBox1.TextChanged

    End Sub

    Private Sub Companyadd_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
