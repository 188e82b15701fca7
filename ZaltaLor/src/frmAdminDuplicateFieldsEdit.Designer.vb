<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdminDuplicateFieldsEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdminDuplicateFieldsEdit))
        Me.cboField = New System.Windows.Forms.ComboBox()
        Me.lblField = New System.Windows.Forms.Label()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdPrev = New System.Windows.Forms.Button()
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.chkCheck = New System.Windows.Forms.CheckBox()
        Me.lblCheckNote = New System.Windows.Forms.Label()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmAdminDuplicateFieldsEdit_Fill_Panel = New System.Windows.Forms.Panel()
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmAdminDuplicateFieldsEdit_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboField
        '
        Me.cboField.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboField.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboField.FormattingEnabled = True
        Me.cboField.Location = New System.Drawing.Point(94, 24)
        Me.cboField.Name = "cboField"
        Me.cboField.Size = New System.Drawing.Size(259, 21)
        Me.cboField.TabIndex = 49
        '
        'lblField
        '
        Me.lblField.AutoSize = True
        Me.lblField.BackColor = System.Drawing.Color.Transparent
        Me.lblField.Location = New System.Drawing.Point(12, 27)
        Me.lblField.Name = "lblField"
        Me.lblField.Size = New System.Drawing.Size(62, 13)
        Me.lblField.TabIndex = 50
        Me.lblField.Text = "Select Field"
        '
        'cmdNext
        '
        Me.cmdNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNext.Location = New System.Drawing.Point(44, 108)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(23, 23)
        Me.cmdNext.TabIndex = 60
        Me.cmdNext.Text = ">"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'cmdPrev
        '
        Me.cmdPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPrev.Location = New System.Drawing.Point(15, 108)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(23, 23)
        Me.cmdPrev.TabIndex = 59
        Me.cmdPrev.Text = "<"
        Me.cmdPrev.UseVisualStyleBackColor = True
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUpdate.Location = New System.Drawing.Point(163, 108)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(94, 23)
        Me.cmdUpdate.TabIndex = 58
        Me.cmdUpdate.Text = "&Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(263, 108)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 57
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'chkCheck
        '
        Me.chkCheck.AutoSize = True
        Me.chkCheck.BackColor = System.Drawing.Color.Transparent
        Me.chkCheck.Checked = True
        Me.chkCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCheck.Location = New System.Drawing.Point(94, 51)
        Me.chkCheck.Name = "chkCheck"
        Me.chkCheck.Size = New System.Drawing.Size(225, 17)
        Me.chkCheck.TabIndex = 61
        Me.chkCheck.Text = "Check Field For Duplicate Values On Add."
        Me.chkCheck.UseVisualStyleBackColor = False
        '
        'lblCheckNote
        '
        Me.lblCheckNote.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCheckNote.AutoSize = True
        Me.lblCheckNote.BackColor = System.Drawing.Color.Transparent
        Me.lblCheckNote.Location = New System.Drawing.Point(12, 80)
        Me.lblCheckNote.Name = "lblCheckNote"
        Me.lblCheckNote.Size = New System.Drawing.Size(349, 13)
        Me.lblCheckNote.TabIndex = 62
        Me.lblCheckNote.Text = "* Warning Dialog will be shown when duplicate entry is detected on Add."
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.Ribbon.Visible = True
        '
        'frmAdminDuplicateFieldsEdit_Fill_Panel
        '
        Me.frmAdminDuplicateFieldsEdit_Fill_Panel.Controls.Add(Me.lblCheckNote)
        Me.frmAdminDuplicateFieldsEdit_Fill_Panel.Controls.Add(Me.chkCheck)
        Me.frmAdminDuplicateFieldsEdit_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmAdminDuplicateFieldsEdit_Fill_Panel.Controls.Add(Me.cmdPrev)
        Me.frmAdminDuplicateFieldsEdit_Fill_Panel.Controls.Add(Me.cmdUpdate)
        Me.frmAdminDuplicateFieldsEdit_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmAdminDuplicateFieldsEdit_Fill_Panel.Controls.Add(Me.cboField)
        Me.frmAdminDuplicateFieldsEdit_Fill_Panel.Controls.Add(Me.lblField)
        Me.frmAdminDuplicateFieldsEdit_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmAdminDuplicateFieldsEdit_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmAdminDuplicateFieldsEdit_Fill_Panel.Location = New System.Drawing.Point(4, 51)
        Me.frmAdminDuplicateFieldsEdit_Fill_Panel.Name = "frmAdminDuplicateFieldsEdit_Fill_Panel"
        Me.frmAdminDuplicateFieldsEdit_Fill_Panel.Size = New System.Drawing.Size(369, 143)
        Me.frmAdminDuplicateFieldsEdit_Fill_Panel.TabIndex = 0
        '
        '_frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Left
        '
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 51)
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Left.Name = "_frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Left"
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 143)
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Right
        '
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(373, 51)
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Right.Name = "_frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Right"
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 143)
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Top
        '
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Top.Name = "_frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Top"
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(377, 51)
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Bottom
        '
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 194)
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Bottom.Name = "_frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Bottom"
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(377, 4)
        Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'frmAdminDuplicateFieldsEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(377, 198)
        Me.Controls.Add(Me.frmAdminDuplicateFieldsEdit_Fill_Panel)
        Me.Controls.Add(Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(377, 198)
        Me.Name = "frmAdminDuplicateFieldsEdit"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Duplicate Field Check"
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmAdminDuplicateFieldsEdit_Fill_Panel.ResumeLayout(False)
        Me.frmAdminDuplicateFieldsEdit_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboField As System.Windows.Forms.ComboBox
    Friend WithEvents lblField As System.Windows.Forms.Label
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrev As System.Windows.Forms.Button
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents chkCheck As System.Windows.Forms.CheckBox
    Friend WithEvents lblCheckNote As System.Windows.Forms.Label
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmAdminDuplicateFieldsEdit_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminDuplicateFieldsEdit_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
