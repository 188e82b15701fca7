<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdminFoldersEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdminFoldersEdit))
        Me.cmdNext = New System.Windows.Forms.Button
        Me.cmdPrev = New System.Windows.Forms.Button
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.lblOrderNote = New System.Windows.Forms.Label
        Me.txtOrderValue = New System.Windows.Forms.TextBox
        Me.lblOrder = New System.Windows.Forms.Label
        Me.txtFolderName = New System.Windows.Forms.TextBox
        Me.lblFolderName = New System.Windows.Forms.Label
        Me.lblFolderUser = New System.Windows.Forms.Label
        Me.cboFolderUser = New System.Windows.Forms.ComboBox
        Me.lblUserFolderNote = New System.Windows.Forms.Label
        Me.grpRestrictions = New System.Windows.Forms.GroupBox
        Me.txtCustomQuery = New System.Windows.Forms.TextBox
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdEdit = New System.Windows.Forms.Button
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.lvwRestrictions = New System.Windows.Forms.ListView
        Me.chkCustomQuery = New System.Windows.Forms.CheckBox
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmAdminFoldersEdit_Fill_Panel = New System.Windows.Forms.Panel
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.grpRestrictions.SuspendLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmAdminFoldersEdit_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdNext
        '
        Me.cmdNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNext.Location = New System.Drawing.Point(43, 373)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(23, 23)
        Me.cmdNext.TabIndex = 32
        Me.cmdNext.Text = ">"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'cmdPrev
        '
        Me.cmdPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPrev.Location = New System.Drawing.Point(14, 373)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(23, 23)
        Me.cmdPrev.TabIndex = 31
        Me.cmdPrev.Text = "<"
        Me.cmdPrev.UseVisualStyleBackColor = True
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUpdate.Location = New System.Drawing.Point(369, 373)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(94, 23)
        Me.cmdUpdate.TabIndex = 30
        Me.cmdUpdate.Text = "&Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(469, 373)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 29
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'lblOrderNote
        '
        Me.lblOrderNote.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOrderNote.AutoSize = True
        Me.lblOrderNote.BackColor = System.Drawing.Color.Transparent
        Me.lblOrderNote.Location = New System.Drawing.Point(181, 50)
        Me.lblOrderNote.Name = "lblOrderNote"
        Me.lblOrderNote.Size = New System.Drawing.Size(140, 13)
        Me.lblOrderNote.TabIndex = 28
        Me.lblOrderNote.Text = "* Used for sorting the values"
        '
        'txtOrderValue
        '
        Me.txtOrderValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOrderValue.Location = New System.Drawing.Point(85, 47)
        Me.txtOrderValue.Name = "txtOrderValue"
        Me.txtOrderValue.Size = New System.Drawing.Size(90, 20)
        Me.txtOrderValue.TabIndex = 27
        Me.txtOrderValue.Text = "0"
        Me.txtOrderValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblOrder
        '
        Me.lblOrder.AutoSize = True
        Me.lblOrder.BackColor = System.Drawing.Color.Transparent
        Me.lblOrder.Location = New System.Drawing.Point(12, 50)
        Me.lblOrder.Name = "lblOrder"
        Me.lblOrder.Size = New System.Drawing.Size(63, 13)
        Me.lblOrder.TabIndex = 26
        Me.lblOrder.Text = "Order Value"
        '
        'txtFolderName
        '
        Me.txtFolderName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFolderName.Location = New System.Drawing.Point(85, 21)
        Me.txtFolderName.Name = "txtFolderName"
        Me.txtFolderName.Size = New System.Drawing.Size(478, 20)
        Me.txtFolderName.TabIndex = 25
        '
        'lblFolderName
        '
        Me.lblFolderName.AutoSize = True
        Me.lblFolderName.BackColor = System.Drawing.Color.Transparent
        Me.lblFolderName.Location = New System.Drawing.Point(12, 24)
        Me.lblFolderName.Name = "lblFolderName"
        Me.lblFolderName.Size = New System.Drawing.Size(67, 13)
        Me.lblFolderName.TabIndex = 24
        Me.lblFolderName.Text = "Folder Name"
        '
        'lblFolderUser
        '
        Me.lblFolderUser.AutoSize = True
        Me.lblFolderUser.BackColor = System.Drawing.Color.Transparent
        Me.lblFolderUser.Location = New System.Drawing.Point(12, 76)
        Me.lblFolderUser.Name = "lblFolderUser"
        Me.lblFolderUser.Size = New System.Drawing.Size(29, 13)
        Me.lblFolderUser.TabIndex = 33
        Me.lblFolderUser.Text = "User"
        '
        'cboFolderUser
        '
        Me.cboFolderUser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFolderUser.FormattingEnabled = True
        Me.cboFolderUser.Location = New System.Drawing.Point(85, 73)
        Me.cboFolderUser.Name = "cboFolderUser"
        Me.cboFolderUser.Size = New System.Drawing.Size(285, 21)
        Me.cboFolderUser.TabIndex = 34
        '
        'lblUserFolderNote
        '
        Me.lblUserFolderNote.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserFolderNote.AutoSize = True
        Me.lblUserFolderNote.BackColor = System.Drawing.Color.Transparent
        Me.lblUserFolderNote.Location = New System.Drawing.Point(376, 76)
        Me.lblUserFolderNote.Name = "lblUserFolderNote"
        Me.lblUserFolderNote.Size = New System.Drawing.Size(145, 13)
        Me.lblUserFolderNote.TabIndex = 37
        Me.lblUserFolderNote.Text = "* Leave blank if shared folder"
        '
        'grpRestrictions
        '
        Me.grpRestrictions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpRestrictions.BackColor = System.Drawing.Color.Transparent
        Me.grpRestrictions.Controls.Add(Me.txtCustomQuery)
        Me.grpRestrictions.Controls.Add(Me.cmdDelete)
        Me.grpRestrictions.Controls.Add(Me.cmdEdit)
        Me.grpRestrictions.Controls.Add(Me.cmdAdd)
        Me.grpRestrictions.Controls.Add(Me.lvwRestrictions)
        Me.grpRestrictions.Location = New System.Drawing.Point(14, 129)
        Me.grpRestrictions.Name = "grpRestrictions"
        Me.grpRestrictions.Size = New System.Drawing.Size(549, 238)
        Me.grpRestrictions.TabIndex = 39
        Me.grpRestrictions.TabStop = False
        Me.grpRestrictions.Text = "Restrictions"
        '
        'txtCustomQuery
        '
        Me.txtCustomQuery.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCustomQuery.Location = New System.Drawing.Point(6, 19)
        Me.txtCustomQuery.Multiline = True
        Me.txtCustomQuery.Name = "txtCustomQuery"
        Me.txtCustomQuery.Size = New System.Drawing.Size(537, 184)
        Me.txtCustomQuery.TabIndex = 25
        Me.txtCustomQuery.Visible = False
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Location = New System.Drawing.Point(207, 209)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(94, 23)
        Me.cmdDelete.TabIndex = 24
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdEdit
        '
        Me.cmdEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdEdit.Location = New System.Drawing.Point(107, 209)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(94, 23)
        Me.cmdEdit.TabIndex = 23
        Me.cmdEdit.Text = "Edit"
        Me.cmdEdit.UseVisualStyleBackColor = True
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Location = New System.Drawing.Point(7, 209)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(94, 23)
        Me.cmdAdd.TabIndex = 22
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'lvwRestrictions
        '
        Me.lvwRestrictions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwRestrictions.FullRowSelect = True
        Me.lvwRestrictions.HideSelection = False
        Me.lvwRestrictions.Location = New System.Drawing.Point(6, 19)
        Me.lvwRestrictions.MultiSelect = False
        Me.lvwRestrictions.Name = "lvwRestrictions"
        Me.lvwRestrictions.Size = New System.Drawing.Size(537, 184)
        Me.lvwRestrictions.TabIndex = 1
        Me.lvwRestrictions.UseCompatibleStateImageBehavior = False
        '
        'chkCustomQuery
        '
        Me.chkCustomQuery.AutoSize = True
        Me.chkCustomQuery.BackColor = System.Drawing.Color.Transparent
        Me.chkCustomQuery.Location = New System.Drawing.Point(85, 100)
        Me.chkCustomQuery.Name = "chkCustomQuery"
        Me.chkCustomQuery.Size = New System.Drawing.Size(287, 17)
        Me.chkCustomQuery.TabIndex = 40
        Me.chkCustomQuery.Text = "Use Custom Query (Used to enter a specific SQL string)"
        Me.chkCustomQuery.UseVisualStyleBackColor = False
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.Ribbon.Visible = True
        '
        'frmAdminFoldersEdit_Fill_Panel
        '
        Me.frmAdminFoldersEdit_Fill_Panel.Controls.Add(Me.chkCustomQuery)
        Me.frmAdminFoldersEdit_Fill_Panel.Controls.Add(Me.grpRestrictions)
        Me.frmAdminFoldersEdit_Fill_Panel.Controls.Add(Me.lblUserFolderNote)
        Me.frmAdminFoldersEdit_Fill_Panel.Controls.Add(Me.cboFolderUser)
        Me.frmAdminFoldersEdit_Fill_Panel.Controls.Add(Me.lblFolderUser)
        Me.frmAdminFoldersEdit_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmAdminFoldersEdit_Fill_Panel.Controls.Add(Me.cmdPrev)
        Me.frmAdminFoldersEdit_Fill_Panel.Controls.Add(Me.cmdUpdate)
        Me.frmAdminFoldersEdit_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmAdminFoldersEdit_Fill_Panel.Controls.Add(Me.lblOrderNote)
        Me.frmAdminFoldersEdit_Fill_Panel.Controls.Add(Me.txtOrderValue)
        Me.frmAdminFoldersEdit_Fill_Panel.Controls.Add(Me.lblOrder)
        Me.frmAdminFoldersEdit_Fill_Panel.Controls.Add(Me.txtFolderName)
        Me.frmAdminFoldersEdit_Fill_Panel.Controls.Add(Me.lblFolderName)
        Me.frmAdminFoldersEdit_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmAdminFoldersEdit_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmAdminFoldersEdit_Fill_Panel.Location = New System.Drawing.Point(4, 51)
        Me.frmAdminFoldersEdit_Fill_Panel.Name = "frmAdminFoldersEdit_Fill_Panel"
        Me.frmAdminFoldersEdit_Fill_Panel.Size = New System.Drawing.Size(575, 408)
        Me.frmAdminFoldersEdit_Fill_Panel.TabIndex = 0
        '
        '_frmAdminFoldersEdit_Toolbars_Dock_Area_Left
        '
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 51)
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Left.Name = "_frmAdminFoldersEdit_Toolbars_Dock_Area_Left"
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 408)
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminFoldersEdit_Toolbars_Dock_Area_Right
        '
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(579, 51)
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Right.Name = "_frmAdminFoldersEdit_Toolbars_Dock_Area_Right"
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 408)
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminFoldersEdit_Toolbars_Dock_Area_Top
        '
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Top.Name = "_frmAdminFoldersEdit_Toolbars_Dock_Area_Top"
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(583, 51)
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminFoldersEdit_Toolbars_Dock_Area_Bottom
        '
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 459)
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Bottom.Name = "_frmAdminFoldersEdit_Toolbars_Dock_Area_Bottom"
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(583, 4)
        Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'frmAdminFoldersEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(583, 463)
        Me.Controls.Add(Me.frmAdminFoldersEdit_Fill_Panel)
        Me.Controls.Add(Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmAdminFoldersEdit_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(583, 463)
        Me.Name = "frmAdminFoldersEdit"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Folder"
        Me.grpRestrictions.ResumeLayout(False)
        Me.grpRestrictions.PerformLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmAdminFoldersEdit_Fill_Panel.ResumeLayout(False)
        Me.frmAdminFoldersEdit_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrev As System.Windows.Forms.Button
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lblOrderNote As System.Windows.Forms.Label
    Friend WithEvents txtOrderValue As System.Windows.Forms.TextBox
    Friend WithEvents lblOrder As System.Windows.Forms.Label
    Friend WithEvents txtFolderName As System.Windows.Forms.TextBox
    Friend WithEvents lblFolderName As System.Windows.Forms.Label
    Friend WithEvents lblFolderUser As System.Windows.Forms.Label
    Friend WithEvents cboFolderUser As System.Windows.Forms.ComboBox
    Friend WithEvents lblUserFolderNote As System.Windows.Forms.Label
    Friend WithEvents grpRestrictions As System.Windows.Forms.GroupBox
    Friend WithEvents lvwRestrictions As System.Windows.Forms.ListView
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdEdit As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents chkCustomQuery As System.Windows.Forms.CheckBox
    Friend WithEvents txtCustomQuery As System.Windows.Forms.TextBox
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmAdminFoldersEdit_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmAdminFoldersEdit_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminFoldersEdit_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminFoldersEdit_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminFoldersEdit_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
