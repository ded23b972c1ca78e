<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dashboared
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.AdornerUIManager1 = New DevExpress.Utils.VisualEffects.AdornerUIManager(Me.components)
        Me.RealTimeSource1 = New DevExpress.Data.RealTimeSource()
        Me.TotalLPOButton = New DevExpress.XtraEditors.SimpleButton()
        Me.Approvedlpobutton = New DevExpress.XtraEditors.SimpleButton()
        Me.PendingLPO = New DevExpress.XtraEditors.SimpleButton()
        Me.Completedlpo = New DevExpress.XtraEditors.SimpleButton()
        Me.DeclinedLPO = New DevExpress.XtraEditors.SimpleButton()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        CType(Me.AdornerUIManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel2.SuspendLayout()
        Me.SplitContainerControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'AdornerUIManager1
        '
        Me.AdornerUIManager1.Owner = CType(Me, DevExpress.XtraEditors.XtraForm)
        '
        'RealTimeSource1
        '
        Me.RealTimeSource1.DisplayableProperties = "Company Name;Company Logo;Startdate;Enddate;Createdate;Totalprice;User Name;LPO S" &
    "tatus"
        Me.RealTimeSource1.IgnoreItemEvents = True
        '
        'TotalLPOButton
        '
        Me.TotalLPOButton.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
        Me.TotalLPOButton.Appearance.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.TotalLPOButton.Appearance.ForeColor = System.Drawing.Color.White
        Me.TotalLPOButton.Appearance.Options.UseBackColor = True
        Me.TotalLPOButton.Appearance.Options.UseFont = True
        Me.TotalLPOButton.Appearance.Options.UseForeColor = True
        Me.TotalLPOButton.AppearanceDisabled.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.TotalLPOButton.AppearanceDisabled.ForeColor = System.Drawing.Color.White
        Me.TotalLPOButton.AppearanceDisabled.Options.UseFont = True
        Me.TotalLPOButton.AppearanceDisabled.Options.UseForeColor = True
        Me.TotalLPOButton.Enabled = False
        Me.TotalLPOButton.Location = New System.Drawing.Point(12, 12)
        Me.TotalLPOButton.Name = "TotalLPOButton"
        Me.TotalLPOButton.Size = New System.Drawing.Size(176, 97)
        Me.TotalLPOButton.TabIndex = 0
        Me.TotalLPOButton.Text = "Total LPO:-"
        '
        'Approvedlpobutton
        '
        Me.Approvedlpobutton.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Question
        Me.Approvedlpobutton.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Approvedlpobutton.Appearance.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.Approvedlpobutton.Appearance.ForeColor = System.Drawing.Color.White
        Me.Approvedlpobutton.Appearance.Options.UseBackColor = True
        Me.Approvedlpobutton.Appearance.Options.UseFont = True
        Me.Approvedlpobutton.Appearance.Options.UseForeColor = True
        Me.Approvedlpobutton.AppearanceDisabled.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.Approvedlpobutton.AppearanceDisabled.ForeColor = System.Drawing.Color.White
        Me.Approvedlpobutton.AppearanceDisabled.Options.UseFont = True
        Me.Approvedlpobutton.AppearanceDisabled.Options.UseForeColor = True
        Me.Approvedlpobutton.Location = New System.Drawing.Point(206, 11)
        Me.Approvedlpobutton.Name = "Approvedlpobutton"
        Me.Approvedlpobutton.Size = New System.Drawing.Size(176, 97)
        Me.Approvedlpobutton.TabIndex = 1
        Me.Approvedlpobutton.Text = "Approved LPO:-"
        '
        'PendingLPO
        '
        Me.PendingLPO.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Warning
        Me.PendingLPO.Appearance.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.PendingLPO.Appearance.ForeColor = System.Drawing.Color.White
        Me.PendingLPO.Appearance.Options.UseBackColor = True
        Me.PendingLPO.Appearance.Options.UseFont = True
        Me.PendingLPO.Appearance.Options.UseForeColor = True
        Me.PendingLPO.AppearanceDisabled.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.PendingLPO.AppearanceDisabled.ForeColor = System.Drawing.Color.White
        Me.PendingLPO.AppearanceDisabled.Options.UseFont = True
        Me.PendingLPO.AppearanceDisabled.Options.UseForeColor = True
        Me.PendingLPO.Location = New System.Drawing.Point(397, 11)
        Me.PendingLPO.Name = "PendingLPO"
        Me.PendingLPO.Size = New System.Drawing.Size(176, 97)
        Me.PendingLPO.TabIndex = 2
        Me.PendingLPO.Text = "Pending LPO:-"
        '
        'Completedlpo
        '
        Me.Completedlpo.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Success
        Me.Completedlpo.Appearance.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.Completedlpo.Appearance.ForeColor = System.Drawing.Color.White
        Me.Completedlpo.Appearance.Options.UseBackColor = True
        Me.Completedlpo.Appearance.Options.UseFont = True
        Me.Completedlpo.Appearance.Options.UseForeColor = True
        Me.Completedlpo.AppearanceDisabled.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.Completedlpo.AppearanceDisabled.ForeColor = System.Drawing.Color.White
        Me.Completedlpo.AppearanceDisabled.Options.UseFont = True
        Me.Completedlpo.AppearanceDisabled.Options.UseForeColor = True
        Me.Completedlpo.Location = New System.Drawing.Point(588, 11)
        Me.Completedlpo.Name = "Completedlpo"
        Me.Completedlpo.Size = New System.Drawing.Size(176, 97)
        Me.Completedlpo.TabIndex = 3
        Me.Completedlpo.Text = "Completed LPO:-"
        '
        'DeclinedLPO
        '
        Me.DeclinedLPO.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.DeclinedLPO.Appearance.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.DeclinedLPO.Appearance.ForeColor = System.Drawing.Color.White
        Me.DeclinedLPO.Appearance.Options.UseBackColor = True
        Me.DeclinedLPO.Appearance.Options.UseFont = True
        Me.DeclinedLPO.Appearance.Options.UseForeColor = True
        Me.DeclinedLPO.AppearanceDisabled.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.DeclinedLPO.AppearanceDisabled.ForeColor = System.Drawing.Color.White
        Me.DeclinedLPO.AppearanceDisabled.Options.UseFont = True
        Me.DeclinedLPO.AppearanceDisabled.Options.UseForeColor = True
        Me.DeclinedLPO.Location = New System.Drawing.Point(779, 12)
        Me.DeclinedLPO.Name = "DeclinedLPO"
        Me.DeclinedLPO.Size = New System.Drawing.Size(176, 97)
        Me.DeclinedLPO.TabIndex = 4
        Me.DeclinedLPO.Text = "Declined LPO:-"
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(967, 361)
        Me.GridControl1.TabIndex = 5
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowIndicator = False
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.TotalLPOButton)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Approvedlpobutton)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Completedlpo)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.DeclinedLPO)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PendingLPO)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GridControl1)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(967, 475)
        Me.SplitContainerControl1.SplitterPosition = 104
        Me.SplitContainerControl1.TabIndex = 6
        '
        'Dashboared
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(967, 475)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Name = "Dashboared"
        Me.Text = "Dashboared"
        CType(Me.AdornerUIManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AdornerUIManager1 As DevExpress.Utils.VisualEffects.AdornerUIManager
    Friend WithEvents RealTimeSource1 As DevExpress.Data.RealTimeSource
    Friend WithEvents PendingLPO As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Approvedlpobutton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TotalLPOButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DeclinedLPO As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Completedlpo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
End Class
