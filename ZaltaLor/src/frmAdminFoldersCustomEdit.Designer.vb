<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdminFoldersCustomEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdminFoldersCustomEdit))
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.lblQueryNote = New System.Windows.Forms.Label()
        Me.txtNewQuery = New System.Windows.Forms.TextBox()
        Me.lblNewQuery = New System.Windows.Forms.Label()
        Me.lblOldQuery = New System.Windows.Forms.Label()
        Me.txtOldQuery = New System.Windows.Forms.TextBox()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmAdminFoldersCustomEdit_Fill_Panel = New System.Windows.Forms.Panel()
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmAdminFoldersCustomEdit_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUpdate.Location = New System.Drawing.Point(500, 313)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(94, 23)
        Me.cmdUpdate.TabIndex = 32
        Me.cmdUpdate.Text = "&Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(600, 313)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 31
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'lblQueryNote
        '
        Me.lblQueryNote.AutoSize = True
        Me.lblQueryNote.BackColor = System.Drawing.Color.Transparent
        Me.lblQueryNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQueryNote.Location = New System.Drawing.Point(12, 26)
        Me.lblQueryNote.Name = "lblQueryNote"
        Me.lblQueryNote.Size = New System.Drawing.Size(399, 13)
        Me.lblQueryNote.TabIndex = 33
        Me.lblQueryNote.Text = "* Changing the query may result in the query string returning an error."
        '
        'txtNewQuery
        '
        Me.txtNewQuery.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNewQuery.Location = New System.Drawing.Point(12, 68)
        Me.txtNewQuery.Multiline = True
        Me.txtNewQuery.Name = "txtNewQuery"
        Me.txtNewQuery.Size = New System.Drawing.Size(682, 97)
        Me.txtNewQuery.TabIndex = 34
        '
        'lblNewQuery
        '
        Me.lblNewQuery.AutoSize = True
        Me.lblNewQuery.BackColor = System.Drawing.Color.Transparent
        Me.lblNewQuery.Location = New System.Drawing.Point(9, 52)
        Me.lblNewQuery.Name = "lblNewQuery"
        Me.lblNewQuery.Size = New System.Drawing.Size(60, 13)
        Me.lblNewQuery.TabIndex = 35
        Me.lblNewQuery.Text = "New Query"
        '
        'lblOldQuery
        '
        Me.lblOldQuery.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblOldQuery.AutoSize = True
        Me.lblOldQuery.BackColor = System.Drawing.Color.Transparent
        Me.lblOldQuery.Location = New System.Drawing.Point(12, 178)
        Me.lblOldQuery.Name = "lblOldQuery"
        Me.lblOldQuery.Size = New System.Drawing.Size(54, 13)
        Me.lblOldQuery.TabIndex = 36
        Me.lblOldQuery.Text = "Old Query"
        '
        'txtOldQuery
        '
        Me.txtOldQuery.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOldQuery.Location = New System.Drawing.Point(15, 194)
        Me.txtOldQuery.Multiline = True
        Me.txtOldQuery.Name = "txtOldQuery"
        Me.txtOldQuery.ReadOnly = True
        Me.txtOldQuery.Size = New System.Drawing.Size(679, 113)
        Me.txtOldQuery.TabIndex = 37
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.Ribbon.Visible = True
        '
        'frmAdminFoldersCustomEdit_Fill_Panel
        '
        Me.frmAdminFoldersCustomEdit_Fill_Panel.Controls.Add(Me.txtOldQuery)
        Me.frmAdminFoldersCustomEdit_Fill_Panel.Controls.Add(Me.lblOldQuery)
        Me.frmAdminFoldersCustomEdit_Fill_Panel.Controls.Add(Me.lblNewQuery)
        Me.frmAdminFoldersCustomEdit_Fill_Panel.Controls.Add(Me.txtNewQuery)
        Me.frmAdminFoldersCustomEdit_Fill_Panel.Controls.Add(Me.lblQueryNote)
        Me.frmAdminFoldersCustomEdit_Fill_Panel.Controls.Add(Me.cmdUpdate)
        Me.frmAdminFoldersCustomEdit_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmAdminFoldersCustomEdit_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmAdminFoldersCustomEdit_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmAdminFoldersCustomEdit_Fill_Panel.Location = New System.Drawing.Point(4, 51)
        Me.frmAdminFoldersCustomEdit_Fill_Panel.Name = "frmAdminFoldersCustomEdit_Fill_Panel"
        Me.frmAdminFoldersCustomEdit_Fill_Panel.Size = New System.Drawing.Size(706, 348)
        Me.frmAdminFoldersCustomEdit_Fill_Panel.TabIndex = 0
        '
        '_frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Left
        '
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 51)
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Left.Name = "_frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Left"
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 348)
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Right
        '
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(710, 51)
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Right.Name = "_frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Right"
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 348)
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Top
        '
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Top.Name = "_frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Top"
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(714, 51)
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Bottom
        '
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 399)
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Bottom.Name = "_frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Bottom"
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(714, 4)
        Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'frmAdminFoldersCustomEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(714, 403)
        Me.Controls.Add(Me.frmAdminFoldersCustomEdit_Fill_Panel)
        Me.Controls.Add(Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(714, 403)
        Me.Name = "frmAdminFoldersCustomEdit"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Custom Query Viewer"
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmAdminFoldersCustomEdit_Fill_Panel.ResumeLayout(False)
        Me.frmAdminFoldersCustomEdit_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lblQueryNote As System.Windows.Forms.Label
    Friend WithEvents txtNewQuery As System.Windows.Forms.TextBox
    Friend WithEvents lblNewQuery As System.Windows.Forms.Label
    Friend WithEvents lblOldQuery As System.Windows.Forms.Label
    Friend WithEvents txtOldQuery As System.Windows.Forms.TextBox
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmAdminFoldersCustomEdit_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminFoldersCustomEdit_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
