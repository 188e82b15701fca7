<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActivitiesCalendarAdd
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmActivitiesCalendarAdd))
        Dim UltraToolbar1_Toolbar As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim UltraToolbar1_Toolbar_Tool1_Toolbar As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Go")
        Dim UltraToolbar1_Toolbar_Tool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Go")
        Me.cmdGo = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.optActivity = New System.Windows.Forms.RadioButton
        Me.optToDo = New System.Windows.Forms.RadioButton
        Me.lblInfo = New System.Windows.Forms.Label
        Me.editToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmActivitiesCalendarAdd_Fill_Panel = New System.Windows.Forms.Panel
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmActivitiesCalendarAdd_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdGo
        '
        Me.cmdGo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGo.Location = New System.Drawing.Point(84, 125)
        Me.cmdGo.Name = "cmdGo"
        Me.cmdGo.Size = New System.Drawing.Size(94, 23)
        Me.cmdGo.TabIndex = 30
        Me.cmdGo.Text = "&Go"
        Me.cmdGo.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(184, 125)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 29
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'optActivity
        '
        Me.optActivity.AutoSize = True
        Me.optActivity.BackColor = System.Drawing.Color.Transparent
        Me.optActivity.Checked = True
        Me.optActivity.Location = New System.Drawing.Point(22, 57)
        Me.optActivity.Name = "optActivity"
        Me.optActivity.Size = New System.Drawing.Size(81, 17)
        Me.optActivity.TabIndex = 32
        Me.optActivity.TabStop = True
        Me.optActivity.Text = "Add Activity"
        Me.optActivity.UseVisualStyleBackColor = False
        '
        'optToDo
        '
        Me.optToDo.AutoSize = True
        Me.optToDo.BackColor = System.Drawing.Color.Transparent
        Me.optToDo.Location = New System.Drawing.Point(22, 89)
        Me.optToDo.Name = "optToDo"
        Me.optToDo.Size = New System.Drawing.Size(100, 17)
        Me.optToDo.TabIndex = 33
        Me.optToDo.Text = "Add To Do Item"
        Me.optToDo.UseVisualStyleBackColor = False
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(18, 18)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(247, 13)
        Me.lblInfo.TabIndex = 34
        Me.lblInfo.Text = "Select the Type of Calendar Item to Add..."
        '
        'editToolbar
        '
        Me.editToolbar.DesignerFlags = 1
        Me.editToolbar.DockWithinContainer = Me
        Me.editToolbar.Ribbon.ApplicationMenu.ToolAreaLeft.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {UltraToolbar1_Toolbar, UltraToolbar1_Toolbar_Tool1_Toolbar})
        Me.editToolbar.Ribbon.Visible = True
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        UltraToolbar1_Toolbar_Tool11.SharedProps.AppearancesLarge.Appearance = Appearance1
        UltraToolbar1_Toolbar_Tool11.SharedProps.Caption = "Close"
        UltraToolbar1_Toolbar_Tool11.SharedProps.DescriptionOnMenu = "Close current window."
        ButtonTool1.SharedProps.Caption = "Go"
        ButtonTool1.SharedProps.DescriptionOnMenu = "Open selected type."
        Me.editToolbar.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {UltraToolbar1_Toolbar_Tool11, ButtonTool1})
        '
        'frmActivitiesCalendarAdd_Fill_Panel
        '
        Me.frmActivitiesCalendarAdd_Fill_Panel.Controls.Add(Me.lblInfo)
        Me.frmActivitiesCalendarAdd_Fill_Panel.Controls.Add(Me.optToDo)
        Me.frmActivitiesCalendarAdd_Fill_Panel.Controls.Add(Me.optActivity)
        Me.frmActivitiesCalendarAdd_Fill_Panel.Controls.Add(Me.cmdGo)
        Me.frmActivitiesCalendarAdd_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmActivitiesCalendarAdd_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmActivitiesCalendarAdd_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmActivitiesCalendarAdd_Fill_Panel.Location = New System.Drawing.Point(4, 51)
        Me.frmActivitiesCalendarAdd_Fill_Panel.Name = "frmActivitiesCalendarAdd_Fill_Panel"
        Me.frmActivitiesCalendarAdd_Fill_Panel.Size = New System.Drawing.Size(290, 160)
        Me.frmActivitiesCalendarAdd_Fill_Panel.TabIndex = 0
        '
        '_frmActivitiesCalendarAdd_Toolbars_Dock_Area_Left
        '
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 51)
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Left.Name = "_frmActivitiesCalendarAdd_Toolbars_Dock_Area_Left"
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 160)
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Left.ToolbarsManager = Me.editToolbar
        '
        '_frmActivitiesCalendarAdd_Toolbars_Dock_Area_Right
        '
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(294, 51)
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Right.Name = "_frmActivitiesCalendarAdd_Toolbars_Dock_Area_Right"
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 160)
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Right.ToolbarsManager = Me.editToolbar
        '
        '_frmActivitiesCalendarAdd_Toolbars_Dock_Area_Top
        '
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Top.Name = "_frmActivitiesCalendarAdd_Toolbars_Dock_Area_Top"
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(298, 51)
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Top.ToolbarsManager = Me.editToolbar
        '
        '_frmActivitiesCalendarAdd_Toolbars_Dock_Area_Bottom
        '
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 211)
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Bottom.Name = "_frmActivitiesCalendarAdd_Toolbars_Dock_Area_Bottom"
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(298, 4)
        Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.editToolbar
        '
        'frmActivitiesCalendarAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(298, 215)
        Me.Controls.Add(Me.frmActivitiesCalendarAdd_Fill_Panel)
        Me.Controls.Add(Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmActivitiesCalendarAdd_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(298, 194)
        Me.Name = "frmActivitiesCalendarAdd"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Calendar Item"
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmActivitiesCalendarAdd_Fill_Panel.ResumeLayout(False)
        Me.frmActivitiesCalendarAdd_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdGo As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents optActivity As System.Windows.Forms.RadioButton
    Friend WithEvents optToDo As System.Windows.Forms.RadioButton
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents editToolbar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmActivitiesCalendarAdd_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmActivitiesCalendarAdd_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmActivitiesCalendarAdd_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmActivitiesCalendarAdd_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmActivitiesCalendarAdd_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
