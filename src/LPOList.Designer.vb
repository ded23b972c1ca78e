<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LPOList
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
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LPOList))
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
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LPOPFX = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.InvoiceID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CompanyID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VendorID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.USER_ID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Startdate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.Enddate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Createdate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VendorName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LPOStatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.ProjectsName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Paymenttype = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Totalprice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Quotationref = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UserName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ApprovedName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DeclinedorCompletedName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Comments = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Attachment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Print = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Delete = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Edit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ButtonEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Guna2Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.BehaviorManager1 = New DevExpress.Utils.Behaviors.BehaviorManager(Me.components)
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.BehaviorManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(985, 450)
        Me.Panel2.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GridControl1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 37)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(985, 413)
        Me.Panel3.TabIndex = 2
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit1, Me.RepositoryItemComboBox1, Me.RepositoryItemButtonEdit2, Me.RepositoryItemMemoEdit1, Me.RepositoryItemButtonEdit3, Me.ButtonEdit4})
        Me.GridControl1.Size = New System.Drawing.Size(985, 413)
        Me.GridControl1.TabIndex = 1
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.Row.Options.UseTextOptions = True
        Me.GridView1.Appearance.Row.TextOptions.WordWrap = CType(2, DevExpress.Utils.WordWrap)
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.LPOPFX, Me.InvoiceID, Me.CompanyID, Me.VendorID, Me.USER_ID, Me.Startdate, Me.Enddate, Me.Createdate, Me.VendorName, Me.LPOStatus, Me.ProjectsName, Me.Paymenttype, Me.Totalprice, Me.Quotationref, Me.UserName, Me.ApprovedName, Me.DeclinedorCompletedName, Me.Comments, Me.Attachment, Me.Print, Me.Delete, Me.Edit})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.RowAutoHeight = True
        Me.GridView1.OptionsView.ShowIndicator = False
        Me.GridView1.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.InvoiceID, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'LPOPFX
        '
        Me.LPOPFX.Caption = "LPO No."
        Me.LPOPFX.FieldName = "LPOPFX"
        Me.LPOPFX.Name = "LPOPFX"
        Me.LPOPFX.OptionsColumn.AllowEdit = False
        Me.LPOPFX.Visible = True
        Me.LPOPFX.VisibleIndex = 0
        '
        'InvoiceID
        '
        Me.InvoiceID.Caption = "InvoiceID"
        Me.InvoiceID.FieldName = "InvoiceID"
        Me.InvoiceID.Name = "InvoiceID"
        Me.InvoiceID.OptionsColumn.AllowEdit = False
        '
        'CompanyID
        '
        Me.CompanyID.Caption = "CompanyID"
        Me.CompanyID.FieldName = "CompanyID"
        Me.CompanyID.Name = "CompanyID"
        Me.CompanyID.OptionsColumn.AllowEdit = False
        '
        'VendorID
        '
        Me.VendorID.Caption = "VendorID"
        Me.VendorID.FieldName = "VendorID"
        Me.VendorID.Name = "VendorID"
        Me.VendorID.OptionsColumn.AllowEdit = False
        '
        'USER_ID
        '
        Me.USER_ID.Caption = "USER_ID"
        Me.USER_ID.FieldName = "USER_ID"
        Me.USER_ID.Name = "USER_ID"
        Me.USER_ID.OptionsColumn.AllowEdit = False
        '
        'Startdate
        '
        Me.Startdate.AppearanceCell.Options.UseTextOptions = True
        Me.Startdate.AppearanceCell.TextOptions.WordWrap = CType(2, DevExpress.Utils.WordWrap)
        Me.Startdate.Caption = "Start Date"
        Me.Startdate.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.Startdate.FieldName = "Startdate"
        Me.Startdate.Name = "Startdate"
        Me.Startdate.OptionsColumn.AllowEdit = False
        Me.Startdate.Visible = True
        Me.Startdate.VisibleIndex = 1
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        '
        'Enddate
        '
        Me.Enddate.AppearanceCell.Options.UseTextOptions = True
        Me.Enddate.AppearanceCell.TextOptions.WordWrap = CType(2, DevExpress.Utils.WordWrap)
        Me.Enddate.Caption = "End Date"
        Me.Enddate.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.Enddate.FieldName = "Enddate"
        Me.Enddate.Name = "Enddate"
        Me.Enddate.OptionsColumn.AllowEdit = False
        Me.Enddate.Visible = True
        Me.Enddate.VisibleIndex = 2
        '
        'Createdate
        '
        Me.Createdate.AppearanceCell.Options.UseTextOptions = True
        Me.Createdate.AppearanceCell.TextOptions.WordWrap = CType(2, DevExpress.Utils.WordWrap)
        Me.Createdate.Caption = "Create Date"
        Me.Createdate.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.Createdate.FieldName = "Createdate"
        Me.Createdate.Name = "Createdate"
        Me.Createdate.OptionsColumn.AllowEdit = False
        Me.Createdate.Visible = True
        Me.Createdate.VisibleIndex = 3
        '
        'VendorName
        '
        Me.VendorName.AppearanceCell.Options.UseTextOptions = True
        Me.VendorName.AppearanceCell.TextOptions.WordWrap = CType(2, DevExpress.Utils.WordWrap)
        Me.VendorName.Caption = "Vendor Name"
        Me.VendorName.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.VendorName.FieldName = "VendorName"
        Me.VendorName.Name = "VendorName"
        Me.VendorName.OptionsColumn.AllowEdit = False
        Me.VendorName.Visible = True
        Me.VendorName.VisibleIndex = 6
        '
        'LPOStatus
        '
        Me.LPOStatus.AppearanceCell.Options.UseTextOptions = True
        Me.LPOStatus.AppearanceCell.TextOptions.WordWrap = CType(2, DevExpress.Utils.WordWrap)
        Me.LPOStatus.Caption = "LPO Status"
        Me.LPOStatus.ColumnEdit = Me.RepositoryItemComboBox1
        Me.LPOStatus.FieldName = "LPOStatus"
        Me.LPOStatus.Name = "LPOStatus"
        Me.LPOStatus.Visible = True
        Me.LPOStatus.VisibleIndex = 7
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.RepositoryItemComboBox1.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        Me.RepositoryItemComboBox1.ShowNullValuePrompt = CType(7, DevExpress.XtraEditors.ShowNullValuePromptOptions)
        '
        'ProjectsName
        '
        Me.ProjectsName.AppearanceCell.Options.UseTextOptions = True
        Me.ProjectsName.AppearanceCell.TextOptions.WordWrap = CType(2, DevExpress.Utils.WordWrap)
        Me.ProjectsName.Caption = "Projects Name"
        Me.ProjectsName.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.ProjectsName.FieldName = "ProjectsName"
        Me.ProjectsName.Name = "ProjectsName"
        Me.ProjectsName.OptionsColumn.AllowEdit = False
        Me.ProjectsName.Visible = True
        Me.ProjectsName.VisibleIndex = 9
        '
        'Paymenttype
        '
        Me.Paymenttype.AppearanceCell.Options.UseTextOptions = True
        Me.Paymenttype.AppearanceCell.TextOptions.WordWrap = CType(2, DevExpress.Utils.WordWrap)
        Me.Paymenttype.Caption = "Payment Type"
        Me.Paymenttype.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.Paymenttype.FieldName = "Paymenttype"
        Me.Paymenttype.Name = "Paymenttype"
        Me.Paymenttype.OptionsColumn.AllowEdit = False
        Me.Paymenttype.Visible = True
        Me.Paymenttype.VisibleIndex = 8
        '
        'Totalprice
        '
        Me.Totalprice.AppearanceCell.Options.UseTextOptions = True
        Me.Totalprice.AppearanceCell.TextOptions.WordWrap = CType(2, DevExpress.Utils.WordWrap)
        Me.Totalprice.Caption = "Total Price"
        Me.Totalprice.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.Totalprice.FieldName = "Totalprice"
        Me.Totalprice.Name = "Totalprice"
        Me.Totalprice.OptionsColumn.AllowEdit = False
        Me.Totalprice.Visible = True
        Me.Totalprice.VisibleIndex = 4
        '
        'Quotationref
        '
        Me.Quotationref.AppearanceCell.Options.UseTextOptions = True
        Me.Quotationref.AppearanceCell.TextOptions.WordWrap = CType(2, DevExpress.Utils.WordWrap)
        Me.Quotationref.Caption = "Quotation Ref."
        Me.Quotationref.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.Quotationref.FieldName = "Quotationref"
        Me.Quotationref.Name = "Quotationref"
        Me.Quotationref.OptionsColumn.AllowEdit = False
        Me.Quotationref.Visible = True
        Me.Quotationref.VisibleIndex = 10
        '
        'UserName
        '
        Me.UserName.AppearanceCell.Options.UseTextOptions = True
        Me.UserName.AppearanceCell.TextOptions.WordWrap = CType(2, DevExpress.Utils.WordWrap)
        Me.UserName.Caption = "Created  by"
        Me.UserName.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.UserName.FieldName = "UserName"
        Me.UserName.Name = "UserName"
        Me.UserName.OptionsColumn.AllowEdit = False
        Me.UserName.Visible = True
        Me.UserName.VisibleIndex = 5
        '
        'ApprovedName
        '
        Me.ApprovedName.AppearanceCell.Options.UseTextOptions = True
        Me.ApprovedName.AppearanceCell.TextOptions.WordWrap = CType(2, DevExpress.Utils.WordWrap)
        Me.ApprovedName.Caption = "Approved by"
        Me.ApprovedName.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.ApprovedName.FieldName = "ApprovedName"
        Me.ApprovedName.Name = "ApprovedName"
        Me.ApprovedName.OptionsColumn.AllowEdit = False
        Me.ApprovedName.Visible = True
        Me.ApprovedName.VisibleIndex = 11
        '
        'DeclinedorCompletedName
        '
        Me.DeclinedorCompletedName.AppearanceCell.Options.UseTextOptions = True
        Me.DeclinedorCompletedName.AppearanceCell.TextOptions.WordWrap = CType(2, DevExpress.Utils.WordWrap)
        Me.DeclinedorCompletedName.Caption = "Declined/Completed By"
        Me.DeclinedorCompletedName.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.DeclinedorCompletedName.FieldName = "DeclinedorCompletedName"
        Me.DeclinedorCompletedName.Name = "DeclinedorCompletedName"
        Me.DeclinedorCompletedName.OptionsColumn.AllowEdit = False
        Me.DeclinedorCompletedName.OptionsColumn.ReadOnly = True
        Me.DeclinedorCompletedName.Visible = True
        Me.DeclinedorCompletedName.VisibleIndex = 12
        '
        'Comments
        '
        Me.Comments.AppearanceCell.Options.UseTextOptions = True
        Me.Comments.AppearanceCell.TextOptions.WordWrap = CType(2, DevExpress.Utils.WordWrap)
        Me.Comments.Caption = "Comments"
        Me.Comments.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.Comments.FieldName = "Comments"
        Me.Comments.Name = "Comments"
        Me.Comments.OptionsColumn.AllowEdit = False
        Me.Comments.Visible = True
        Me.Comments.VisibleIndex = 13
        '
        'Attachment
        '
        Me.Attachment.Caption = "Attachment"
        Me.Attachment.ColumnEdit = Me.RepositoryItemButtonEdit1
        Me.Attachment.FieldName = "Attachment"
        Me.Attachment.Name = "Attachment"
        Me.Attachment.OptionsFilter.AllowAutoFilter = False
        Me.Attachment.OptionsFilter.AllowFilter = False
        Me.Attachment.Visible = True
        Me.Attachment.VisibleIndex = 14
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        EditorButtonImageOptions1.Image = CType(resources.GetObject("EditorButtonImageOptions1.Image"), System.Drawing.Image)
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "View", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        Me.RepositoryItemButtonEdit1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Print
        '
        Me.Print.Caption = "Print"
        Me.Print.ColumnEdit = Me.RepositoryItemButtonEdit2
        Me.Print.FieldName = "Print"
        Me.Print.Name = "Print"
        Me.Print.OptionsFilter.AllowAutoFilter = False
        Me.Print.OptionsFilter.AllowFilter = False
        Me.Print.Visible = True
        Me.Print.VisibleIndex = 15
        '
        'RepositoryItemButtonEdit2
        '
        Me.RepositoryItemButtonEdit2.AutoHeight = False
        EditorButtonImageOptions2.Image = CType(resources.GetObject("EditorButtonImageOptions2.Image"), System.Drawing.Image)
        Me.RepositoryItemButtonEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.RepositoryItemButtonEdit2.Name = "RepositoryItemButtonEdit2"
        Me.RepositoryItemButtonEdit2.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Delete
        '
        Me.Delete.Caption = "Delete"
        Me.Delete.ColumnEdit = Me.RepositoryItemButtonEdit3
        Me.Delete.FieldName = "Delete"
        Me.Delete.Name = "Delete"
        Me.Delete.Visible = True
        Me.Delete.VisibleIndex = 16
        '
        'RepositoryItemButtonEdit3
        '
        Me.RepositoryItemButtonEdit3.AutoHeight = False
        EditorButtonImageOptions3.Image = CType(resources.GetObject("EditorButtonImageOptions3.Image"), System.Drawing.Image)
        Me.RepositoryItemButtonEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.RepositoryItemButtonEdit3.Name = "RepositoryItemButtonEdit3"
        Me.RepositoryItemButtonEdit3.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Edit
        '
        Me.Edit.Caption = "Edit"
        Me.Edit.ColumnEdit = Me.ButtonEdit4
        Me.Edit.FieldName = "Edit"
        Me.Edit.Name = "Edit"
        Me.Edit.Visible = True
        Me.Edit.VisibleIndex = 17
        '
        'ButtonEdit4
        '
        Me.ButtonEdit4.AutoHeight = False
        EditorButtonImageOptions4.Image = CType(resources.GetObject("EditorButtonImageOptions4.Image"), System.Drawing.Image)
        Me.ButtonEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.ButtonEdit4.Name = "ButtonEdit4"
        Me.ButtonEdit4.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Guna2Button3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(985, 37)
        Me.Panel1.TabIndex = 1
        '
        'Guna2Button3
        '
        Me.Guna2Button3.Location = New System.Drawing.Point(365, 3)
        Me.Guna2Button3.Name = "Guna2Button3"
        Me.Guna2Button3.Size = New System.Drawing.Size(183, 28)
        Me.Guna2Button3.TabIndex = 158
        Me.Guna2Button3.Text = "Auto Refresh"
        '
        'Timer1
        '
        Me.Timer1.Interval = 10000
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'PopupMenu1
        '
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Attachment"
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemButtonEdit1
        Me.GridColumn2.FieldName = "Attachment"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn2.OptionsFilter.AllowFilter = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 14
        '
        'LPOList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(985, 450)
        Me.Controls.Add(Me.Panel2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "LPOList"
        Me.Text = "LPO List"
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.BehaviorManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Timer1 As Timer
    Friend WithEvents NotifyIcon1 As NotifyIcon
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LPOPFX As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents InvoiceID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CompanyID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents VendorID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents USER_ID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents VendorName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BehaviorManager1 As DevExpress.Utils.Behaviors.BehaviorManager
    Friend WithEvents Startdate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Enddate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Createdate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Totalprice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents UserName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LPOStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Paymenttype As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ApprovedName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ProjectsName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Quotationref As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Attachment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents Panel1 As Panel
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Comments As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DeclinedorCompletedName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Print As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents Delete As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents Edit As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ButtonEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Guna2Button3 As DevExpress.XtraEditors.SimpleButton
End Class
