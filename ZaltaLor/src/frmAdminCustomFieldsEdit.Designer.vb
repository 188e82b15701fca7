<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdminCustomFieldsEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdminCustomFieldsEdit))
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.lblFieldLabel = New System.Windows.Forms.Label()
        Me.txtFieldLabel = New System.Windows.Forms.TextBox()
        Me.lblFieldCode = New System.Windows.Forms.Label()
        Me.txtFieldCode = New System.Windows.Forms.TextBox()
        Me.lblOrder = New System.Windows.Forms.Label()
        Me.txtOrder = New System.Windows.Forms.TextBox()
        Me.grpFieldType = New System.Windows.Forms.GroupBox()
        Me.cmdListItems = New System.Windows.Forms.Button()
        Me.lblTextLength = New System.Windows.Forms.Label()
        Me.lblFieldType = New System.Windows.Forms.Label()
        Me.cboFieldType = New System.Windows.Forms.ComboBox()
        Me.lblDateFormat = New System.Windows.Forms.Label()
        Me.cboDateFormat = New System.Windows.Forms.ComboBox()
        Me.txtTextLenght = New System.Windows.Forms.TextBox()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdPrev = New System.Windows.Forms.Button()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmAdminCustomFieldsEdit_Fill_Panel = New System.Windows.Forms.Panel()
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.grpFieldType.SuspendLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmAdminCustomFieldsEdit_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUpdate.Location = New System.Drawing.Point(121, 192)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(94, 23)
        Me.cmdUpdate.TabIndex = 47
        Me.cmdUpdate.Text = "&Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(221, 192)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 46
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'lblFieldLabel
        '
        Me.lblFieldLabel.AutoSize = True
        Me.lblFieldLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblFieldLabel.Location = New System.Drawing.Point(12, 18)
        Me.lblFieldLabel.Name = "lblFieldLabel"
        Me.lblFieldLabel.Size = New System.Drawing.Size(58, 13)
        Me.lblFieldLabel.TabIndex = 48
        Me.lblFieldLabel.Text = "Field Label"
        '
        'txtFieldLabel
        '
        Me.txtFieldLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFieldLabel.Location = New System.Drawing.Point(94, 15)
        Me.txtFieldLabel.Name = "txtFieldLabel"
        Me.txtFieldLabel.Size = New System.Drawing.Size(221, 20)
        Me.txtFieldLabel.TabIndex = 49
        '
        'lblFieldCode
        '
        Me.lblFieldCode.AutoSize = True
        Me.lblFieldCode.BackColor = System.Drawing.Color.Transparent
        Me.lblFieldCode.Location = New System.Drawing.Point(12, 44)
        Me.lblFieldCode.Name = "lblFieldCode"
        Me.lblFieldCode.Size = New System.Drawing.Size(57, 13)
        Me.lblFieldCode.TabIndex = 50
        Me.lblFieldCode.Text = "Field Code"
        '
        'txtFieldCode
        '
        Me.txtFieldCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFieldCode.Location = New System.Drawing.Point(94, 41)
        Me.txtFieldCode.Name = "txtFieldCode"
        Me.txtFieldCode.Size = New System.Drawing.Size(221, 20)
        Me.txtFieldCode.TabIndex = 51
        '
        'lblOrder
        '
        Me.lblOrder.AutoSize = True
        Me.lblOrder.BackColor = System.Drawing.Color.Transparent
        Me.lblOrder.Location = New System.Drawing.Point(13, 70)
        Me.lblOrder.Name = "lblOrder"
        Me.lblOrder.Size = New System.Drawing.Size(33, 13)
        Me.lblOrder.TabIndex = 52
        Me.lblOrder.Text = "Order"
        '
        'txtOrder
        '
        Me.txtOrder.Location = New System.Drawing.Point(94, 67)
        Me.txtOrder.Name = "txtOrder"
        Me.txtOrder.Size = New System.Drawing.Size(58, 20)
        Me.txtOrder.TabIndex = 53
        Me.txtOrder.Text = "0"
        Me.txtOrder.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'grpFieldType
        '
        Me.grpFieldType.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFieldType.BackColor = System.Drawing.Color.Transparent
        Me.grpFieldType.Controls.Add(Me.cmdListItems)
        Me.grpFieldType.Controls.Add(Me.lblTextLength)
        Me.grpFieldType.Controls.Add(Me.lblFieldType)
        Me.grpFieldType.Controls.Add(Me.cboFieldType)
        Me.grpFieldType.Controls.Add(Me.lblDateFormat)
        Me.grpFieldType.Controls.Add(Me.cboDateFormat)
        Me.grpFieldType.Controls.Add(Me.txtTextLenght)
        Me.grpFieldType.Location = New System.Drawing.Point(12, 93)
        Me.grpFieldType.Name = "grpFieldType"
        Me.grpFieldType.Size = New System.Drawing.Size(303, 93)
        Me.grpFieldType.TabIndex = 54
        Me.grpFieldType.TabStop = False
        Me.grpFieldType.Text = "Field Type"
        '
        'cmdListItems
        '
        Me.cmdListItems.Location = New System.Drawing.Point(82, 64)
        Me.cmdListItems.Name = "cmdListItems"
        Me.cmdListItems.Size = New System.Drawing.Size(94, 23)
        Me.cmdListItems.TabIndex = 6
        Me.cmdListItems.Text = "List Items"
        Me.cmdListItems.UseVisualStyleBackColor = True
        Me.cmdListItems.Visible = False
        '
        'lblTextLength
        '
        Me.lblTextLength.AutoSize = True
        Me.lblTextLength.BackColor = System.Drawing.Color.Transparent
        Me.lblTextLength.Location = New System.Drawing.Point(6, 69)
        Me.lblTextLength.Name = "lblTextLength"
        Me.lblTextLength.Size = New System.Drawing.Size(40, 13)
        Me.lblTextLength.TabIndex = 2
        Me.lblTextLength.Text = "Length"
        Me.lblTextLength.Visible = False
        '
        'lblFieldType
        '
        Me.lblFieldType.AutoSize = True
        Me.lblFieldType.BackColor = System.Drawing.Color.Transparent
        Me.lblFieldType.Location = New System.Drawing.Point(6, 22)
        Me.lblFieldType.Name = "lblFieldType"
        Me.lblFieldType.Size = New System.Drawing.Size(31, 13)
        Me.lblFieldType.TabIndex = 1
        Me.lblFieldType.Text = "Type"
        '
        'cboFieldType
        '
        Me.cboFieldType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFieldType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFieldType.FormattingEnabled = True
        Me.cboFieldType.Items.AddRange(New Object() {"CHECK", "TEXT", "LIST", "DATE"})
        Me.cboFieldType.Location = New System.Drawing.Point(82, 19)
        Me.cboFieldType.Name = "cboFieldType"
        Me.cboFieldType.Size = New System.Drawing.Size(215, 21)
        Me.cboFieldType.TabIndex = 0
        '
        'lblDateFormat
        '
        Me.lblDateFormat.AutoSize = True
        Me.lblDateFormat.Location = New System.Drawing.Point(6, 69)
        Me.lblDateFormat.Name = "lblDateFormat"
        Me.lblDateFormat.Size = New System.Drawing.Size(65, 13)
        Me.lblDateFormat.TabIndex = 4
        Me.lblDateFormat.Text = "Date Format"
        Me.lblDateFormat.Visible = False
        '
        'cboDateFormat
        '
        Me.cboDateFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDateFormat.FormattingEnabled = True
        Me.cboDateFormat.Items.AddRange(New Object() {"DATE", "TIME"})
        Me.cboDateFormat.Location = New System.Drawing.Point(82, 66)
        Me.cboDateFormat.Name = "cboDateFormat"
        Me.cboDateFormat.Size = New System.Drawing.Size(84, 21)
        Me.cboDateFormat.TabIndex = 7
        Me.cboDateFormat.Visible = False
        '
        'txtTextLenght
        '
        Me.txtTextLenght.Location = New System.Drawing.Point(82, 66)
        Me.txtTextLenght.Name = "txtTextLenght"
        Me.txtTextLenght.Size = New System.Drawing.Size(73, 20)
        Me.txtTextLenght.TabIndex = 3
        Me.txtTextLenght.Text = "150"
        Me.txtTextLenght.Visible = False
        '
        'cmdNext
        '
        Me.cmdNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNext.Location = New System.Drawing.Point(44, 192)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(23, 23)
        Me.cmdNext.TabIndex = 56
        Me.cmdNext.Text = ">"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'cmdPrev
        '
        Me.cmdPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPrev.Location = New System.Drawing.Point(15, 192)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(23, 23)
        Me.cmdPrev.TabIndex = 55
        Me.cmdPrev.Text = "<"
        Me.cmdPrev.UseVisualStyleBackColor = True
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.Ribbon.Visible = True
        '
        'frmAdminCustomFieldsEdit_Fill_Panel
        '
        Me.frmAdminCustomFieldsEdit_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmAdminCustomFieldsEdit_Fill_Panel.Controls.Add(Me.cmdPrev)
        Me.frmAdminCustomFieldsEdit_Fill_Panel.Controls.Add(Me.grpFieldType)
        Me.frmAdminCustomFieldsEdit_Fill_Panel.Controls.Add(Me.txtOrder)
        Me.frmAdminCustomFieldsEdit_Fill_Panel.Controls.Add(Me.lblOrder)
        Me.frmAdminCustomFieldsEdit_Fill_Panel.Controls.Add(Me.txtFieldCode)
        Me.frmAdminCustomFieldsEdit_Fill_Panel.Controls.Add(Me.lblFieldCode)
        Me.frmAdminCustomFieldsEdit_Fill_Panel.Controls.Add(Me.txtFieldLabel)
        Me.frmAdminCustomFieldsEdit_Fill_Panel.Controls.Add(Me.lblFieldLabel)
        Me.frmAdminCustomFieldsEdit_Fill_Panel.Controls.Add(Me.cmdUpdate)
        Me.frmAdminCustomFieldsEdit_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmAdminCustomFieldsEdit_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmAdminCustomFieldsEdit_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmAdminCustomFieldsEdit_Fill_Panel.Location = New System.Drawing.Point(4, 51)
        Me.frmAdminCustomFieldsEdit_Fill_Panel.Name = "frmAdminCustomFieldsEdit_Fill_Panel"
        Me.frmAdminCustomFieldsEdit_Fill_Panel.Size = New System.Drawing.Size(327, 227)
        Me.frmAdminCustomFieldsEdit_Fill_Panel.TabIndex = 0
        '
        '_frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Left
        '
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 51)
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Left.Name = "_frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Left"
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 227)
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Right
        '
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(331, 51)
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Right.Name = "_frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Right"
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 227)
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Top
        '
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Top.Name = "_frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Top"
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(335, 51)
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Bottom
        '
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 278)
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Bottom.Name = "_frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Bottom"
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(335, 4)
        Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'frmAdminCustomFieldsEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(335, 282)
        Me.Controls.Add(Me.frmAdminCustomFieldsEdit_Fill_Panel)
        Me.Controls.Add(Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(335, 282)
        Me.Name = "frmAdminCustomFieldsEdit"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Custom Field"
        Me.grpFieldType.ResumeLayout(False)
        Me.grpFieldType.PerformLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmAdminCustomFieldsEdit_Fill_Panel.ResumeLayout(False)
        Me.frmAdminCustomFieldsEdit_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lblFieldLabel As System.Windows.Forms.Label
    Friend WithEvents txtFieldLabel As System.Windows.Forms.TextBox
    Friend WithEvents lblFieldCode As System.Windows.Forms.Label
    Friend WithEvents txtFieldCode As System.Windows.Forms.TextBox
    Friend WithEvents lblOrder As System.Windows.Forms.Label
    Friend WithEvents txtOrder As System.Windows.Forms.TextBox
    Friend WithEvents grpFieldType As System.Windows.Forms.GroupBox
    Friend WithEvents lblFieldType As System.Windows.Forms.Label
    Friend WithEvents cboFieldType As System.Windows.Forms.ComboBox
    Friend WithEvents lblTextLength As System.Windows.Forms.Label
    Friend WithEvents txtTextLenght As System.Windows.Forms.TextBox
    Friend WithEvents lblDateFormat As System.Windows.Forms.Label
    Friend WithEvents cmdListItems As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrev As System.Windows.Forms.Button
    Friend WithEvents cboDateFormat As System.Windows.Forms.ComboBox
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmAdminCustomFieldsEdit_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminCustomFieldsEdit_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
