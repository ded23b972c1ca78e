<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CreateLPO
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FlatLabel1 = New FlatLabel()
        Me.FlatLabel2 = New FlatLabel()
        Me.FlatLabel3 = New FlatLabel()
        Me.FlatLabel4 = New FlatLabel()
        Me.FlatLabel5 = New FlatLabel()
        Me.FlatLabel6 = New FlatLabel()
        Me.FlatLabel7 = New FlatLabel()
        Me.FlatLabel8 = New FlatLabel()
        Me.FlatLabel9 = New FlatLabel()
        Me.FlatLabel10 = New FlatLabel()
        Me.txtinvoicepfr = New System.Windows.Forms.TextBox()
        Me.CustomerNameComboBox11 = New System.Windows.Forms.ComboBox()
        Me.btnDepartment = New System.Windows.Forms.Button()
        Me.StartDate = New DevExpress.XtraEditors.DateEdit()
        Me.Enddate = New DevExpress.XtraEditors.DateEdit()
        Me.projectnameComboBox1 = New System.Windows.Forms.ComboBox()
        Me.PaymentmodeComboBox = New System.Windows.Forms.ComboBox()
        Me.Quotationref = New System.Windows.Forms.TextBox()
        Me.LPOStatusComboBox = New System.Windows.Forms.ComboBox()
        Me.UserNameTextBox = New System.Windows.Forms.TextBox()
        Me.ApprovedUserTextBox = New System.Windows.Forms.TextBox()
        Me.Guna2Button2 = New Guna.UI2.WinForms.Guna2Button()
        Me.SuspendLayout()
        '
        'FlatLabel1..FlatLabel10
        '
        Me.FlatLabel1.AutoSize = True
        Me.FlatLabel1.Location = New System.Drawing.Point(12, 18)
        Me.FlatLabel1.Text = "LPO No."
        Me.FlatLabel2.AutoSize = True
        Me.FlatLabel2.Location = New System.Drawing.Point(12, 48)
        Me.FlatLabel2.Text = "Vendor"
        Me.FlatLabel3.AutoSize = True
        Me.FlatLabel3.Location = New System.Drawing.Point(12, 78)
        Me.FlatLabel3.Text = "Start Date"
        Me.FlatLabel4.AutoSize = True
        Me.FlatLabel4.Location = New System.Drawing.Point(12, 108)
        Me.FlatLabel4.Text = "End Date"
        Me.FlatLabel5.AutoSize = True
        Me.FlatLabel5.Location = New System.Drawing.Point(12, 138)
        Me.FlatLabel5.Text = "Project Name"
        Me.FlatLabel6.AutoSize = True
        Me.FlatLabel6.Location = New System.Drawing.Point(12, 168)
        Me.FlatLabel6.Text = "Payment Type"
        Me.FlatLabel7.AutoSize = True
        Me.FlatLabel7.Location = New System.Drawing.Point(12, 198)
        Me.FlatLabel7.Text = "Quotation Ref."
        Me.FlatLabel8.AutoSize = True
        Me.FlatLabel8.Location = New System.Drawing.Point(12, 228)
        Me.FlatLabel8.Text = "LPO Status"
        Me.FlatLabel9.AutoSize = True
        Me.FlatLabel9.Location = New System.Drawing.Point(12, 258)
        Me.FlatLabel9.Text = "Created by"
        Me.FlatLabel10.AutoSize = True
        Me.FlatLabel10.Location = New System.Drawing.Point(12, 288)
        Me.FlatLabel10.Text = "Approved by"
        '
        'txtinvoicepfr
        '
        Me.txtinvoicepfr.Location = New System.Drawing.Point(110, 15)
        Me.txtinvoicepfr.Name = "txtinvoicepfr"
        Me.txtinvoicepfr.ReadOnly = True
        Me.txtinvoicepfr.Size = New System.Drawing.Size(220, 20)
        '
        'CustomerNameComboBox11
        '
        Me.CustomerNameComboBox11.Location = New System.Drawing.Point(110, 45)
        Me.CustomerNameComboBox11.Name = "CustomerNameComboBox11"
        Me.CustomerNameComboBox11.Size = New System.Drawing.Size(190, 21)
        '
        'btnDepartment
        '
        Me.btnDepartment.Location = New System.Drawing.Point(305, 44)
        Me.btnDepartment.Name = "btnDepartment"
        Me.btnDepartment.Size = New System.Drawing.Size(25, 23)
        Me.btnDepartment.Text = "+"
        '
        'StartDate
        '
        Me.StartDate.Location = New System.Drawing.Point(110, 75)
        Me.StartDate.Name = "StartDate"
        Me.StartDate.Size = New System.Drawing.Size(220, 20)
        '
        'Enddate
        '
        Me.Enddate.Location = New System.Drawing.Point(110, 105)
        Me.Enddate.Name = "Enddate"
        Me.Enddate.Size = New System.Drawing.Size(220, 20)
        '
        'projectnameComboBox1
        '
        Me.projectnameComboBox1.Location = New System.Drawing.Point(110, 135)
        Me.projectnameComboBox1.Name = "projectnameComboBox1"
        Me.projectnameComboBox1.Size = New System.Drawing.Size(220, 21)
        '
        'PaymentmodeComboBox
        '
        Me.PaymentmodeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PaymentmodeComboBox.Items.AddRange(New Object() {"Cash", "Cheque", "Bank Transfer", "Credit"})
        Me.PaymentmodeComboBox.Location = New System.Drawing.Point(110, 165)
        Me.PaymentmodeComboBox.Name = "PaymentmodeComboBox"
        Me.PaymentmodeComboBox.Size = New System.Drawing.Size(220, 21)
        '
        'Quotationref
        '
        Me.Quotationref.Location = New System.Drawing.Point(110, 195)
        Me.Quotationref.Name = "Quotationref"
        Me.Quotationref.Size = New System.Drawing.Size(220, 20)
        '
        'LPOStatusComboBox
        '
        Me.LPOStatusComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LPOStatusComboBox.Items.AddRange(New Object() {"Pending", "Approved", "Completed", "Declined"})
        Me.LPOStatusComboBox.Location = New System.Drawing.Point(110, 225)
        Me.LPOStatusComboBox.Name = "LPOStatusComboBox"
        Me.LPOStatusComboBox.Size = New System.Drawing.Size(220, 21)
        '
        'UserNameTextBox
        '
        Me.UserNameTextBox.Location = New System.Drawing.Point(110, 255)
        Me.UserNameTextBox.Name = "UserNameTextBox"
        Me.UserNameTextBox.ReadOnly = True
        Me.UserNameTextBox.Size = New System.Drawing.Size(220, 20)
        '
        'ApprovedUserTextBox
        '
        Me.ApprovedUserTextBox.Location = New System.Drawing.Point(110, 285)
        Me.ApprovedUserTextBox.Name = "ApprovedUserTextBox"
        Me.ApprovedUserTextBox.ReadOnly = True
        Me.ApprovedUserTextBox.Size = New System.Drawing.Size(220, 20)
        '
        'Guna2Button2
        '
        Me.Guna2Button2.BorderRadius = 15
        Me.Guna2Button2.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Guna2Button2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button2.Location = New System.Drawing.Point(110, 320)
        Me.Guna2Button2.Name = "Guna2Button2"
        Me.Guna2Button2.Size = New System.Drawing.Size(121, 45)
        Me.Guna2Button2.Text = "SAVE"
        '
        'CreateLPO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(350, 380)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.FlatLabel1, Me.FlatLabel2, Me.FlatLabel3, Me.FlatLabel4, Me.FlatLabel5, Me.FlatLabel6, Me.FlatLabel7, Me.FlatLabel8, Me.FlatLabel9, Me.FlatLabel10, Me.txtinvoicepfr, Me.CustomerNameComboBox11, Me.btnDepartment, Me.StartDate, Me.Enddate, Me.projectnameComboBox1, Me.PaymentmodeComboBox, Me.Quotationref, Me.LPOStatusComboBox, Me.UserNameTextBox, Me.ApprovedUserTextBox, Me.Guna2Button2})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "CreateLPO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LPO"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents FlatLabel1 As FlatLabel
    Friend WithEvents FlatLabel2 As FlatLabel
    Friend WithEvents FlatLabel3 As FlatLabel
    Friend WithEvents FlatLabel4 As FlatLabel
    Friend WithEvents FlatLabel5 As FlatLabel
    Friend WithEvents FlatLabel6 As FlatLabel
    Friend WithEvents FlatLabel7 As FlatLabel
    Friend WithEvents FlatLabel8 As FlatLabel
    Friend WithEvents FlatLabel9 As FlatLabel
    Friend WithEvents FlatLabel10 As FlatLabel
    Friend WithEvents txtinvoicepfr As TextBox
    Friend WithEvents CustomerNameComboBox11 As ComboBox
    Friend WithEvents btnDepartment As Button
    Friend WithEvents StartDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Enddate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents projectnameComboBox1 As ComboBox
    Friend WithEvents PaymentmodeComboBox As ComboBox
    Friend WithEvents Quotationref As TextBox
    Friend WithEvents LPOStatusComboBox As ComboBox
    Friend WithEvents UserNameTextBox As TextBox
    Friend WithEvents ApprovedUserTextBox As TextBox
    Friend WithEvents Guna2Button2 As Guna.UI2.WinForms.Guna2Button
End Class
