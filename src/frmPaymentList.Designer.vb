<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPaymentList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPaymentList))
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Guna2Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.InvoiceID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.LPOPFX = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Paymentcomment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Paymentdisciption = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.FileId = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Paymentpercentage = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Paymentamount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ApprovedUsername = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PaymentStatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Actioncobobox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.Totalprice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LPOStatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ProjectsName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Paymenttype = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ApprovedName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VendorID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VendorName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Edit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Upload = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BehaviorManager1 = New DevExpress.Utils.Behaviors.BehaviorManager(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Actioncobobox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BehaviorManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Guna2Button3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(800, 52)
        Me.Panel1.TabIndex = 1
        '
        'Guna2Button3
        '
        Me.Guna2Button3.Location = New System.Drawing.Point(305, 12)
        Me.Guna2Button3.Name = "Guna2Button3"
        Me.Guna2Button3.Size = New System.Drawing.Size(183, 28)
        Me.Guna2Button3.TabIndex = 162
        Me.Guna2Button3.Text = "Auto Refresh"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GridControl1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 52)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(800, 398)
        Me.Panel2.TabIndex = 2
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit1, Me.Actioncobobox, Me.RepositoryItemButtonEdit2, Me.RepositoryItemMemoEdit1, Me.RepositoryItemButtonEdit3})
        Me.GridControl1.Size = New System.Drawing.Size(800, 398)
        Me.GridControl1.TabIndex = 1
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.InvoiceID, Me.LPOPFX, Me.Paymentcomment, Me.Paymentdisciption, Me.FileId, Me.Paymentpercentage, Me.Paymentamount, Me.ApprovedUsername, Me.PaymentStatus, Me.Totalprice, Me.LPOStatus, Me.ProjectsName, Me.Paymenttype, Me.ApprovedName, Me.VendorID, Me.VendorName, Me.GridColumn2, Me.Edit, Me.Upload})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.RowAutoHeight = True
        Me.GridView1.OptionsView.ShowIndicator = False
        '
        'InvoiceID
        '
        Me.InvoiceID.Caption = "InvoiceID"
        Me.InvoiceID.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.InvoiceID.FieldName = "InvoiceID"
        Me.InvoiceID.Name = "InvoiceID"
        Me.InvoiceID.Width = 44
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        Me.RepositoryItemMemoEdit1.ReadOnly = True
        '
        'LPOPFX
        '
        Me.LPOPFX.Caption = "LPO No."
        Me.LPOPFX.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.LPOPFX.FieldName = "LPOPFX"
        Me.LPOPFX.Name = "LPOPFX"
        Me.LPOPFX.Visible = True
        Me.LPOPFX.VisibleIndex = 0
        Me.LPOPFX.Width = 44
        '
        'Paymentcomment
        '
        Me.Paymentcomment.Caption = "Payment Comment"
        Me.Paymentcomment.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.Paymentcomment.DisplayFormat.FormatString = "{0:N4}"
        Me.Paymentcomment.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Paymentcomment.FieldName = "Paymentcomment"
        Me.Paymentcomment.Name = "Paymentcomment"
        Me.Paymentcomment.Visible = True
        Me.Paymentcomment.VisibleIndex = 12
        Me.Paymentcomment.Width = 72
        '
        'Paymentdisciption
        '
        Me.Paymentdisciption.Caption = "Payment Description"
        Me.Paymentdisciption.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.Paymentdisciption.DisplayFormat.FormatString = "{0:N4}"
        Me.Paymentdisciption.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Paymentdisciption.FieldName = "Paymentdisciption"
        Me.Paymentdisciption.Name = "Paymentdisciption"
        Me.Paymentdisciption.Visible = True
        Me.Paymentdisciption.VisibleIndex = 1
        Me.Paymentdisciption.Width = 48
        '
        'FileId
        '
        Me.FileId.Caption = "FileId"
        Me.FileId.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.FileId.FieldName = "FileId"
        Me.FileId.Name = "FileId"
        Me.FileId.Width = 44
        '
        'Paymentpercentage
        '
        Me.Paymentpercentage.Caption = "Payment Percentage"
        Me.Paymentpercentage.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.Paymentpercentage.FieldName = "Paymentpercentage"
        Me.Paymentpercentage.Name = "Paymentpercentage"
        Me.Paymentpercentage.Visible = True
        Me.Paymentpercentage.VisibleIndex = 2
        Me.Paymentpercentage.Width = 48
        '
        'Paymentamount
        '
        Me.Paymentamount.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Paymentamount.AppearanceCell.Options.UseBackColor = True
        Me.Paymentamount.Caption = "Payment Amount"
        Me.Paymentamount.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.Paymentamount.FieldName = "Paymentamount"
        Me.Paymentamount.Name = "Paymentamount"
        Me.Paymentamount.Visible = True
        Me.Paymentamount.VisibleIndex = 3
        Me.Paymentamount.Width = 47
        '
        'ApprovedUsername
        '
        Me.ApprovedUsername.Caption = "Approved Username"
        Me.ApprovedUsername.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.ApprovedUsername.FieldName = "ApprovedUsername"
        Me.ApprovedUsername.Name = "ApprovedUsername"
        Me.ApprovedUsername.Visible = True
        Me.ApprovedUsername.VisibleIndex = 4
        Me.ApprovedUsername.Width = 47
        '
        'PaymentStatus
        '
        Me.PaymentStatus.Caption = "Payment Status"
        Me.PaymentStatus.ColumnEdit = Me.Actioncobobox
        Me.PaymentStatus.FieldName = "PaymentStatus"
        Me.PaymentStatus.Name = "PaymentStatus"
        Me.PaymentStatus.Visible = True
        Me.PaymentStatus.VisibleIndex = 5
        Me.PaymentStatus.Width = 47
        '
        'Actioncobobox
        '
        Me.Actioncobobox.AutoHeight = False
        Me.Actioncobobox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Actioncobobox.Name = "Actioncobobox"
        '
        'Totalprice
        '
        Me.Totalprice.Caption = "Total Price"
        Me.Totalprice.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.Totalprice.FieldName = "Totalprice"
        Me.Totalprice.Name = "Totalprice"
        Me.Totalprice.Visible = True
        Me.Totalprice.VisibleIndex = 6
        Me.Totalprice.Width = 47
        '
        'LPOStatus
        '
        Me.LPOStatus.Caption = "LPO Status"
        Me.LPOStatus.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.LPOStatus.FieldName = "LPOStatus"
        Me.LPOStatus.Name = "LPOStatus"
        Me.LPOStatus.Visible = True
        Me.LPOStatus.VisibleIndex = 7
        Me.LPOStatus.Width = 47
        '
        'ProjectsName
        '
        Me.ProjectsName.Caption = "Projects Name"
        Me.ProjectsName.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.ProjectsName.FieldName = "ProjectsName"
        Me.ProjectsName.Name = "ProjectsName"
        Me.ProjectsName.Visible = True
        Me.ProjectsName.VisibleIndex = 8
        Me.ProjectsName.Width = 47
        '
        'Paymenttype
        '
        Me.Paymenttype.Caption = "Payment Type"
        Me.Paymenttype.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.Paymenttype.FieldName = "Paymenttype"
        Me.Paymenttype.Name = "Paymenttype"
        Me.Paymenttype.Visible = True
        Me.Paymenttype.VisibleIndex = 9
        Me.Paymenttype.Width = 47
        '
        'ApprovedName
        '
        Me.ApprovedName.Caption = "Approved Name"
        Me.ApprovedName.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.ApprovedName.FieldName = "ApprovedName"
        Me.ApprovedName.Name = "ApprovedName"
        Me.ApprovedName.Visible = True
        Me.ApprovedName.VisibleIndex = 10
        Me.ApprovedName.Width = 47
        '
        'VendorID
        '
        Me.VendorID.Caption = "VendorID"
        Me.VendorID.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.VendorID.FieldName = "VendorID"
        Me.VendorID.Name = "VendorID"
        Me.VendorID.Width = 43
        '
        'VendorName
        '
        Me.VendorName.Caption = "Vendor Name"
        Me.VendorName.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.VendorName.FieldName = "VendorName"
        Me.VendorName.Name = "VendorName"
        Me.VendorName.Visible = True
        Me.VendorName.VisibleIndex = 11
        Me.VendorName.Width = 47
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Attachment"
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemButtonEdit1
        Me.GridColumn2.FieldName = "Attachment"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 13
        Me.GridColumn2.Width = 47
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        EditorButtonImageOptions1.Image = CType(resources.GetObject("EditorButtonImageOptions4.Image"), System.Drawing.Image)
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        Me.RepositoryItemButtonEdit1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'Edit
        '
        Me.Edit.Caption = "Edit"
        Me.Edit.ColumnEdit = Me.RepositoryItemButtonEdit2
        Me.Edit.FieldName = "Edit"
        Me.Edit.Name = "Edit"
        Me.Edit.Visible = True
        Me.Edit.VisibleIndex = 14
        Me.Edit.Width = 66
        '
        'RepositoryItemButtonEdit2
        '
        Me.RepositoryItemButtonEdit2.AutoHeight = False
        EditorButtonImageOptions2.Image = CType(resources.GetObject("EditorButtonImageOptions5.Image"), System.Drawing.Image)
        Me.RepositoryItemButtonEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.RepositoryItemButtonEdit2.Name = "RepositoryItemButtonEdit2"
        Me.RepositoryItemButtonEdit2.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'Upload
        '
        Me.Upload.Caption = "Upload"
        Me.Upload.ColumnEdit = Me.RepositoryItemButtonEdit3
        Me.Upload.FieldName = "Upload"
        Me.Upload.Name = "Upload"
        Me.Upload.Visible = True
        Me.Upload.VisibleIndex = 15
        Me.Upload.Width = 94
        '
        'RepositoryItemButtonEdit3
        '
        Me.RepositoryItemButtonEdit3.AutoHeight = False
        EditorButtonImageOptions3.Image = CType(resources.GetObject("EditorButtonImageOptions6.Image"), System.Drawing.Image)
        Me.RepositoryItemButtonEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.RepositoryItemButtonEdit3.Name = "RepositoryItemButtonEdit3"
        Me.RepositoryItemButtonEdit3.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'Timer1
        '
        Me.Timer1.Interval = 10000
        '
        'frmPaymentList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmPaymentList"
        Me.Text = "frmPaymentList"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Actioncobobox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BehaviorManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents NotifyIcon1 As NotifyIcon
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Timer1 As Timer
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents InvoiceID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LPOPFX As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Paymentcomment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Paymentdisciption As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents FileId As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Paymentpercentage As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Paymentamount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ApprovedUsername As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PaymentStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Totalprice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LPOStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ProjectsName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Paymenttype As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ApprovedName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents VendorID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents VendorName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Actioncobobox As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents Edit As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents Upload As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents Guna2Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BehaviorManager1 As DevExpress.Utils.Behaviors.BehaviorManager
End Class
