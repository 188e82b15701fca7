<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdminListValueConflict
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdminListValueConflict))
        Me.lblNote = New System.Windows.Forms.Label
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.lblDeleteItem = New System.Windows.Forms.Label
        Me.lblNewValue = New System.Windows.Forms.Label
        Me.cboNewValue = New System.Windows.Forms.ComboBox
        Me.cboCurrentValue = New System.Windows.Forms.ComboBox
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmAdminListValueConflict_Fill_Panel = New System.Windows.Forms.Panel
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmAdminListValueConflict_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.BackColor = System.Drawing.Color.Transparent
        Me.lblNote.Location = New System.Drawing.Point(12, 9)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(191, 13)
        Me.lblNote.TabIndex = 0
        Me.lblNote.Text = "Assign new value to affected records..."
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(306, 105)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(94, 23)
        Me.cmdCancel.TabIndex = 20
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUpdate.Location = New System.Drawing.Point(206, 105)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(94, 23)
        Me.cmdUpdate.TabIndex = 22
        Me.cmdUpdate.Text = "Update && Delete"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'lblDeleteItem
        '
        Me.lblDeleteItem.AutoSize = True
        Me.lblDeleteItem.BackColor = System.Drawing.Color.Transparent
        Me.lblDeleteItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeleteItem.Location = New System.Drawing.Point(12, 46)
        Me.lblDeleteItem.Name = "lblDeleteItem"
        Me.lblDeleteItem.Size = New System.Drawing.Size(71, 13)
        Me.lblDeleteItem.TabIndex = 23
        Me.lblDeleteItem.Text = "Current Value"
        '
        'lblNewValue
        '
        Me.lblNewValue.AutoSize = True
        Me.lblNewValue.BackColor = System.Drawing.Color.Transparent
        Me.lblNewValue.Location = New System.Drawing.Point(12, 86)
        Me.lblNewValue.Name = "lblNewValue"
        Me.lblNewValue.Size = New System.Drawing.Size(59, 13)
        Me.lblNewValue.TabIndex = 24
        Me.lblNewValue.Text = "New Value"
        '
        'cboNewValue
        '
        Me.cboNewValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboNewValue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNewValue.FormattingEnabled = True
        Me.cboNewValue.Location = New System.Drawing.Point(100, 83)
        Me.cboNewValue.Name = "cboNewValue"
        Me.cboNewValue.Size = New System.Drawing.Size(296, 21)
        Me.cboNewValue.TabIndex = 25
        '
        'cboCurrentValue
        '
        Me.cboCurrentValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCurrentValue.FormattingEnabled = True
        Me.cboCurrentValue.Location = New System.Drawing.Point(100, 43)
        Me.cboCurrentValue.Name = "cboCurrentValue"
        Me.cboCurrentValue.Size = New System.Drawing.Size(296, 21)
        Me.cboCurrentValue.TabIndex = 26
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.Ribbon.Visible = True
        '
        'frmAdminListValueConflict_Fill_Panel
        '
        Me.frmAdminListValueConflict_Fill_Panel.Controls.Add(Me.cboCurrentValue)
        Me.frmAdminListValueConflict_Fill_Panel.Controls.Add(Me.cboNewValue)
        Me.frmAdminListValueConflict_Fill_Panel.Controls.Add(Me.lblNewValue)
        Me.frmAdminListValueConflict_Fill_Panel.Controls.Add(Me.lblDeleteItem)
        Me.frmAdminListValueConflict_Fill_Panel.Controls.Add(Me.cmdUpdate)
        Me.frmAdminListValueConflict_Fill_Panel.Controls.Add(Me.cmdCancel)
        Me.frmAdminListValueConflict_Fill_Panel.Controls.Add(Me.lblNote)
        Me.frmAdminListValueConflict_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmAdminListValueConflict_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmAdminListValueConflict_Fill_Panel.Location = New System.Drawing.Point(4, 51)
        Me.frmAdminListValueConflict_Fill_Panel.Name = "frmAdminListValueConflict_Fill_Panel"
        Me.frmAdminListValueConflict_Fill_Panel.Size = New System.Drawing.Size(412, 139)
        Me.frmAdminListValueConflict_Fill_Panel.TabIndex = 0
        '
        '_frmAdminListValueConflict_Toolbars_Dock_Area_Left
        '
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 51)
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Left.Name = "_frmAdminListValueConflict_Toolbars_Dock_Area_Left"
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 139)
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminListValueConflict_Toolbars_Dock_Area_Right
        '
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(416, 51)
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Right.Name = "_frmAdminListValueConflict_Toolbars_Dock_Area_Right"
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 139)
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminListValueConflict_Toolbars_Dock_Area_Top
        '
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Top.Name = "_frmAdminListValueConflict_Toolbars_Dock_Area_Top"
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(420, 51)
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminListValueConflict_Toolbars_Dock_Area_Bottom
        '
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 190)
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Bottom.Name = "_frmAdminListValueConflict_Toolbars_Dock_Area_Bottom"
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(420, 4)
        Me._frmAdminListValueConflict_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'frmAdminListValueConflict
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 194)
        Me.Controls.Add(Me.frmAdminListValueConflict_Fill_Panel)
        Me.Controls.Add(Me._frmAdminListValueConflict_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmAdminListValueConflict_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmAdminListValueConflict_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmAdminListValueConflict_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(420, 194)
        Me.Name = "frmAdminListValueConflict"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "List Value Conflicts"
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmAdminListValueConflict_Fill_Panel.ResumeLayout(False)
        Me.frmAdminListValueConflict_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents lblDeleteItem As System.Windows.Forms.Label
    Friend WithEvents lblNewValue As System.Windows.Forms.Label
    Friend WithEvents cboNewValue As System.Windows.Forms.ComboBox
    Friend WithEvents cboCurrentValue As System.Windows.Forms.ComboBox
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmAdminListValueConflict_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmAdminListValueConflict_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminListValueConflict_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminListValueConflict_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminListValueConflict_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
