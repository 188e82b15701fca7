<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdminCustomFieldsListValues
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdminCustomFieldsListValues))
        Me.grpListvalues = New System.Windows.Forms.GroupBox()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdEdit = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.lvwListValues = New System.Windows.Forms.ListView()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmAdminCustomFieldsListValues_Fill_Panel = New System.Windows.Forms.Panel()
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.grpListvalues.SuspendLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmAdminCustomFieldsListValues_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpListvalues
        '
        Me.grpListvalues.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpListvalues.BackColor = System.Drawing.Color.Transparent
        Me.grpListvalues.Controls.Add(Me.cmdDelete)
        Me.grpListvalues.Controls.Add(Me.cmdEdit)
        Me.grpListvalues.Controls.Add(Me.cmdAdd)
        Me.grpListvalues.Controls.Add(Me.lvwListValues)
        Me.grpListvalues.Location = New System.Drawing.Point(12, 27)
        Me.grpListvalues.Name = "grpListvalues"
        Me.grpListvalues.Size = New System.Drawing.Size(412, 230)
        Me.grpListvalues.TabIndex = 21
        Me.grpListvalues.TabStop = False
        Me.grpListvalues.Text = "List Values"
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Location = New System.Drawing.Point(206, 201)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(94, 23)
        Me.cmdDelete.TabIndex = 21
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdEdit
        '
        Me.cmdEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdEdit.Location = New System.Drawing.Point(106, 201)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(94, 23)
        Me.cmdEdit.TabIndex = 20
        Me.cmdEdit.Text = "Edit"
        Me.cmdEdit.UseVisualStyleBackColor = True
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Location = New System.Drawing.Point(6, 201)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(94, 23)
        Me.cmdAdd.TabIndex = 19
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'lvwListValues
        '
        Me.lvwListValues.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwListValues.FullRowSelect = True
        Me.lvwListValues.HideSelection = False
        Me.lvwListValues.Location = New System.Drawing.Point(6, 19)
        Me.lvwListValues.Name = "lvwListValues"
        Me.lvwListValues.Size = New System.Drawing.Size(399, 176)
        Me.lvwListValues.TabIndex = 0
        Me.lvwListValues.UseCompatibleStateImageBehavior = False
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(330, 268)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 47
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.Ribbon.Visible = True
        '
        'frmAdminCustomFieldsListValues_Fill_Panel
        '
        Me.frmAdminCustomFieldsListValues_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmAdminCustomFieldsListValues_Fill_Panel.Controls.Add(Me.grpListvalues)
        Me.frmAdminCustomFieldsListValues_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmAdminCustomFieldsListValues_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmAdminCustomFieldsListValues_Fill_Panel.Location = New System.Drawing.Point(4, 51)
        Me.frmAdminCustomFieldsListValues_Fill_Panel.Name = "frmAdminCustomFieldsListValues_Fill_Panel"
        Me.frmAdminCustomFieldsListValues_Fill_Panel.Size = New System.Drawing.Size(437, 303)
        Me.frmAdminCustomFieldsListValues_Fill_Panel.TabIndex = 0
        '
        '_frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Left
        '
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 51)
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Left.Name = "_frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Left"
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 303)
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Right
        '
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(441, 51)
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Right.Name = "_frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Right"
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 303)
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Top
        '
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Top.Name = "_frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Top"
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(445, 51)
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Bottom
        '
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 354)
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Bottom.Name = "_frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Bottom"
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(445, 4)
        Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'frmAdminCustomFieldsListValues
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(445, 358)
        Me.Controls.Add(Me.frmAdminCustomFieldsListValues_Fill_Panel)
        Me.Controls.Add(Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(339, 299)
        Me.Name = "frmAdminCustomFieldsListValues"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Custom Field List Values"
        Me.grpListvalues.ResumeLayout(False)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmAdminCustomFieldsListValues_Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpListvalues As System.Windows.Forms.GroupBox
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdEdit As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents lvwListValues As System.Windows.Forms.ListView
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmAdminCustomFieldsListValues_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminCustomFieldsListValues_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
