<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdminCustomFieldsListValuesEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdminCustomFieldsListValuesEdit))
        Me.cmdNext = New System.Windows.Forms.Button
        Me.cmdPrev = New System.Windows.Forms.Button
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtOrderValue = New System.Windows.Forms.TextBox
        Me.lblOrder = New System.Windows.Forms.Label
        Me.txtValue = New System.Windows.Forms.TextBox
        Me.lblValue = New System.Windows.Forms.Label
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmAdminCustomFieldsListValuesEdit_Fill_Panel = New System.Windows.Forms.Panel
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmAdminCustomFieldsListValuesEdit_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdNext
        '
        Me.cmdNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNext.Location = New System.Drawing.Point(43, 87)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(23, 23)
        Me.cmdNext.TabIndex = 32
        Me.cmdNext.Text = ">"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'cmdPrev
        '
        Me.cmdPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPrev.Location = New System.Drawing.Point(14, 87)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(23, 23)
        Me.cmdPrev.TabIndex = 31
        Me.cmdPrev.Text = "<"
        Me.cmdPrev.UseVisualStyleBackColor = True
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUpdate.Location = New System.Drawing.Point(144, 87)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(94, 23)
        Me.cmdUpdate.TabIndex = 30
        Me.cmdUpdate.Text = "&Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(244, 87)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 29
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(170, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "* Used for sorting the values"
        '
        'txtOrderValue
        '
        Me.txtOrderValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOrderValue.Location = New System.Drawing.Point(80, 52)
        Me.txtOrderValue.Name = "txtOrderValue"
        Me.txtOrderValue.Size = New System.Drawing.Size(84, 20)
        Me.txtOrderValue.TabIndex = 27
        Me.txtOrderValue.Text = "0"
        Me.txtOrderValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblOrder
        '
        Me.lblOrder.AutoSize = True
        Me.lblOrder.BackColor = System.Drawing.Color.Transparent
        Me.lblOrder.Location = New System.Drawing.Point(12, 55)
        Me.lblOrder.Name = "lblOrder"
        Me.lblOrder.Size = New System.Drawing.Size(63, 13)
        Me.lblOrder.TabIndex = 26
        Me.lblOrder.Text = "Order Value"
        '
        'txtValue
        '
        Me.txtValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtValue.Location = New System.Drawing.Point(80, 23)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(258, 20)
        Me.txtValue.TabIndex = 25
        '
        'lblValue
        '
        Me.lblValue.AutoSize = True
        Me.lblValue.BackColor = System.Drawing.Color.Transparent
        Me.lblValue.Location = New System.Drawing.Point(12, 26)
        Me.lblValue.Name = "lblValue"
        Me.lblValue.Size = New System.Drawing.Size(34, 13)
        Me.lblValue.TabIndex = 24
        Me.lblValue.Text = "Value"
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.Ribbon.Visible = True
        '
        'frmAdminCustomFieldsListValuesEdit_Fill_Panel
        '
        Me.frmAdminCustomFieldsListValuesEdit_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmAdminCustomFieldsListValuesEdit_Fill_Panel.Controls.Add(Me.cmdPrev)
        Me.frmAdminCustomFieldsListValuesEdit_Fill_Panel.Controls.Add(Me.cmdUpdate)
        Me.frmAdminCustomFieldsListValuesEdit_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmAdminCustomFieldsListValuesEdit_Fill_Panel.Controls.Add(Me.Label1)
        Me.frmAdminCustomFieldsListValuesEdit_Fill_Panel.Controls.Add(Me.txtOrderValue)
        Me.frmAdminCustomFieldsListValuesEdit_Fill_Panel.Controls.Add(Me.lblOrder)
        Me.frmAdminCustomFieldsListValuesEdit_Fill_Panel.Controls.Add(Me.txtValue)
        Me.frmAdminCustomFieldsListValuesEdit_Fill_Panel.Controls.Add(Me.lblValue)
        Me.frmAdminCustomFieldsListValuesEdit_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmAdminCustomFieldsListValuesEdit_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmAdminCustomFieldsListValuesEdit_Fill_Panel.Location = New System.Drawing.Point(4, 51)
        Me.frmAdminCustomFieldsListValuesEdit_Fill_Panel.Name = "frmAdminCustomFieldsListValuesEdit_Fill_Panel"
        Me.frmAdminCustomFieldsListValuesEdit_Fill_Panel.Size = New System.Drawing.Size(350, 122)
        Me.frmAdminCustomFieldsListValuesEdit_Fill_Panel.TabIndex = 0
        '
        '_frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Left
        '
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 51)
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Left.Name = "_frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Left"
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 122)
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Right
        '
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(354, 51)
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Right.Name = "_frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Right"
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 122)
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Top
        '
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Top.Name = "_frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Top"
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(358, 51)
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Bottom
        '
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 173)
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Bottom.Name = "_frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Bottom"
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(358, 4)
        Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'frmAdminCustomFieldsListValuesEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(358, 177)
        Me.Controls.Add(Me.frmAdminCustomFieldsListValuesEdit_Fill_Panel)
        Me.Controls.Add(Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(358, 177)
        Me.Name = "frmAdminCustomFieldsListValuesEdit"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "List Value Item"
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmAdminCustomFieldsListValuesEdit_Fill_Panel.ResumeLayout(False)
        Me.frmAdminCustomFieldsListValuesEdit_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrev As System.Windows.Forms.Button
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtOrderValue As System.Windows.Forms.TextBox
    Friend WithEvents lblOrder As System.Windows.Forms.Label
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents lblValue As System.Windows.Forms.Label
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmAdminCustomFieldsListValuesEdit_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminCustomFieldsListValuesEdit_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
