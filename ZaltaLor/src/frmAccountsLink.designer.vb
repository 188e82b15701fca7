<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccountsLink
    Inherits System.Windows.Forms.Form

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
        Dim Appearance1 As Infragistics.Win.Appearance
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Link")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Appearance1 = New Infragistics.Win.Appearance()
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Link")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccountsLink))
        Me.cboFilter = New System.Windows.Forms.ComboBox()
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.cmdLink = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.lvwAccounts = New System.Windows.Forms.ListView()
        Me.editToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmAccountsLink_Fill_Panel = New System.Windows.Forms.Panel()
        Me._frmAccountsLink_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAccountsLink_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAccountsLink_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAccountsLink_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmAccountsLink_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboFilter
        '
        Me.cboFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilter.FormattingEnabled = True
        Me.cboFilter.Items.AddRange(New Object() {"My Accounts", "All Accounts"})
        Me.cboFilter.Location = New System.Drawing.Point(358, 12)
        Me.cboFilter.Name = "cboFilter"
        Me.cboFilter.Size = New System.Drawing.Size(153, 21)
        Me.cboFilter.TabIndex = 42
        '
        'lblFilter
        '
        Me.lblFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFilter.AutoSize = True
        Me.lblFilter.BackColor = System.Drawing.Color.Transparent
        Me.lblFilter.Location = New System.Drawing.Point(311, 15)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(32, 13)
        Me.lblFilter.TabIndex = 41
        Me.lblFilter.Text = "Filter:"
        '
        'cmdLink
        '
        Me.cmdLink.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLink.Location = New System.Drawing.Point(317, 252)
        Me.cmdLink.Name = "cmdLink"
        Me.cmdLink.Size = New System.Drawing.Size(94, 23)
        Me.cmdLink.TabIndex = 40
        Me.cmdLink.Text = "&Link"
        Me.cmdLink.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(417, 252)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 39
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'lvwAccounts
        '
        Me.lvwAccounts.AllowColumnReorder = True
        Me.lvwAccounts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lvwAccounts.FullRowSelect = True
        Me.lvwAccounts.HideSelection = False
        Me.lvwAccounts.Location = New System.Drawing.Point(12, 39)
        Me.lvwAccounts.Name = "lvwAccounts"
        Me.lvwAccounts.Size = New System.Drawing.Size(499, 207)
        Me.lvwAccounts.TabIndex = 38
        Me.lvwAccounts.UseCompatibleStateImageBehavior = False
        Me.lvwAccounts.View = System.Windows.Forms.View.Details
        '
        'editToolbar
        '
        Me.editToolbar.DesignerFlags = 1
        Me.editToolbar.DockWithinContainer = Me
        Me.editToolbar.Ribbon.ApplicationMenu.ToolAreaLeft.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2})
        Me.editToolbar.Ribbon.Visible = True
        Me.editToolbar.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        ButtonTool7.SharedProps.AppearancesLarge.Appearance = Appearance1
        ButtonTool7.SharedProps.Caption = "Close"
        ButtonTool7.SharedProps.DescriptionOnMenu = "Close current window."
        ButtonTool8.SharedProps.Caption = "Link"
        ButtonTool8.SharedProps.DescriptionOnMenu = "Create item link."
        Me.editToolbar.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool7, ButtonTool8})
        '
        'frmAccountsLink_Fill_Panel
        '
        Me.frmAccountsLink_Fill_Panel.Controls.Add(Me.cboFilter)
        Me.frmAccountsLink_Fill_Panel.Controls.Add(Me.lblFilter)
        Me.frmAccountsLink_Fill_Panel.Controls.Add(Me.cmdLink)
        Me.frmAccountsLink_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmAccountsLink_Fill_Panel.Controls.Add(Me.lvwAccounts)
        Me.frmAccountsLink_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmAccountsLink_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmAccountsLink_Fill_Panel.Location = New System.Drawing.Point(4, 51)
        Me.frmAccountsLink_Fill_Panel.Name = "frmAccountsLink_Fill_Panel"
        Me.frmAccountsLink_Fill_Panel.Size = New System.Drawing.Size(523, 287)
        Me.frmAccountsLink_Fill_Panel.TabIndex = 0
        '
        '_frmAccountsLink_Toolbars_Dock_Area_Left
        '
        Me._frmAccountsLink_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAccountsLink_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAccountsLink_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmAccountsLink_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAccountsLink_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmAccountsLink_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 51)
        Me._frmAccountsLink_Toolbars_Dock_Area_Left.Name = "_frmAccountsLink_Toolbars_Dock_Area_Left"
        Me._frmAccountsLink_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 287)
        Me._frmAccountsLink_Toolbars_Dock_Area_Left.ToolbarsManager = Me.editToolbar
        '
        '_frmAccountsLink_Toolbars_Dock_Area_Right
        '
        Me._frmAccountsLink_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAccountsLink_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAccountsLink_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmAccountsLink_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAccountsLink_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmAccountsLink_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(527, 51)
        Me._frmAccountsLink_Toolbars_Dock_Area_Right.Name = "_frmAccountsLink_Toolbars_Dock_Area_Right"
        Me._frmAccountsLink_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 287)
        Me._frmAccountsLink_Toolbars_Dock_Area_Right.ToolbarsManager = Me.editToolbar
        '
        '_frmAccountsLink_Toolbars_Dock_Area_Top
        '
        Me._frmAccountsLink_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAccountsLink_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAccountsLink_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmAccountsLink_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAccountsLink_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmAccountsLink_Toolbars_Dock_Area_Top.Name = "_frmAccountsLink_Toolbars_Dock_Area_Top"
        Me._frmAccountsLink_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(531, 51)
        Me._frmAccountsLink_Toolbars_Dock_Area_Top.ToolbarsManager = Me.editToolbar
        '
        '_frmAccountsLink_Toolbars_Dock_Area_Bottom
        '
        Me._frmAccountsLink_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAccountsLink_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAccountsLink_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmAccountsLink_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAccountsLink_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmAccountsLink_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 338)
        Me._frmAccountsLink_Toolbars_Dock_Area_Bottom.Name = "_frmAccountsLink_Toolbars_Dock_Area_Bottom"
        Me._frmAccountsLink_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(531, 4)
        Me._frmAccountsLink_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.editToolbar
        '
        'frmAccountsLink
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(531, 342)
        Me.Controls.Add(Me.frmAccountsLink_Fill_Panel)
        Me.Controls.Add(Me._frmAccountsLink_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmAccountsLink_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmAccountsLink_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmAccountsLink_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(531, 342)
        Me.Name = "frmAccountsLink"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Link Accounts"
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmAccountsLink_Fill_Panel.ResumeLayout(False)
        Me.frmAccountsLink_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboFilter As System.Windows.Forms.ComboBox
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents cmdLink As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lvwAccounts As System.Windows.Forms.ListView
    Friend WithEvents editToolbar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmAccountsLink_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmAccountsLink_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAccountsLink_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAccountsLink_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAccountsLink_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
