<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalesOppPromote
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call

    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalesOppPromote))
        Me.cmdPromote = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.dtpCloseDate = New System.Windows.Forms.DateTimePicker()
        Me.lblCloseDate = New System.Windows.Forms.Label()
        Me.lblClearStatus = New System.Windows.Forms.LinkLabel()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblStatusReason = New System.Windows.Forms.Label()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.txtReason = New System.Windows.Forms.TextBox()
        Me.optSusp = New System.Windows.Forms.RadioButton()
        Me.optLost = New System.Windows.Forms.RadioButton()
        Me.optWon = New System.Windows.Forms.RadioButton()
        Me.editToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmSalesOppPromote_Fill_Panel = New System.Windows.Forms.Panel()
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmSalesOppPromote_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdPromote
        '
        Me.cmdPromote.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPromote.Location = New System.Drawing.Point(155, 170)
        Me.cmdPromote.Name = "cmdPromote"
        Me.cmdPromote.Size = New System.Drawing.Size(94, 23)
        Me.cmdPromote.TabIndex = 19
        Me.cmdPromote.Text = "&Yes"
        Me.cmdPromote.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(255, 170)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 18
        Me.cmdClose.Text = "&No"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'dtpCloseDate
        '
        Me.dtpCloseDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpCloseDate.Location = New System.Drawing.Point(90, 119)
        Me.dtpCloseDate.Name = "dtpCloseDate"
        Me.dtpCloseDate.Size = New System.Drawing.Size(172, 20)
        Me.dtpCloseDate.TabIndex = 45
        '
        'lblCloseDate
        '
        Me.lblCloseDate.AutoSize = True
        Me.lblCloseDate.BackColor = System.Drawing.Color.Transparent
        Me.lblCloseDate.Location = New System.Drawing.Point(17, 123)
        Me.lblCloseDate.Name = "lblCloseDate"
        Me.lblCloseDate.Size = New System.Drawing.Size(67, 13)
        Me.lblCloseDate.TabIndex = 44
        Me.lblCloseDate.Text = "Closing Date"
        '
        'lblClearStatus
        '
        Me.lblClearStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblClearStatus.AutoSize = True
        Me.lblClearStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblClearStatus.Location = New System.Drawing.Point(270, 27)
        Me.lblClearStatus.Name = "lblClearStatus"
        Me.lblClearStatus.Size = New System.Drawing.Size(68, 13)
        Me.lblClearStatus.TabIndex = 6
        Me.lblClearStatus.TabStop = True
        Me.lblClearStatus.Text = "Reset Status"
        '
        'cboStatus
        '
        Me.cboStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Location = New System.Drawing.Point(90, 92)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(172, 21)
        Me.cboStatus.TabIndex = 43
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Location = New System.Drawing.Point(17, 97)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(37, 13)
        Me.lblStatus.TabIndex = 42
        Me.lblStatus.Text = "Status"
        '
        'lblStatusReason
        '
        Me.lblStatusReason.AutoSize = True
        Me.lblStatusReason.BackColor = System.Drawing.Color.Transparent
        Me.lblStatusReason.Location = New System.Drawing.Point(17, 59)
        Me.lblStatusReason.Name = "lblStatusReason"
        Me.lblStatusReason.Size = New System.Drawing.Size(44, 13)
        Me.lblStatusReason.TabIndex = 5
        Me.lblStatusReason.Text = "Reason"
        Me.lblStatusReason.Visible = False
        '
        'chkActive
        '
        Me.chkActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkActive.AutoSize = True
        Me.chkActive.BackColor = System.Drawing.Color.Transparent
        Me.chkActive.Checked = True
        Me.chkActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActive.Location = New System.Drawing.Point(273, 94)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(56, 17)
        Me.chkActive.TabIndex = 36
        Me.chkActive.Text = "Active"
        Me.chkActive.UseVisualStyleBackColor = False
        '
        'txtReason
        '
        Me.txtReason.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReason.Location = New System.Drawing.Point(90, 56)
        Me.txtReason.Name = "txtReason"
        Me.txtReason.Size = New System.Drawing.Size(248, 20)
        Me.txtReason.TabIndex = 4
        Me.txtReason.Visible = False
        '
        'optSusp
        '
        Me.optSusp.AutoSize = True
        Me.optSusp.BackColor = System.Drawing.Color.Transparent
        Me.optSusp.Location = New System.Drawing.Point(135, 25)
        Me.optSusp.Name = "optSusp"
        Me.optSusp.Size = New System.Drawing.Size(79, 17)
        Me.optSusp.TabIndex = 3
        Me.optSusp.TabStop = True
        Me.optSusp.Text = "Suspended"
        Me.optSusp.UseVisualStyleBackColor = False
        '
        'optLost
        '
        Me.optLost.AutoSize = True
        Me.optLost.BackColor = System.Drawing.Color.Transparent
        Me.optLost.Location = New System.Drawing.Point(75, 25)
        Me.optLost.Name = "optLost"
        Me.optLost.Size = New System.Drawing.Size(45, 17)
        Me.optLost.TabIndex = 2
        Me.optLost.TabStop = True
        Me.optLost.Text = "Lost"
        Me.optLost.UseVisualStyleBackColor = False
        '
        'optWon
        '
        Me.optWon.AutoSize = True
        Me.optWon.BackColor = System.Drawing.Color.Transparent
        Me.optWon.Location = New System.Drawing.Point(17, 25)
        Me.optWon.Name = "optWon"
        Me.optWon.Size = New System.Drawing.Size(48, 17)
        Me.optWon.TabIndex = 1
        Me.optWon.TabStop = True
        Me.optWon.Text = "Won"
        Me.optWon.UseVisualStyleBackColor = False
        '
        'editToolbar
        '
        Me.editToolbar.DesignerFlags = 1
        Me.editToolbar.DockWithinContainer = Me
        Me.editToolbar.Ribbon.Visible = True
        '
        'frmSalesOppPromote_Fill_Panel
        '
        Me.frmSalesOppPromote_Fill_Panel.Controls.Add(Me.dtpCloseDate)
        Me.frmSalesOppPromote_Fill_Panel.Controls.Add(Me.lblCloseDate)
        Me.frmSalesOppPromote_Fill_Panel.Controls.Add(Me.cboStatus)
        Me.frmSalesOppPromote_Fill_Panel.Controls.Add(Me.cmdPromote)
        Me.frmSalesOppPromote_Fill_Panel.Controls.Add(Me.lblStatus)
        Me.frmSalesOppPromote_Fill_Panel.Controls.Add(Me.lblClearStatus)
        Me.frmSalesOppPromote_Fill_Panel.Controls.Add(Me.chkActive)
        Me.frmSalesOppPromote_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmSalesOppPromote_Fill_Panel.Controls.Add(Me.txtReason)
        Me.frmSalesOppPromote_Fill_Panel.Controls.Add(Me.optWon)
        Me.frmSalesOppPromote_Fill_Panel.Controls.Add(Me.lblStatusReason)
        Me.frmSalesOppPromote_Fill_Panel.Controls.Add(Me.optLost)
        Me.frmSalesOppPromote_Fill_Panel.Controls.Add(Me.optSusp)
        Me.frmSalesOppPromote_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmSalesOppPromote_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmSalesOppPromote_Fill_Panel.Location = New System.Drawing.Point(4, 51)
        Me.frmSalesOppPromote_Fill_Panel.Name = "frmSalesOppPromote_Fill_Panel"
        Me.frmSalesOppPromote_Fill_Panel.Size = New System.Drawing.Size(360, 205)
        Me.frmSalesOppPromote_Fill_Panel.TabIndex = 0
        '
        '_frmSalesOppPromote_Toolbars_Dock_Area_Left
        '
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 51)
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Left.Name = "_frmSalesOppPromote_Toolbars_Dock_Area_Left"
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 205)
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Left.ToolbarsManager = Me.editToolbar
        '
        '_frmSalesOppPromote_Toolbars_Dock_Area_Right
        '
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(364, 51)
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Right.Name = "_frmSalesOppPromote_Toolbars_Dock_Area_Right"
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 205)
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Right.ToolbarsManager = Me.editToolbar
        '
        '_frmSalesOppPromote_Toolbars_Dock_Area_Top
        '
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Top.Name = "_frmSalesOppPromote_Toolbars_Dock_Area_Top"
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(368, 51)
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Top.ToolbarsManager = Me.editToolbar
        '
        '_frmSalesOppPromote_Toolbars_Dock_Area_Bottom
        '
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 256)
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Bottom.Name = "_frmSalesOppPromote_Toolbars_Dock_Area_Bottom"
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(368, 4)
        Me._frmSalesOppPromote_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.editToolbar
        '
        'frmSalesOppPromote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(368, 260)
        Me.ControlBox = False
        Me.Controls.Add(Me.frmSalesOppPromote_Fill_Panel)
        Me.Controls.Add(Me._frmSalesOppPromote_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmSalesOppPromote_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmSalesOppPromote_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmSalesOppPromote_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(368, 260)
        Me.Name = "frmSalesOppPromote"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Promote Opportunity to Account"
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmSalesOppPromote_Fill_Panel.ResumeLayout(False)
        Me.frmSalesOppPromote_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdPromote As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lblClearStatus As System.Windows.Forms.LinkLabel
    Friend WithEvents lblStatusReason As System.Windows.Forms.Label
    Friend WithEvents txtReason As System.Windows.Forms.TextBox
    Friend WithEvents optSusp As System.Windows.Forms.RadioButton
    Friend WithEvents optLost As System.Windows.Forms.RadioButton
    Friend WithEvents optWon As System.Windows.Forms.RadioButton
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents dtpCloseDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCloseDate As System.Windows.Forms.Label
	Friend WithEvents editToolbar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
	Friend WithEvents frmSalesOppPromote_Fill_Panel As System.Windows.Forms.Panel
	Friend WithEvents _frmSalesOppPromote_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
	Friend WithEvents _frmSalesOppPromote_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
	Friend WithEvents _frmSalesOppPromote_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
	Friend WithEvents _frmSalesOppPromote_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
#End Region 
End Class
