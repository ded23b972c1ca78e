<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPaymentteams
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.FlatLabel1 = New FlatLabel()
        Me.FlatLabel2 = New FlatLabel()
        Me.FlatLabel3 = New FlatLabel()
        Me.FlatLabel4 = New FlatLabel()
        Me.txtinvoicepfr = New System.Windows.Forms.TextBox()
        Me.txtpercentage = New System.Windows.Forms.TextBox()
        Me.txtdescription = New System.Windows.Forms.TextBox()
        Me.paymentstatusComboBox1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.FileId = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Paymentpercentage = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Paymentamount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Paymentdisciption = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Paymentcomment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PaymentStatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Editpayment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.deletepayment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Panel1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.FlatLabel1, Me.FlatLabel2, Me.FlatLabel3, Me.FlatLabel4, Me.txtinvoicepfr, Me.txtpercentage, Me.txtdescription, Me.paymentstatusComboBox1, Me.btnSave})
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(700, 70)
        '
        'FlatLabel1..FlatLabel4
        '
        Me.FlatLabel1.AutoSize = True
        Me.FlatLabel1.Location = New System.Drawing.Point(8, 10)
        Me.FlatLabel1.Text = "LPO No."
        Me.FlatLabel2.AutoSize = True
        Me.FlatLabel2.Location = New System.Drawing.Point(170, 10)
        Me.FlatLabel2.Text = "Percentage"
        Me.FlatLabel3.AutoSize = True
        Me.FlatLabel3.Location = New System.Drawing.Point(260, 10)
        Me.FlatLabel3.Text = "Description"
        Me.FlatLabel4.AutoSize = True
        Me.FlatLabel4.Location = New System.Drawing.Point(470, 10)
        Me.FlatLabel4.Text = "Status"
        '
        'txtinvoicepfr
        '
        Me.txtinvoicepfr.Location = New System.Drawing.Point(8, 32)
        Me.txtinvoicepfr.Name = "txtinvoicepfr"
        Me.txtinvoicepfr.ReadOnly = True
        Me.txtinvoicepfr.Size = New System.Drawing.Size(150, 20)
        '
        'txtpercentage
        '
        Me.txtpercentage.Location = New System.Drawing.Point(170, 32)
        Me.txtpercentage.Name = "txtpercentage"
        Me.txtpercentage.Size = New System.Drawing.Size(80, 20)
        '
        'txtdescription
        '
        Me.txtdescription.Location = New System.Drawing.Point(260, 32)
        Me.txtdescription.Name = "txtdescription"
        Me.txtdescription.Size = New System.Drawing.Size(200, 20)
        '
        'paymentstatusComboBox1
        '
        Me.paymentstatusComboBox1.Location = New System.Drawing.Point(470, 32)
        Me.paymentstatusComboBox1.Name = "paymentstatusComboBox1"
        Me.paymentstatusComboBox1.Size = New System.Drawing.Size(110, 20)
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(590, 30)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 24)
        Me.btnSave.Text = "Add"
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit1, Me.RepositoryItemButtonEdit2})
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.FileId, Me.Paymentpercentage, Me.Paymentamount, Me.Paymentdisciption, Me.Paymentcomment, Me.PaymentStatus, Me.Editpayment, Me.deletepayment})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        '
        'columns
        '
        Me.FileId.FieldName = "FileId"
        Me.FileId.Name = "FileId"
        Me.Paymentpercentage.Caption = "Percentage"
        Me.Paymentpercentage.FieldName = "Paymentpercentage"
        Me.Paymentpercentage.OptionsColumn.AllowEdit = False
        Me.Paymentpercentage.Visible = True
        Me.Paymentpercentage.VisibleIndex = 0
        Me.Paymentamount.Caption = "Amount"
        Me.Paymentamount.FieldName = "Paymentamount"
        Me.Paymentamount.OptionsColumn.AllowEdit = False
        Me.Paymentamount.Visible = True
        Me.Paymentamount.VisibleIndex = 1
        Me.Paymentdisciption.Caption = "Description"
        Me.Paymentdisciption.FieldName = "Paymentdisciption"
        Me.Paymentdisciption.OptionsColumn.AllowEdit = False
        Me.Paymentdisciption.Visible = True
        Me.Paymentdisciption.VisibleIndex = 2
        Me.Paymentcomment.Caption = "Comment"
        Me.Paymentcomment.FieldName = "Paymentcomment"
        Me.Paymentcomment.OptionsColumn.AllowEdit = False
        Me.Paymentcomment.Visible = True
        Me.Paymentcomment.VisibleIndex = 3
        Me.PaymentStatus.Caption = "Status"
        Me.PaymentStatus.FieldName = "PaymentStatus"
        Me.PaymentStatus.OptionsColumn.AllowEdit = False
        Me.PaymentStatus.Visible = True
        Me.PaymentStatus.VisibleIndex = 4
        Me.Editpayment.Caption = "Edit"
        Me.Editpayment.ColumnEdit = Me.RepositoryItemButtonEdit1
        Me.Editpayment.FieldName = "Editpayment"
        Me.Editpayment.Name = "Editpayment"
        Me.Editpayment.Visible = True
        Me.Editpayment.VisibleIndex = 5
        Me.deletepayment.Caption = "Delete"
        Me.deletepayment.ColumnEdit = Me.RepositoryItemButtonEdit2
        Me.deletepayment.FieldName = "deletepayment"
        Me.deletepayment.Name = "deletepayment"
        Me.deletepayment.Visible = True
        Me.deletepayment.VisibleIndex = 6
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        Me.RepositoryItemButtonEdit1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'RepositoryItemButtonEdit2
        '
        Me.RepositoryItemButtonEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.RepositoryItemButtonEdit2.Name = "RepositoryItemButtonEdit2"
        Me.RepositoryItemButtonEdit2.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'frmPaymentteams
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 400)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmPaymentteams"
        Me.Text = "Payment Terms"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents FlatLabel1 As FlatLabel
    Friend WithEvents FlatLabel2 As FlatLabel
    Friend WithEvents FlatLabel3 As FlatLabel
    Friend WithEvents FlatLabel4 As FlatLabel
    Friend WithEvents txtinvoicepfr As TextBox
    Friend WithEvents txtpercentage As TextBox
    Friend WithEvents txtdescription As TextBox
    Friend WithEvents paymentstatusComboBox1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnSave As Button
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents FileId As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Paymentpercentage As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Paymentamount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Paymentdisciption As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Paymentcomment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PaymentStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Editpayment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents deletepayment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
End Class
