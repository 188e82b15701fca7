<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConnection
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConnection))
        Me.txtPort = New System.Windows.Forms.TextBox()
        Me.txtIP = New System.Windows.Forms.TextBox()
        Me.lblPort = New System.Windows.Forms.Label()
        Me.lblIP = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.editToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmConnection_Fill_Panel = New System.Windows.Forms.Panel()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me._frmConnection_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmConnection_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmConnection_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmConnection_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmConnection_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtPort
        '
        Me.txtPort.Location = New System.Drawing.Point(101, 62)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(41, 20)
        Me.txtPort.TabIndex = 1
        Me.txtPort.Text = "8110"
        Me.txtPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIP
        '
        Me.txtIP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIP.Location = New System.Drawing.Point(101, 29)
        Me.txtIP.Name = "txtIP"
        Me.txtIP.Size = New System.Drawing.Size(193, 20)
        Me.txtIP.TabIndex = 0
        Me.txtIP.Text = "127.0.0.1"
        '
        'lblPort
        '
        Me.lblPort.BackColor = System.Drawing.Color.Transparent
        Me.lblPort.Location = New System.Drawing.Point(14, 59)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(70, 23)
        Me.lblPort.TabIndex = 9
        Me.lblPort.Text = "&Port"
        Me.lblPort.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIP
        '
        Me.lblIP.BackColor = System.Drawing.Color.Transparent
        Me.lblIP.Location = New System.Drawing.Point(14, 27)
        Me.lblIP.Name = "lblIP"
        Me.lblIP.Size = New System.Drawing.Size(93, 23)
        Me.lblIP.TabIndex = 7
        Me.lblIP.Text = "&Server Address"
        Me.lblIP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(191, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "*Default port is 8110"
        '
        'editToolbar
        '
        Me.editToolbar.DesignerFlags = 1
        Me.editToolbar.DockWithinContainer = Me
        Me.editToolbar.Ribbon.Visible = True
        '
        'frmConnection_Fill_Panel
        '
        Me.frmConnection_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmConnection_Fill_Panel.Controls.Add(Me.cmdSave)
        Me.frmConnection_Fill_Panel.Controls.Add(Me.Label1)
        Me.frmConnection_Fill_Panel.Controls.Add(Me.txtPort)
        Me.frmConnection_Fill_Panel.Controls.Add(Me.txtIP)
        Me.frmConnection_Fill_Panel.Controls.Add(Me.lblPort)
        Me.frmConnection_Fill_Panel.Controls.Add(Me.lblIP)
        Me.frmConnection_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmConnection_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmConnection_Fill_Panel.Location = New System.Drawing.Point(4, 51)
        Me.frmConnection_Fill_Panel.Name = "frmConnection_Fill_Panel"
        Me.frmConnection_Fill_Panel.Size = New System.Drawing.Size(310, 142)
        Me.frmConnection_Fill_Panel.TabIndex = 0
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(200, 101)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 13
        Me.cmdClose.Text = "Cancel"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(100, 101)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(94, 23)
        Me.cmdSave.TabIndex = 12
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        '_frmConnection_Toolbars_Dock_Area_Left
        '
        Me._frmConnection_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmConnection_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmConnection_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmConnection_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmConnection_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmConnection_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 51)
        Me._frmConnection_Toolbars_Dock_Area_Left.Name = "_frmConnection_Toolbars_Dock_Area_Left"
        Me._frmConnection_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 142)
        Me._frmConnection_Toolbars_Dock_Area_Left.ToolbarsManager = Me.editToolbar
        '
        '_frmConnection_Toolbars_Dock_Area_Right
        '
        Me._frmConnection_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmConnection_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmConnection_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmConnection_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmConnection_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmConnection_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(314, 51)
        Me._frmConnection_Toolbars_Dock_Area_Right.Name = "_frmConnection_Toolbars_Dock_Area_Right"
        Me._frmConnection_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 142)
        Me._frmConnection_Toolbars_Dock_Area_Right.ToolbarsManager = Me.editToolbar
        '
        '_frmConnection_Toolbars_Dock_Area_Top
        '
        Me._frmConnection_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmConnection_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmConnection_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmConnection_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmConnection_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmConnection_Toolbars_Dock_Area_Top.Name = "_frmConnection_Toolbars_Dock_Area_Top"
        Me._frmConnection_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(318, 51)
        Me._frmConnection_Toolbars_Dock_Area_Top.ToolbarsManager = Me.editToolbar
        '
        '_frmConnection_Toolbars_Dock_Area_Bottom
        '
        Me._frmConnection_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmConnection_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmConnection_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmConnection_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmConnection_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmConnection_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 193)
        Me._frmConnection_Toolbars_Dock_Area_Bottom.Name = "_frmConnection_Toolbars_Dock_Area_Bottom"
        Me._frmConnection_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(318, 4)
        Me._frmConnection_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.editToolbar
        '
        'frmConnection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(318, 197)
        Me.ControlBox = False
        Me.Controls.Add(Me.frmConnection_Fill_Panel)
        Me.Controls.Add(Me._frmConnection_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmConnection_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmConnection_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmConnection_Toolbars_Dock_Area_Bottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(318, 197)
        Me.MinimumSize = New System.Drawing.Size(318, 197)
        Me.Name = "frmConnection"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Server Connection"
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmConnection_Fill_Panel.ResumeLayout(False)
        Me.frmConnection_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents txtIP As System.Windows.Forms.TextBox
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents lblIP As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents editToolbar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmConnection_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmConnection_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmConnection_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmConnection_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmConnection_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
