<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUsersUndelete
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
        Me.components = New System.ComponentModel.Container
        Dim Tool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim Group1 As Infragistics.Win.UltraWinToolbars.RibbonGroup = New Infragistics.Win.UltraWinToolbars.RibbonGroup("Actions", "Actions")
        Dim Tab1 As Infragistics.Win.UltraWinToolbars.RibbonTab = New Infragistics.Win.UltraWinToolbars.RibbonTab("Events", "Events")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close2")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Undelete")
        Dim Tool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Tool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Undelete")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close2")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUsersUndelete))
        Me.lvwUsers = New System.Windows.Forms.ListView
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdUndelete = New System.Windows.Forms.Button
        Me.editToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmUsersUndelete_Fill_Panel = New System.Windows.Forms.Panel
        Me._frmUsersUndelete_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmUsersUndelete_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmUsersUndelete_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmUsersUndelete_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmUsersUndelete_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvwUsers
        '
        Me.lvwUsers.AllowColumnReorder = True
        Me.lvwUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwUsers.FullRowSelect = True
        Me.lvwUsers.HideSelection = False
        Me.lvwUsers.Location = New System.Drawing.Point(0, 0)
        Me.lvwUsers.Name = "lvwUsers"
        Me.lvwUsers.Size = New System.Drawing.Size(720, 304)
        Me.lvwUsers.TabIndex = 3
        Me.lvwUsers.UseCompatibleStateImageBehavior = False
        Me.lvwUsers.View = System.Windows.Forms.View.Details
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(601, 242)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 4
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        Me.cmdClose.Visible = False
        '
        'cmdUndelete
        '
        Me.cmdUndelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUndelete.Location = New System.Drawing.Point(501, 242)
        Me.cmdUndelete.Name = "cmdUndelete"
        Me.cmdUndelete.Size = New System.Drawing.Size(94, 23)
        Me.cmdUndelete.TabIndex = 5
        Me.cmdUndelete.Text = "&Undelete"
        Me.cmdUndelete.UseVisualStyleBackColor = True
        Me.cmdUndelete.Visible = False
        '
        'editToolbar
        '
        Me.editToolbar.DesignerFlags = 1
        Me.editToolbar.DockWithinContainer = Me
        Me.editToolbar.Ribbon.ApplicationMenu.ToolAreaLeft.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Tool1})
        Group1.Key = "Actions"
        ButtonTool2.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        ButtonTool3.InstanceProps.IsFirstInGroup = True
        ButtonTool3.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        Group1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2, ButtonTool3})
        Tab1.Groups.AddRange(New Infragistics.Win.UltraWinToolbars.RibbonGroup() {Group1})
        Tab1.Key = "Events"
        Me.editToolbar.Ribbon.Tabs.AddRange(New Infragistics.Win.UltraWinToolbars.RibbonTab() {Tab1})
        Me.editToolbar.Ribbon.Visible = True
        Me.editToolbar.ShowFullMenusDelay = 500
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Tool3.SharedProps.AppearancesLarge.Appearance = Appearance1
        Tool3.SharedProps.Caption = "Close"
        Tool3.SharedProps.DescriptionOnMenu = "Close current window."
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Tool4.SharedProps.AppearancesLarge.Appearance = Appearance2
        Tool4.SharedProps.Caption = "Undelete"
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        ButtonTool1.SharedProps.AppearancesLarge.Appearance = Appearance3
        ButtonTool1.SharedProps.Caption = "Close"
        Me.editToolbar.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Tool3, Tool4, ButtonTool1})
        '
        'frmUsersUndelete_Fill_Panel
        '
        Me.frmUsersUndelete_Fill_Panel.Controls.Add(Me.cmdUndelete)
        Me.frmUsersUndelete_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmUsersUndelete_Fill_Panel.Controls.Add(Me.lvwUsers)
        Me.frmUsersUndelete_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmUsersUndelete_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmUsersUndelete_Fill_Panel.Location = New System.Drawing.Point(4, 147)
        Me.frmUsersUndelete_Fill_Panel.Name = "frmUsersUndelete_Fill_Panel"
        Me.frmUsersUndelete_Fill_Panel.Size = New System.Drawing.Size(720, 304)
        Me.frmUsersUndelete_Fill_Panel.TabIndex = 0
        '
        '_frmUsersUndelete_Toolbars_Dock_Area_Left
        '
        Me._frmUsersUndelete_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmUsersUndelete_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmUsersUndelete_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmUsersUndelete_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmUsersUndelete_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmUsersUndelete_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 147)
        Me._frmUsersUndelete_Toolbars_Dock_Area_Left.Name = "_frmUsersUndelete_Toolbars_Dock_Area_Left"
        Me._frmUsersUndelete_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 304)
        Me._frmUsersUndelete_Toolbars_Dock_Area_Left.ToolbarsManager = Me.editToolbar
        '
        '_frmUsersUndelete_Toolbars_Dock_Area_Right
        '
        Me._frmUsersUndelete_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmUsersUndelete_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmUsersUndelete_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmUsersUndelete_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmUsersUndelete_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmUsersUndelete_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(724, 147)
        Me._frmUsersUndelete_Toolbars_Dock_Area_Right.Name = "_frmUsersUndelete_Toolbars_Dock_Area_Right"
        Me._frmUsersUndelete_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 304)
        Me._frmUsersUndelete_Toolbars_Dock_Area_Right.ToolbarsManager = Me.editToolbar
        '
        '_frmUsersUndelete_Toolbars_Dock_Area_Top
        '
        Me._frmUsersUndelete_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmUsersUndelete_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmUsersUndelete_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmUsersUndelete_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmUsersUndelete_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmUsersUndelete_Toolbars_Dock_Area_Top.Name = "_frmUsersUndelete_Toolbars_Dock_Area_Top"
        Me._frmUsersUndelete_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(728, 147)
        Me._frmUsersUndelete_Toolbars_Dock_Area_Top.ToolbarsManager = Me.editToolbar
        '
        '_frmUsersUndelete_Toolbars_Dock_Area_Bottom
        '
        Me._frmUsersUndelete_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmUsersUndelete_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmUsersUndelete_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmUsersUndelete_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmUsersUndelete_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmUsersUndelete_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 451)
        Me._frmUsersUndelete_Toolbars_Dock_Area_Bottom.Name = "_frmUsersUndelete_Toolbars_Dock_Area_Bottom"
        Me._frmUsersUndelete_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(728, 4)
        Me._frmUsersUndelete_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.editToolbar
        '
        'frmUsersUndelete
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(728, 455)
        Me.Controls.Add(Me.frmUsersUndelete_Fill_Panel)
        Me.Controls.Add(Me._frmUsersUndelete_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmUsersUndelete_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmUsersUndelete_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmUsersUndelete_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(728, 455)
        Me.Name = "frmUsersUndelete"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Undelete Users"
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmUsersUndelete_Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lvwUsers As System.Windows.Forms.ListView
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdUndelete As System.Windows.Forms.Button
    Friend WithEvents editToolbar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmUsersUndelete_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmUsersUndelete_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmUsersUndelete_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmUsersUndelete_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmUsersUndelete_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
