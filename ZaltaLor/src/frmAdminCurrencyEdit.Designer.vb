<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdminCurrencyEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdminCurrencyEdit))
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdPrev = New System.Windows.Forms.Button()
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmAdminCurrencyEdit_Fill_Panel = New System.Windows.Forms.Panel()
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmAdminCurrencyEdit_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.Location = New System.Drawing.Point(73, 28)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(216, 20)
        Me.txtName.TabIndex = 0
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Location = New System.Drawing.Point(12, 31)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(35, 13)
        Me.lblName.TabIndex = 28
        Me.lblName.Text = "Name"
        '
        'chkActive
        '
        Me.chkActive.AutoSize = True
        Me.chkActive.BackColor = System.Drawing.Color.Transparent
        Me.chkActive.Checked = True
        Me.chkActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActive.Location = New System.Drawing.Point(73, 58)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(56, 17)
        Me.chkActive.TabIndex = 1
        Me.chkActive.Text = "Active"
        Me.chkActive.UseVisualStyleBackColor = False
        '
        'cmdNext
        '
        Me.cmdNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNext.Location = New System.Drawing.Point(37, 86)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(23, 23)
        Me.cmdNext.TabIndex = 3
        Me.cmdNext.Text = ">"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'cmdPrev
        '
        Me.cmdPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPrev.Location = New System.Drawing.Point(8, 86)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(23, 23)
        Me.cmdPrev.TabIndex = 2
        Me.cmdPrev.Text = "<"
        Me.cmdPrev.UseVisualStyleBackColor = True
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUpdate.Location = New System.Drawing.Point(95, 86)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(94, 23)
        Me.cmdUpdate.TabIndex = 4
        Me.cmdUpdate.Text = "&Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(195, 86)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 5
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.Ribbon.Visible = True
        '
        'frmAdminCurrencyEdit_Fill_Panel
        '
        Me.frmAdminCurrencyEdit_Fill_Panel.Controls.Add(Me.txtName)
        Me.frmAdminCurrencyEdit_Fill_Panel.Controls.Add(Me.lblName)
        Me.frmAdminCurrencyEdit_Fill_Panel.Controls.Add(Me.chkActive)
        Me.frmAdminCurrencyEdit_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmAdminCurrencyEdit_Fill_Panel.Controls.Add(Me.cmdPrev)
        Me.frmAdminCurrencyEdit_Fill_Panel.Controls.Add(Me.cmdUpdate)
        Me.frmAdminCurrencyEdit_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmAdminCurrencyEdit_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmAdminCurrencyEdit_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmAdminCurrencyEdit_Fill_Panel.Location = New System.Drawing.Point(4, 51)
        Me.frmAdminCurrencyEdit_Fill_Panel.Name = "frmAdminCurrencyEdit_Fill_Panel"
        Me.frmAdminCurrencyEdit_Fill_Panel.Size = New System.Drawing.Size(301, 121)
        Me.frmAdminCurrencyEdit_Fill_Panel.TabIndex = 0
        '
        '_frmAdminCurrencyEdit_Toolbars_Dock_Area_Left
        '
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 51)
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Left.Name = "_frmAdminCurrencyEdit_Toolbars_Dock_Area_Left"
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 121)
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminCurrencyEdit_Toolbars_Dock_Area_Right
        '
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(305, 51)
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Right.Name = "_frmAdminCurrencyEdit_Toolbars_Dock_Area_Right"
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 121)
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminCurrencyEdit_Toolbars_Dock_Area_Top
        '
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Top.Name = "_frmAdminCurrencyEdit_Toolbars_Dock_Area_Top"
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(309, 51)
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminCurrencyEdit_Toolbars_Dock_Area_Bottom
        '
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 172)
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Bottom.Name = "_frmAdminCurrencyEdit_Toolbars_Dock_Area_Bottom"
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(309, 4)
        Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'frmAdminCurrencyEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(309, 176)
        Me.Controls.Add(Me.frmAdminCurrencyEdit_Fill_Panel)
        Me.Controls.Add(Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmAdminCurrencyEdit_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(309, 176)
        Me.Name = "frmAdminCurrencyEdit"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Currency"
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmAdminCurrencyEdit_Fill_Panel.ResumeLayout(False)
        Me.frmAdminCurrencyEdit_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrev As System.Windows.Forms.Button
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmAdminCurrencyEdit_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmAdminCurrencyEdit_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminCurrencyEdit_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminCurrencyEdit_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminCurrencyEdit_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
