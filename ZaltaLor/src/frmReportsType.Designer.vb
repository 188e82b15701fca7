<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportsType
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportsType))
        Me.cmdOK = New System.Windows.Forms.Button
        Me.lblReportType = New System.Windows.Forms.Label
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.chkPublic = New System.Windows.Forms.CheckBox
        Me.editToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmReportsType_Fill_Panel = New System.Windows.Forms.Panel
        Me._frmReportsType_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmReportsType_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmReportsType_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmReportsType_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmReportsType_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOK.Location = New System.Drawing.Point(91, 61)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(94, 23)
        Me.cmdOK.TabIndex = 6
        Me.cmdOK.Text = "&OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'lblReportType
        '
        Me.lblReportType.AutoSize = True
        Me.lblReportType.BackColor = System.Drawing.Color.Transparent
        Me.lblReportType.Location = New System.Drawing.Point(12, 29)
        Me.lblReportType.Name = "lblReportType"
        Me.lblReportType.Size = New System.Drawing.Size(66, 13)
        Me.lblReportType.TabIndex = 7
        Me.lblReportType.Text = "Report Type"
        '
        'cboType
        '
        Me.cboType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.FormattingEnabled = True
        Me.cboType.Items.AddRange(New Object() {"List", "Distribution"})
        Me.cboType.Location = New System.Drawing.Point(91, 26)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(194, 21)
        Me.cboType.TabIndex = 8
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(191, 61)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(94, 23)
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'chkPublic
        '
        Me.chkPublic.AutoSize = True
        Me.chkPublic.BackColor = System.Drawing.Color.Transparent
        Me.chkPublic.Location = New System.Drawing.Point(91, 53)
        Me.chkPublic.Name = "chkPublic"
        Me.chkPublic.Size = New System.Drawing.Size(90, 17)
        Me.chkPublic.TabIndex = 10
        Me.chkPublic.Text = "Public Report"
        Me.chkPublic.UseVisualStyleBackColor = False
        '
        'editToolbar
        '
        Me.editToolbar.DesignerFlags = 1
        Me.editToolbar.DockWithinContainer = Me
        Me.editToolbar.Ribbon.Visible = True
        '
        'frmReportsType_Fill_Panel
        '
        Me.frmReportsType_Fill_Panel.Controls.Add(Me.chkPublic)
        Me.frmReportsType_Fill_Panel.Controls.Add(Me.cmdCancel)
        Me.frmReportsType_Fill_Panel.Controls.Add(Me.cboType)
        Me.frmReportsType_Fill_Panel.Controls.Add(Me.lblReportType)
        Me.frmReportsType_Fill_Panel.Controls.Add(Me.cmdOK)
        Me.frmReportsType_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmReportsType_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmReportsType_Fill_Panel.Location = New System.Drawing.Point(4, 51)
        Me.frmReportsType_Fill_Panel.Name = "frmReportsType_Fill_Panel"
        Me.frmReportsType_Fill_Panel.Size = New System.Drawing.Size(297, 96)
        Me.frmReportsType_Fill_Panel.TabIndex = 0
        '
        '_frmReportsType_Toolbars_Dock_Area_Left
        '
        Me._frmReportsType_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmReportsType_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmReportsType_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmReportsType_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmReportsType_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmReportsType_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 51)
        Me._frmReportsType_Toolbars_Dock_Area_Left.Name = "_frmReportsType_Toolbars_Dock_Area_Left"
        Me._frmReportsType_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 96)
        Me._frmReportsType_Toolbars_Dock_Area_Left.ToolbarsManager = Me.editToolbar
        '
        '_frmReportsType_Toolbars_Dock_Area_Right
        '
        Me._frmReportsType_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmReportsType_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmReportsType_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmReportsType_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmReportsType_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmReportsType_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(301, 51)
        Me._frmReportsType_Toolbars_Dock_Area_Right.Name = "_frmReportsType_Toolbars_Dock_Area_Right"
        Me._frmReportsType_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 96)
        Me._frmReportsType_Toolbars_Dock_Area_Right.ToolbarsManager = Me.editToolbar
        '
        '_frmReportsType_Toolbars_Dock_Area_Top
        '
        Me._frmReportsType_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmReportsType_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmReportsType_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmReportsType_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmReportsType_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmReportsType_Toolbars_Dock_Area_Top.Name = "_frmReportsType_Toolbars_Dock_Area_Top"
        Me._frmReportsType_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(305, 51)
        Me._frmReportsType_Toolbars_Dock_Area_Top.ToolbarsManager = Me.editToolbar
        '
        '_frmReportsType_Toolbars_Dock_Area_Bottom
        '
        Me._frmReportsType_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmReportsType_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmReportsType_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmReportsType_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmReportsType_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmReportsType_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 147)
        Me._frmReportsType_Toolbars_Dock_Area_Bottom.Name = "_frmReportsType_Toolbars_Dock_Area_Bottom"
        Me._frmReportsType_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(305, 4)
        Me._frmReportsType_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.editToolbar
        '
        'frmReportsType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(305, 151)
        Me.ControlBox = False
        Me.Controls.Add(Me.frmReportsType_Fill_Panel)
        Me.Controls.Add(Me._frmReportsType_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmReportsType_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmReportsType_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmReportsType_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(305, 151)
        Me.MinimumSize = New System.Drawing.Size(305, 151)
        Me.Name = "frmReportsType"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report Type..."
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmReportsType_Fill_Panel.ResumeLayout(False)
        Me.frmReportsType_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents lblReportType As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents chkPublic As System.Windows.Forms.CheckBox
    Friend WithEvents editToolbar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmReportsType_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmReportsType_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmReportsType_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmReportsType_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmReportsType_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
