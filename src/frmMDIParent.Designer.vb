<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMDIParent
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
        Me.components = New System.ComponentModel.Container()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnDashboard = New DevExpress.XtraBars.BarButtonItem()
        Me.btnLPOList = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPaymentList = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPaymentHistory = New DevExpress.XtraBars.BarButtonItem()
        Me.EditUser = New DevExpress.XtraBars.BarButtonItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.companyid = New System.Windows.Forms.Label()
        Me.CompanyPre = New System.Windows.Forms.Label()
        Me.CompanyPreauto = New System.Windows.Forms.Label()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnDashboard, Me.btnLPOList, Me.btnPaymentList, Me.btnPaymentHistory, Me.EditUser})
        Me.BarManager1.Form = Me
        '
        'Bar1
        '
        Me.Bar1.BarName = "Main"
        Me.Bar1.AddItems(New DevExpress.XtraBars.BarItem() {Me.btnDashboard, Me.btnLPOList, Me.btnPaymentList, Me.btnPaymentHistory, Me.EditUser})
        '
        'btnDashboard
        '
        Me.btnDashboard.Caption = "Dashboard"
        Me.btnDashboard.Id = 0
        Me.btnDashboard.Name = "btnDashboard"
        '
        'btnLPOList
        '
        Me.btnLPOList.Caption = "LPO List"
        Me.btnLPOList.Id = 1
        Me.btnLPOList.Name = "btnLPOList"
        '
        'btnPaymentList
        '
        Me.btnPaymentList.Caption = "Payment List"
        Me.btnPaymentList.Id = 2
        Me.btnPaymentList.Name = "btnPaymentList"
        '
        'btnPaymentHistory
        '
        Me.btnPaymentHistory.Caption = "Payment History"
        Me.btnPaymentHistory.Id = 3
        Me.btnPaymentHistory.Name = "btnPaymentHistory"
        '
        'EditUser
        '
        Me.EditUser.Caption = "Edit User"
        Me.EditUser.Id = 4
        Me.EditUser.Name = "EditUser"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.companyid)
        Me.Panel1.Controls.Add(Me.CompanyPre)
        Me.Panel1.Controls.Add(Me.CompanyPreauto)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(160, 600)
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(5, 5)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(150, 100)
        Me.PictureBox2.TabStop = False
        '
        'companyid
        '
        Me.companyid.Location = New System.Drawing.Point(5, 115)
        Me.companyid.Name = "companyid"
        Me.companyid.Size = New System.Drawing.Size(150, 18)
        '
        'CompanyPre
        '
        Me.CompanyPre.Location = New System.Drawing.Point(5, 135)
        Me.CompanyPre.Name = "CompanyPre"
        Me.CompanyPre.Size = New System.Drawing.Size(150, 18)
        '
        'CompanyPreauto
        '
        Me.CompanyPreauto.Location = New System.Drawing.Point(5, 155)
        Me.CompanyPreauto.Name = "CompanyPreauto"
        Me.CompanyPreauto.Size = New System.Drawing.Size(150, 18)
        '
        'frmMDIParent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1100, 600)
        Me.Controls.Add(Me.Panel1)
        Me.IsMdiContainer = True
        Me.Name = "frmMDIParent"
        Me.Text = "LPO system"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents btnDashboard As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnLPOList As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPaymentList As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPaymentHistory As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents EditUser As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Panel1 As Panel
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents companyid As Label
    Friend WithEvents CompanyPre As Label
    Friend WithEvents CompanyPreauto As Label
End Class
