<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdminFoldersRestrictions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdminFoldersRestrictions))
        Me.lblRestriction = New System.Windows.Forms.Label
        Me.cboRestriction = New System.Windows.Forms.ComboBox
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.lblValue = New System.Windows.Forms.Label
        Me.cboValue = New System.Windows.Forms.ComboBox
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmAdminFoldersRestrictions_Fill_Panel = New System.Windows.Forms.Panel
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmAdminFoldersRestrictions_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblRestriction
        '
        Me.lblRestriction.AutoSize = True
        Me.lblRestriction.BackColor = System.Drawing.Color.Transparent
        Me.lblRestriction.Location = New System.Drawing.Point(12, 35)
        Me.lblRestriction.Name = "lblRestriction"
        Me.lblRestriction.Size = New System.Drawing.Size(80, 13)
        Me.lblRestriction.TabIndex = 0
        Me.lblRestriction.Text = "Restricted Field"
        '
        'cboRestriction
        '
        Me.cboRestriction.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboRestriction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRestriction.FormattingEnabled = True
        Me.cboRestriction.Location = New System.Drawing.Point(104, 32)
        Me.cboRestriction.Name = "cboRestriction"
        Me.cboRestriction.Size = New System.Drawing.Size(267, 21)
        Me.cboRestriction.TabIndex = 1
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUpdate.Location = New System.Drawing.Point(177, 125)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(94, 23)
        Me.cmdUpdate.TabIndex = 32
        Me.cmdUpdate.Text = "&Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(277, 125)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 31
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'lblValue
        '
        Me.lblValue.AutoSize = True
        Me.lblValue.BackColor = System.Drawing.Color.Transparent
        Me.lblValue.Location = New System.Drawing.Point(12, 85)
        Me.lblValue.Name = "lblValue"
        Me.lblValue.Size = New System.Drawing.Size(34, 13)
        Me.lblValue.TabIndex = 33
        Me.lblValue.Text = "Value"
        '
        'cboValue
        '
        Me.cboValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboValue.FormattingEnabled = True
        Me.cboValue.Location = New System.Drawing.Point(104, 82)
        Me.cboValue.Name = "cboValue"
        Me.cboValue.Size = New System.Drawing.Size(267, 21)
        Me.cboValue.TabIndex = 34
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.Ribbon.Visible = True
        '
        'frmAdminFoldersRestrictions_Fill_Panel
        '
        Me.frmAdminFoldersRestrictions_Fill_Panel.Controls.Add(Me.cboValue)
        Me.frmAdminFoldersRestrictions_Fill_Panel.Controls.Add(Me.lblValue)
        Me.frmAdminFoldersRestrictions_Fill_Panel.Controls.Add(Me.cmdUpdate)
        Me.frmAdminFoldersRestrictions_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmAdminFoldersRestrictions_Fill_Panel.Controls.Add(Me.cboRestriction)
        Me.frmAdminFoldersRestrictions_Fill_Panel.Controls.Add(Me.lblRestriction)
        Me.frmAdminFoldersRestrictions_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmAdminFoldersRestrictions_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmAdminFoldersRestrictions_Fill_Panel.Location = New System.Drawing.Point(4, 51)
        Me.frmAdminFoldersRestrictions_Fill_Panel.Name = "frmAdminFoldersRestrictions_Fill_Panel"
        Me.frmAdminFoldersRestrictions_Fill_Panel.Size = New System.Drawing.Size(383, 160)
        Me.frmAdminFoldersRestrictions_Fill_Panel.TabIndex = 0
        '
        '_frmAdminFoldersRestrictions_Toolbars_Dock_Area_Left
        '
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 51)
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Left.Name = "_frmAdminFoldersRestrictions_Toolbars_Dock_Area_Left"
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 160)
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminFoldersRestrictions_Toolbars_Dock_Area_Right
        '
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(387, 51)
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Right.Name = "_frmAdminFoldersRestrictions_Toolbars_Dock_Area_Right"
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 160)
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminFoldersRestrictions_Toolbars_Dock_Area_Top
        '
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Top.Name = "_frmAdminFoldersRestrictions_Toolbars_Dock_Area_Top"
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(391, 51)
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminFoldersRestrictions_Toolbars_Dock_Area_Bottom
        '
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 211)
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Bottom.Name = "_frmAdminFoldersRestrictions_Toolbars_Dock_Area_Bottom"
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(391, 4)
        Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'frmAdminFoldersRestrictions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(391, 215)
        Me.Controls.Add(Me.frmAdminFoldersRestrictions_Fill_Panel)
        Me.Controls.Add(Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmAdminFoldersRestrictions_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(391, 215)
        Me.Name = "frmAdminFoldersRestrictions"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Restrictions"
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmAdminFoldersRestrictions_Fill_Panel.ResumeLayout(False)
        Me.frmAdminFoldersRestrictions_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblRestriction As System.Windows.Forms.Label
    Friend WithEvents cboRestriction As System.Windows.Forms.ComboBox
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lblValue As System.Windows.Forms.Label
    Friend WithEvents cboValue As System.Windows.Forms.ComboBox
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmAdminFoldersRestrictions_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmAdminFoldersRestrictions_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminFoldersRestrictions_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminFoldersRestrictions_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminFoldersRestrictions_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
