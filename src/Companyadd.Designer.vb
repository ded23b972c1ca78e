<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Companyadd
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Companyadd))
        Me.companyname = New Guna.UI2.WinForms.Guna2TextBox()
        Me.companyaddress = New Guna.UI2.WinForms.Guna2TextBox()
        Me.companyphone = New Guna.UI2.WinForms.Guna2TextBox()
        Me.lnkBrowse = New System.Windows.Forms.LinkLabel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.save = New Guna.UI2.WinForms.Guna2Button()
        Me.reset = New Guna.UI2.WinForms.Guna2Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.companypre = New Guna.UI2.WinForms.Guna2TextBox()
        Me.FlatLabel5 = New FlatLabel()
        Me.FlatLabel4 = New FlatLabel()
        Me.FlatLabel3 = New FlatLabel()
        Me.FlatLabel2 = New FlatLabel()
        Me.FlatLabel1 = New FlatLabel()
        Me.Guna2Button1 = New Guna.UI2.WinForms.Guna2Button()
        Me.CompanyPreautoTextBox1 = New Guna.UI2.WinForms.Guna2TextBox()
        Me.email = New Guna.UI2.WinForms.Guna2TextBox()
        Me.FlatLabel6 = New FlatLabel()
        Me.faxNo = New Guna.UI2.WinForms.Guna2TextBox()
        Me.FlatLabel7 = New FlatLabel()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'companyname
        '
        Me.companyname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.companyname.DefaultText = ""
        Me.companyname.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.companyname.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.companyname.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.companyname.DisabledState.Parent = Me.companyname
        Me.companyname.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.companyname.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.companyname.FocusedState.Parent = Me.companyname
        Me.companyname.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.companyname.HoverState.Parent = Me.companyname
        Me.companyname.Location = New System.Drawing.Point(119, 59)
        Me.companyname.Name = "companyname"
        Me.companyname.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.companyname.PlaceholderText = ""
        Me.companyname.SelectedText = ""
        Me.companyname.ShadowDecoration.Parent = Me.companyname
        Me.companyname.Size = New System.Drawing.Size(200, 23)
        Me.companyname.TabIndex = 1
        '
        'companyaddress
        '
        Me.companyaddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.companyaddress.DefaultText = ""
        Me.companyaddress.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.companyaddress.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.companyaddress.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.companyaddress.DisabledState.Parent = Me.companyaddress
        Me.companyaddress.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.companyaddress.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.companyaddress.FocusedState.Parent = Me.companyaddress
        Me.companyaddress.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.companyaddress.HoverState.Parent = Me.companyaddress
        Me.companyaddress.Location = New System.Drawing.Point(119, 88)
        Me.companyaddress.Name = "companyaddress"
        Me.companyaddress.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.companyaddress.PlaceholderText = ""
        Me.companyaddress.SelectedText = ""
        Me.companyaddress.ShadowDecoration.Parent = Me.companyaddress
        Me.companyaddress.Size = New System.Drawing.Size(200, 23)
        Me.companyaddress.TabIndex = 3
        '
        'companyphone
        '
        Me.companyphone.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.companyphone.DefaultText = ""
        Me.companyphone.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.companyphone.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.companyphone.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.companyphone.DisabledState.Parent = Me.companyphone
        Me.companyphone.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.companyphone.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.companyphone.FocusedState.Parent = Me.companyphone
        Me.companyphone.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.companyphone.HoverState.Parent = Me.companyphone
        Me.companyphone.Location = New System.Drawing.Point(119, 124)
        Me.companyphone.Name = "companyphone"
        Me.companyphone.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.companyphone.PlaceholderText = ""
        Me.companyphone.SelectedText = ""
        Me.companyphone.ShadowDecoration.Parent = Me.companyphone
        Me.companyphone.Size = New System.Drawing.Size(200, 23)
        Me.companyphone.TabIndex = 5
        '
        'lnkBrowse
        '
        Me.lnkBrowse.AutoSize = True
        Me.lnkBrowse.Location = New System.Drawing.Point(119, 314)
        Me.lnkBrowse.Name = "lnkBrowse"
        Me.lnkBrowse.Size = New System.Drawing.Size(54, 13)
        Me.lnkBrowse.TabIndex = 70
        Me.lnkBrowse.TabStop = True
        Me.lnkBrowse.Text = "Browse...."
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.ErrorProvider1.ContainerControl = Me
        '
        'save
        '
        Me.save.BorderRadius = 15
        Me.save.CheckedState.Parent = Me.save
        Me.save.CustomImages.Parent = Me.save
        Me.save.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.save.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.save.ForeColor = System.Drawing.Color.Black
        Me.save.HoverState.FillColor = System.Drawing.Color.Lime
        Me.save.HoverState.Parent = Me.save
        Me.save.Location = New System.Drawing.Point(15, 347)
        Me.save.Name = "save"
        Me.save.ShadowDecoration.Parent = Me.save
        Me.save.Size = New System.Drawing.Size(121, 45)
        Me.save.TabIndex = 72
        Me.save.Text = "Save"
        '
        'reset
        '
        Me.reset.BorderRadius = 15
        Me.reset.CheckedState.Parent = Me.reset
        Me.reset.CustomImages.Parent = Me.reset
        Me.reset.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.reset.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.reset.ForeColor = System.Drawing.Color.Black
        Me.reset.HoverState.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.reset.HoverState.Parent = Me.reset
        Me.reset.Location = New System.Drawing.Point(198, 347)
        Me.reset.Name = "reset"
        Me.reset.ShadowDecoration.Parent = Me.reset
        Me.reset.Size = New System.Drawing.Size(121, 45)
        Me.reset.TabIndex = 73
        Me.reset.Text = "Reset"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(119, 244)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(200, 67)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 71
        Me.PictureBox1.TabStop = False
        '
        'companypre
        '
        Me.companypre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.companypre.DefaultText = ""
        Me.companypre.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.companypre.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.companypre.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.companypre.DisabledState.Parent = Me.companypre
        Me.companypre.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.companypre.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.companypre.FocusedState.Parent = Me.companypre
        Me.companypre.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.companypre.HoverState.Parent = Me.companypre
        Me.companypre.Location = New System.Drawing.Point(119, 153)
        Me.companypre.Name = "companypre"
        Me.companypre.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.companypre.PlaceholderText = ""
        Me.companypre.SelectedText = ""
        Me.companypre.ShadowDecoration.Parent = Me.companypre
        Me.companypre.Size = New System.Drawing.Size(54, 23)
        Me.companypre.TabIndex = 75
        '
        'FlatLabel5
        '
        Me.FlatLabel5.AutoSize = True
        Me.FlatLabel5.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel5.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.FlatLabel5.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel5.Location = New System.Drawing.Point(12, 158)
        Me.FlatLabel5.Name = "FlatLabel5"
        Me.FlatLabel5.Size = New System.Drawing.Size(86, 13)
        Me.FlatLabel5.TabIndex = 74
        Me.FlatLabel5.Text = "Company Perfix"
        '
        'FlatLabel4
        '
        Me.FlatLabel4.AutoSize = True
        Me.FlatLabel4.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel4.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.FlatLabel4.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel4.Location = New System.Drawing.Point(12, 271)
        Me.FlatLabel4.Name = "FlatLabel4"
        Me.FlatLabel4.Size = New System.Drawing.Size(84, 13)
        Me.FlatLabel4.TabIndex = 6
        Me.FlatLabel4.Text = "Company Logo"
        '
        'FlatLabel3
        '
        Me.FlatLabel3.AutoSize = True
        Me.FlatLabel3.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.FlatLabel3.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel3.Location = New System.Drawing.Point(12, 129)
        Me.FlatLabel3.Name = "FlatLabel3"
        Me.FlatLabel3.Size = New System.Drawing.Size(91, 13)
        Me.FlatLabel3.TabIndex = 4
        Me.FlatLabel3.Text = "Company Phone"
        '
        'FlatLabel2
        '
        Me.FlatLabel2.AutoSize = True
        Me.FlatLabel2.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.FlatLabel2.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel2.Location = New System.Drawing.Point(12, 93)
        Me.FlatLabel2.Name = "FlatLabel2"
        Me.FlatLabel2.Size = New System.Drawing.Size(99, 13)
        Me.FlatLabel2.TabIndex = 2
        Me.FlatLabel2.Text = "Company Address"
        '
        'FlatLabel1
        '
        Me.FlatLabel1.AutoSize = True
        Me.FlatLabel1.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.FlatLabel1.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel1.Location = New System.Drawing.Point(12, 64)
        Me.FlatLabel1.Name = "FlatLabel1"
        Me.FlatLabel1.Size = New System.Drawing.Size(87, 13)
        Me.FlatLabel1.TabIndex = 0
        Me.FlatLabel1.Text = "Company Name"
        '
        'Guna2Button1
        '
        Me.Guna2Button1.BorderRadius = 15
        Me.Guna2Button1.CheckedState.Parent = Me.Guna2Button1
        Me.Guna2Button1.CustomImages.Parent = Me.Guna2Button1
        Me.Guna2Button1.FillColor = System.Drawing.Color.Gray
        Me.Guna2Button1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button1.ForeColor = System.Drawing.Color.Black
        Me.Guna2Button1.HoverState.FillColor = System.Drawing.Color.Lime
        Me.Guna2Button1.HoverState.Parent = Me.Guna2Button1
        Me.Guna2Button1.Location = New System.Drawing.Point(103, 398)
        Me.Guna2Button1.Name = "Guna2Button1"
        Me.Guna2Button1.ShadowDecoration.Parent = Me.Guna2Button1
        Me.Guna2Button1.Size = New System.Drawing.Size(121, 45)
        Me.Guna2Button1.TabIndex = 76
        Me.Guna2Button1.Text = "Close"
        '
        'CompanyPreautoTextBox1
        '
        Me.CompanyPreautoTextBox1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CompanyPreautoTextBox1.DefaultText = ""
        Me.CompanyPreautoTextBox1.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CompanyPreautoTextBox1.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.CompanyPreautoTextBox1.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.CompanyPreautoTextBox1.DisabledState.Parent = Me.CompanyPreautoTextBox1
        Me.CompanyPreautoTextBox1.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.CompanyPreautoTextBox1.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CompanyPreautoTextBox1.FocusedState.Parent = Me.CompanyPreautoTextBox1
        Me.CompanyPreautoTextBox1.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CompanyPreautoTextBox1.HoverState.Parent = Me.CompanyPreautoTextBox1
        Me.CompanyPreautoTextBox1.Location = New System.Drawing.Point(189, 153)
        Me.CompanyPreautoTextBox1.Name = "CompanyPreautoTextBox1"
        Me.CompanyPreautoTextBox1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.CompanyPreautoTextBox1.PlaceholderText = ""
        Me.CompanyPreautoTextBox1.SelectedText = ""
        Me.CompanyPreautoTextBox1.ShadowDecoration.Parent = Me.CompanyPreautoTextBox1
        Me.CompanyPreautoTextBox1.Size = New System.Drawing.Size(130, 23)
        Me.CompanyPreautoTextBox1.TabIndex = 77
        '
        'email
        '
        Me.email.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.email.DefaultText = ""
        Me.email.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.email.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.email.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.email.DisabledState.Parent = Me.email
        Me.email.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.email.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.email.FocusedState.Parent = Me.email
        Me.email.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.email.HoverState.Parent = Me.email
        Me.email.Location = New System.Drawing.Point(119, 184)
        Me.email.Name = "email"
        Me.email.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.email.PlaceholderText = ""
        Me.email.SelectedText = ""
        Me.email.ShadowDecoration.Parent = Me.email
        Me.email.Size = New System.Drawing.Size(200, 23)
        Me.email.TabIndex = 79
        '
        'FlatLabel6
        '
        Me.FlatLabel6.AutoSize = True
        Me.FlatLabel6.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel6.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.FlatLabel6.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel6.Location = New System.Drawing.Point(12, 189)
        Me.FlatLabel6.Name = "FlatLabel6"
        Me.FlatLabel6.Size = New System.Drawing.Size(85, 13)
        Me.FlatLabel6.TabIndex = 78
        Me.FlatLabel6.Text = "Company Email"
        '
        'faxNo
        '
        Me.faxNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.faxNo.DefaultText = ""
        Me.faxNo.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.faxNo.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.faxNo.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.faxNo.DisabledState.Parent = Me.faxNo
        Me.faxNo.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.faxNo.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.faxNo.FocusedState.Parent = Me.faxNo
        Me.faxNo.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.faxNo.HoverState.Parent = Me.faxNo
        Me.faxNo.Location = New System.Drawing.Point(119, 213)
        Me.faxNo.Name = "faxNo"
        Me.faxNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.faxNo.PlaceholderText = ""
        Me.faxNo.SelectedText = ""
        Me.faxNo.ShadowDecoration.Parent = Me.faxNo
        Me.faxNo.Size = New System.Drawing.Size(200, 23)
        Me.faxNo.TabIndex = 81
        '
        'FlatLabel7
        '
        Me.FlatLabel7.AutoSize = True
        Me.FlatLabel7.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel7.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.FlatLabel7.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel7.Location = New System.Drawing.Point(12, 218)
        Me.FlatLabel7.Name = "FlatLabel7"
        Me.FlatLabel7.Size = New System.Drawing.Size(96, 13)
        Me.FlatLabel7.TabIndex = 80
        Me.FlatLabel7.Text = "Company Fax No."
        '
        'Companyadd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(353, 450)
        Me.Controls.Add(Me.faxNo)
        Me.Controls.Add(Me.FlatLabel7)
        Me.Controls.Add(Me.email)
        Me.Controls.Add(Me.FlatLabel6)
        Me.Controls.Add(Me.CompanyPreautoTextBox1)
        Me.Controls.Add(Me.Guna2Button1)
        Me.Controls.Add(Me.companypre)
        Me.Controls.Add(Me.FlatLabel5)
        Me.Controls.Add(Me.reset)
        Me.Controls.Add(Me.save)
        Me.Controls.Add(Me.lnkBrowse)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.FlatLabel4)
        Me.Controls.Add(Me.companyphone)
        Me.Controls.Add(Me.FlatLabel3)
        Me.Controls.Add(Me.companyaddress)
        Me.Controls.Add(Me.FlatLabel2)
        Me.Controls.Add(Me.companyname)
        Me.Controls.Add(Me.FlatLabel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Companyadd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Companyadd"
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents FlatLabel1 As FlatLabel
    Friend WithEvents companyname As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents companyaddress As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents FlatLabel2 As FlatLabel
    Friend WithEvents companyphone As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents FlatLabel3 As FlatLabel
    Friend WithEvents FlatLabel4 As FlatLabel
    Friend WithEvents lnkBrowse As LinkLabel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents ErrorProvider1 As ErrorProvider
    Private WithEvents reset As Guna.UI2.WinForms.Guna2Button
    Private WithEvents save As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents companypre As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents FlatLabel5 As FlatLabel
    Private WithEvents Guna2Button1 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents CompanyPreautoTextBox1 As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents faxNo As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents FlatLabel7 As FlatLabel
    Friend WithEvents email As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents FlatLabel6 As FlatLabel
End Class
