<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssignTo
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
        Dim ToolBase1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim ToolBase1a As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim _Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAssignTo))
        Me.cboAssign = New System.Windows.Forms.ComboBox
        Me.lblAssignTo = New System.Windows.Forms.Label
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.editToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmAssignTo_Fill_Panel = New System.Windows.Forms.Panel
        Me._frmAssignTo_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAssignTo_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAssignTo_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAssignTo_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmAssignTo_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboAssign
        '
        Me.cboAssign.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAssign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAssign.FormattingEnabled = True
        Me.cboAssign.Location = New System.Drawing.Point(84, 33)
        Me.cboAssign.Name = "cboAssign"
        Me.cboAssign.Size = New System.Drawing.Size(243, 21)
        Me.cboAssign.TabIndex = 29
        '
        'lblAssignTo
        '
        Me.lblAssignTo.AutoSize = True
        Me.lblAssignTo.BackColor = System.Drawing.Color.Transparent
        Me.lblAssignTo.Location = New System.Drawing.Point(12, 36)
        Me.lblAssignTo.Name = "lblAssignTo"
        Me.lblAssignTo.Size = New System.Drawing.Size(54, 13)
        Me.lblAssignTo.TabIndex = 28
        Me.lblAssignTo.Text = "Assign To"
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOK.Location = New System.Drawing.Point(133, 71)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(94, 23)
        Me.cmdOK.TabIndex = 32
        Me.cmdOK.Text = "&OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(233, 71)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 31
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'editToolbar
        '
        Me.editToolbar.DesignerFlags = 1
        Me.editToolbar.DockWithinContainer = Me
        Me.editToolbar.Ribbon.ApplicationMenu.ToolAreaLeft.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ToolBase1})
        Me.editToolbar.Ribbon.Visible = True
        _Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        ToolBase1a.SharedProps.AppearancesLarge.Appearance = _Appearance1
        ToolBase1a.SharedProps.Caption = "Close"
        ToolBase1a.SharedProps.DescriptionOnMenu = "Close current window. No Assignment will be made."
        Me.editToolbar.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ToolBase1a})
        '
        'frmAssignTo_Fill_Panel
        '
        Me.frmAssignTo_Fill_Panel.Controls.Add(Me.cmdOK)
        Me.frmAssignTo_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmAssignTo_Fill_Panel.Controls.Add(Me.cboAssign)
        Me.frmAssignTo_Fill_Panel.Controls.Add(Me.lblAssignTo)
        Me.frmAssignTo_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmAssignTo_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmAssignTo_Fill_Panel.Location = New System.Drawing.Point(4, 51)
        Me.frmAssignTo_Fill_Panel.Name = "frmAssignTo_Fill_Panel"
        Me.frmAssignTo_Fill_Panel.Size = New System.Drawing.Size(339, 106)
        Me.frmAssignTo_Fill_Panel.TabIndex = 0
        '
        '_frmAssignTo_Toolbars_Dock_Area_Left
        '
        Me._frmAssignTo_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAssignTo_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAssignTo_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmAssignTo_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAssignTo_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmAssignTo_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 51)
        Me._frmAssignTo_Toolbars_Dock_Area_Left.Name = "_frmAssignTo_Toolbars_Dock_Area_Left"
        Me._frmAssignTo_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 106)
        Me._frmAssignTo_Toolbars_Dock_Area_Left.ToolbarsManager = Me.editToolbar
        '
        '_frmAssignTo_Toolbars_Dock_Area_Right
        '
        Me._frmAssignTo_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAssignTo_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAssignTo_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmAssignTo_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAssignTo_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmAssignTo_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(343, 51)
        Me._frmAssignTo_Toolbars_Dock_Area_Right.Name = "_frmAssignTo_Toolbars_Dock_Area_Right"
        Me._frmAssignTo_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 106)
        Me._frmAssignTo_Toolbars_Dock_Area_Right.ToolbarsManager = Me.editToolbar
        '
        '_frmAssignTo_Toolbars_Dock_Area_Top
        '
        Me._frmAssignTo_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAssignTo_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAssignTo_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmAssignTo_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAssignTo_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmAssignTo_Toolbars_Dock_Area_Top.Name = "_frmAssignTo_Toolbars_Dock_Area_Top"
        Me._frmAssignTo_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(347, 51)
        Me._frmAssignTo_Toolbars_Dock_Area_Top.ToolbarsManager = Me.editToolbar
        '
        '_frmAssignTo_Toolbars_Dock_Area_Bottom
        '
        Me._frmAssignTo_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAssignTo_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAssignTo_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmAssignTo_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAssignTo_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmAssignTo_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 157)
        Me._frmAssignTo_Toolbars_Dock_Area_Bottom.Name = "_frmAssignTo_Toolbars_Dock_Area_Bottom"
        Me._frmAssignTo_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(347, 4)
        Me._frmAssignTo_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.editToolbar
        '
        'frmAssignTo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(347, 161)
        Me.ControlBox = False
        Me.Controls.Add(Me.frmAssignTo_Fill_Panel)
        Me.Controls.Add(Me._frmAssignTo_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmAssignTo_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmAssignTo_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmAssignTo_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(634, 161)
        Me.MinimumSize = New System.Drawing.Size(347, 161)
        Me.Name = "frmAssignTo"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Assign To..."
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmAssignTo_Fill_Panel.ResumeLayout(False)
        Me.frmAssignTo_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboAssign As System.Windows.Forms.ComboBox
    Friend WithEvents lblAssignTo As System.Windows.Forms.Label
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents editToolbar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmAssignTo_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmAssignTo_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAssignTo_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAssignTo_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAssignTo_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
