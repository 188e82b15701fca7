<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSupportCaseGoTo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSupportCaseGoTo))
        Me.lblSearch = New System.Windows.Forms.Label
        Me.optCaseID = New System.Windows.Forms.RadioButton
        Me.cmdSearch = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.txtSearch = New System.Windows.Forms.ComboBox
        Me.editToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmSupportCaseGoTo_Fill_Panel = New System.Windows.Forms.Panel
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmSupportCaseGoTo_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblSearch
        '
        Me.lblSearch.AutoSize = True
        Me.lblSearch.BackColor = System.Drawing.Color.Transparent
        Me.lblSearch.Location = New System.Drawing.Point(12, 26)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(41, 13)
        Me.lblSearch.TabIndex = 0
        Me.lblSearch.Text = "Search"
        '
        'optCaseID
        '
        Me.optCaseID.AutoSize = True
        Me.optCaseID.BackColor = System.Drawing.Color.Transparent
        Me.optCaseID.Checked = True
        Me.optCaseID.Location = New System.Drawing.Point(85, 62)
        Me.optCaseID.Name = "optCaseID"
        Me.optCaseID.Size = New System.Drawing.Size(89, 17)
        Me.optCaseID.TabIndex = 2
        Me.optCaseID.TabStop = True
        Me.optCaseID.Text = "Case Number"
        Me.optCaseID.UseVisualStyleBackColor = False
        '
        'cmdSearch
        '
        Me.cmdSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSearch.Location = New System.Drawing.Point(132, 82)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(94, 23)
        Me.cmdSearch.TabIndex = 39
        Me.cmdSearch.Text = "&Go To"
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(232, 82)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 38
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtSearch.FormattingEnabled = True
        Me.txtSearch.Location = New System.Drawing.Point(85, 23)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(241, 21)
        Me.txtSearch.TabIndex = 40
        '
        'editToolbar
        '
        Me.editToolbar.DesignerFlags = 1
        Me.editToolbar.DockWithinContainer = Me
        Me.editToolbar.Ribbon.Visible = True
        '
        'frmSupportCaseGoTo_Fill_Panel
        '
        Me.frmSupportCaseGoTo_Fill_Panel.Controls.Add(Me.txtSearch)
        Me.frmSupportCaseGoTo_Fill_Panel.Controls.Add(Me.cmdSearch)
        Me.frmSupportCaseGoTo_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmSupportCaseGoTo_Fill_Panel.Controls.Add(Me.optCaseID)
        Me.frmSupportCaseGoTo_Fill_Panel.Controls.Add(Me.lblSearch)
        Me.frmSupportCaseGoTo_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmSupportCaseGoTo_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmSupportCaseGoTo_Fill_Panel.Location = New System.Drawing.Point(4, 51)
        Me.frmSupportCaseGoTo_Fill_Panel.Name = "frmSupportCaseGoTo_Fill_Panel"
        Me.frmSupportCaseGoTo_Fill_Panel.Size = New System.Drawing.Size(338, 117)
        Me.frmSupportCaseGoTo_Fill_Panel.TabIndex = 0
        '
        '_frmSupportCaseGoTo_Toolbars_Dock_Area_Left
        '
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 51)
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Left.Name = "_frmSupportCaseGoTo_Toolbars_Dock_Area_Left"
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 117)
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Left.ToolbarsManager = Me.editToolbar
        '
        '_frmSupportCaseGoTo_Toolbars_Dock_Area_Right
        '
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(342, 51)
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Right.Name = "_frmSupportCaseGoTo_Toolbars_Dock_Area_Right"
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 117)
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Right.ToolbarsManager = Me.editToolbar
        '
        '_frmSupportCaseGoTo_Toolbars_Dock_Area_Top
        '
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Top.Name = "_frmSupportCaseGoTo_Toolbars_Dock_Area_Top"
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(346, 51)
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Top.ToolbarsManager = Me.editToolbar
        '
        '_frmSupportCaseGoTo_Toolbars_Dock_Area_Bottom
        '
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 168)
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Bottom.Name = "_frmSupportCaseGoTo_Toolbars_Dock_Area_Bottom"
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(346, 4)
        Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.editToolbar
        '
        'frmSupportCaseGoTo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(346, 172)
        Me.ControlBox = False
        Me.Controls.Add(Me.frmSupportCaseGoTo_Fill_Panel)
        Me.Controls.Add(Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmSupportCaseGoTo_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(346, 172)
        Me.Name = "frmSupportCaseGoTo"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Go To Case"
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmSupportCaseGoTo_Fill_Panel.ResumeLayout(False)
        Me.frmSupportCaseGoTo_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblSearch As System.Windows.Forms.Label
    Friend WithEvents optCaseID As System.Windows.Forms.RadioButton
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.ComboBox
    Friend WithEvents editToolbar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmSupportCaseGoTo_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmSupportCaseGoTo_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmSupportCaseGoTo_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmSupportCaseGoTo_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmSupportCaseGoTo_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
