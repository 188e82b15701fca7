<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActionPlanGenerate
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
        Dim CloseTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim CloseTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Appearance1 = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmActionPlanGenerate))
        Me.lvwPlanItems = New System.Windows.Forms.ListView
        Me.lblActionPlan = New System.Windows.Forms.Label
        Me.cboActionPlans = New System.Windows.Forms.ComboBox
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmActionPlanGenerate_Fill_Panel = New System.Windows.Forms.Panel
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmActionPlanGenerate_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvwPlanItems
        '
        Me.lvwPlanItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lvwPlanItems.FullRowSelect = True
        Me.lvwPlanItems.Location = New System.Drawing.Point(12, 61)
        Me.lvwPlanItems.Name = "lvwPlanItems"
        Me.lvwPlanItems.Size = New System.Drawing.Size(418, 159)
        Me.lvwPlanItems.TabIndex = 61
        Me.lvwPlanItems.UseCompatibleStateImageBehavior = False
        Me.lvwPlanItems.View = System.Windows.Forms.View.Details
        '
        'lblActionPlan
        '
        Me.lblActionPlan.AutoSize = True
        Me.lblActionPlan.BackColor = System.Drawing.Color.Transparent
        Me.lblActionPlan.Location = New System.Drawing.Point(12, 26)
        Me.lblActionPlan.Name = "lblActionPlan"
        Me.lblActionPlan.Size = New System.Drawing.Size(61, 13)
        Me.lblActionPlan.TabIndex = 62
        Me.lblActionPlan.Text = "Action Plan"
        '
        'cboActionPlans
        '
        Me.cboActionPlans.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboActionPlans.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboActionPlans.FormattingEnabled = True
        Me.cboActionPlans.Location = New System.Drawing.Point(90, 23)
        Me.cboActionPlans.Name = "cboActionPlans"
        Me.cboActionPlans.Size = New System.Drawing.Size(340, 21)
        Me.cboActionPlans.TabIndex = 63
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUpdate.Location = New System.Drawing.Point(236, 226)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(94, 23)
        Me.cmdUpdate.TabIndex = 64
        Me.cmdUpdate.Text = "&Generate"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(336, 226)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 65
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.Ribbon.ApplicationMenu.ToolAreaLeft.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {CloseTool1})
        Me.UltraToolbarsManager1.Ribbon.Visible = True
        Appearance1.Image = resources.GetObject("Appearance1.Image")
        CloseTool2.SharedProps.AppearancesLarge.Appearance = Appearance1
        CloseTool2.SharedProps.Caption = "Close"
        CloseTool2.SharedProps.DescriptionOnMenu = "Close current window."
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {CloseTool2})
        '
        'frmActionPlanGenerate_Fill_Panel
        '
        Me.frmActionPlanGenerate_Fill_Panel.Controls.Add(Me.cmdUpdate)
        Me.frmActionPlanGenerate_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmActionPlanGenerate_Fill_Panel.Controls.Add(Me.cboActionPlans)
        Me.frmActionPlanGenerate_Fill_Panel.Controls.Add(Me.lblActionPlan)
        Me.frmActionPlanGenerate_Fill_Panel.Controls.Add(Me.lvwPlanItems)
        Me.frmActionPlanGenerate_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmActionPlanGenerate_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmActionPlanGenerate_Fill_Panel.Location = New System.Drawing.Point(4, 51)
        Me.frmActionPlanGenerate_Fill_Panel.Name = "frmActionPlanGenerate_Fill_Panel"
        Me.frmActionPlanGenerate_Fill_Panel.Size = New System.Drawing.Size(442, 261)
        Me.frmActionPlanGenerate_Fill_Panel.TabIndex = 0
        '
        '_frmActionPlanGenerate_Toolbars_Dock_Area_Left
        '
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 51)
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Left.Name = "_frmActionPlanGenerate_Toolbars_Dock_Area_Left"
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 261)
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmActionPlanGenerate_Toolbars_Dock_Area_Right
        '
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(446, 51)
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Right.Name = "_frmActionPlanGenerate_Toolbars_Dock_Area_Right"
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 261)
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmActionPlanGenerate_Toolbars_Dock_Area_Top
        '
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Top.Name = "_frmActionPlanGenerate_Toolbars_Dock_Area_Top"
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(450, 51)
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmActionPlanGenerate_Toolbars_Dock_Area_Bottom
        '
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 312)
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Bottom.Name = "_frmActionPlanGenerate_Toolbars_Dock_Area_Bottom"
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(450, 4)
        Me._frmActionPlanGenerate_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'frmActionPlanGenerate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(450, 316)
        Me.Controls.Add(Me.frmActionPlanGenerate_Fill_Panel)
        Me.Controls.Add(Me._frmActionPlanGenerate_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmActionPlanGenerate_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmActionPlanGenerate_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmActionPlanGenerate_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(450, 316)
        Me.Name = "frmActionPlanGenerate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate Action Plan"
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmActionPlanGenerate_Fill_Panel.ResumeLayout(False)
        Me.frmActionPlanGenerate_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lvwPlanItems As System.Windows.Forms.ListView
    Friend WithEvents lblActionPlan As System.Windows.Forms.Label
    Friend WithEvents cboActionPlans As System.Windows.Forms.ComboBox
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmActionPlanGenerate_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmActionPlanGenerate_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmActionPlanGenerate_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmActionPlanGenerate_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmActionPlanGenerate_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
