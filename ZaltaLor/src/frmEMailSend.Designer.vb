<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEMailSend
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim RibbonTab1 As Infragistics.Win.UltraWinToolbars.RibbonTab = New Infragistics.Win.UltraWinToolbars.RibbonTab("Events", "Events")
        Dim RibbonGroup1 As Infragistics.Win.UltraWinToolbars.RibbonGroup = New Infragistics.Win.UltraWinToolbars.RibbonGroup("Actions", "Actions")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Send")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("E-Mail Templates")
        Dim RibbonGroup2 As Infragistics.Win.UltraWinToolbars.RibbonGroup = New Infragistics.Win.UltraWinToolbars.RibbonGroup("Spell Check", "Spell Check")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Spelling")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Send")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("E-Mail Templates")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Spelling")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Subject")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Body")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Subject")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Body")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEMailSend))
        Me.cmdTo = New System.Windows.Forms.Button
        Me.txtTo = New System.Windows.Forms.TextBox
        Me.cmdCC = New System.Windows.Forms.Button
        Me.cmdBCC = New System.Windows.Forms.Button
        Me.txtCC = New System.Windows.Forms.TextBox
        Me.txtBCC = New System.Windows.Forms.TextBox
        Me.lblSubject = New System.Windows.Forms.Label
        Me.txtSubject = New System.Windows.Forms.TextBox
        Me.txtBody = New System.Windows.Forms.TextBox
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel
        Me.editToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmEMailSend_Fill_Panel = New System.Windows.Forms.Panel
        Me.optJaldetiaServer = New System.Windows.Forms.RadioButton
        Me.optOutlook = New System.Windows.Forms.RadioButton
        Me._frmEMailSend_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmEMailSend_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmEMailSend_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmEMailSend_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmEMailSend_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdTo
        '
        Me.cmdTo.AutoSize = True
        Me.cmdTo.BackColor = System.Drawing.Color.Transparent
        Me.cmdTo.FlatAppearance.BorderSize = 0
        Me.cmdTo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTo.Location = New System.Drawing.Point(6, 37)
        Me.cmdTo.Name = "cmdTo"
        Me.cmdTo.Size = New System.Drawing.Size(69, 23)
        Me.cmdTo.TabIndex = 28
        Me.cmdTo.Text = "To..."
        Me.cmdTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdTo.UseVisualStyleBackColor = False
        '
        'txtTo
        '
        Me.txtTo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTo.Location = New System.Drawing.Point(80, 39)
        Me.txtTo.Name = "txtTo"
        Me.txtTo.Size = New System.Drawing.Size(599, 20)
        Me.txtTo.TabIndex = 29
        '
        'cmdCC
        '
        Me.cmdCC.AutoSize = True
        Me.cmdCC.BackColor = System.Drawing.Color.Transparent
        Me.cmdCC.FlatAppearance.BorderSize = 0
        Me.cmdCC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCC.Location = New System.Drawing.Point(6, 63)
        Me.cmdCC.Name = "cmdCC"
        Me.cmdCC.Size = New System.Drawing.Size(69, 23)
        Me.cmdCC.TabIndex = 30
        Me.cmdCC.Text = "CC..."
        Me.cmdCC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCC.UseVisualStyleBackColor = False
        '
        'cmdBCC
        '
        Me.cmdBCC.AutoSize = True
        Me.cmdBCC.BackColor = System.Drawing.Color.Transparent
        Me.cmdBCC.FlatAppearance.BorderSize = 0
        Me.cmdBCC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBCC.Location = New System.Drawing.Point(6, 89)
        Me.cmdBCC.Name = "cmdBCC"
        Me.cmdBCC.Size = New System.Drawing.Size(69, 23)
        Me.cmdBCC.TabIndex = 31
        Me.cmdBCC.Text = "BCC..."
        Me.cmdBCC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBCC.UseVisualStyleBackColor = False
        '
        'txtCC
        '
        Me.txtCC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCC.Location = New System.Drawing.Point(80, 65)
        Me.txtCC.Name = "txtCC"
        Me.txtCC.Size = New System.Drawing.Size(599, 20)
        Me.txtCC.TabIndex = 32
        '
        'txtBCC
        '
        Me.txtBCC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBCC.Location = New System.Drawing.Point(80, 91)
        Me.txtBCC.Name = "txtBCC"
        Me.txtBCC.Size = New System.Drawing.Size(599, 20)
        Me.txtBCC.TabIndex = 33
        '
        'lblSubject
        '
        Me.lblSubject.AutoSize = True
        Me.lblSubject.BackColor = System.Drawing.Color.Transparent
        Me.lblSubject.Location = New System.Drawing.Point(8, 120)
        Me.lblSubject.Name = "lblSubject"
        Me.lblSubject.Size = New System.Drawing.Size(52, 13)
        Me.lblSubject.TabIndex = 34
        Me.lblSubject.Text = "Subject..."
        '
        'txtSubject
        '
        Me.txtSubject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSubject.Location = New System.Drawing.Point(80, 117)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(599, 20)
        Me.txtSubject.TabIndex = 35
        '
        'txtBody
        '
        Me.txtBody.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBody.Location = New System.Drawing.Point(6, 143)
        Me.txtBody.Multiline = True
        Me.txtBody.Name = "txtBody"
        Me.txtBody.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtBody.Size = New System.Drawing.Size(863, 281)
        Me.txtBody.TabIndex = 36
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(174, Byte), Integer))
        Appearance1.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance1.ForeColor = System.Drawing.SystemColors.HighlightText
        Appearance1.TextHAlignAsString = "Left"
        Me.lblStatus.Appearance = Appearance1
        Me.lblStatus.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(11, 6)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(858, 23)
        Me.lblStatus.TabIndex = 39
        Me.lblStatus.WrapText = False
        '
        'editToolbar
        '
        Me.editToolbar.DesignerFlags = 1
        Me.editToolbar.DockWithinContainer = Me
        Me.editToolbar.Ribbon.ApplicationMenu.ToolAreaLeft.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1})
        RibbonGroup1.Key = "Actions"
        ButtonTool2.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        ButtonTool3.InstanceProps.IsFirstInGroup = True
        ButtonTool3.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        RibbonGroup1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2, ButtonTool3})
        RibbonGroup2.Key = "Spell Check"
        PopupMenuTool1.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        RibbonGroup2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1})
        RibbonTab1.Groups.AddRange(New Infragistics.Win.UltraWinToolbars.RibbonGroup() {RibbonGroup1, RibbonGroup2})
        RibbonTab1.Key = "Events"
        Me.editToolbar.Ribbon.Tabs.AddRange(New Infragistics.Win.UltraWinToolbars.RibbonTab() {RibbonTab1})
        Me.editToolbar.Ribbon.Visible = True
        Me.editToolbar.ShowFullMenusDelay = 500
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        ButtonTool4.SharedProps.AppearancesLarge.Appearance = Appearance2
        ButtonTool4.SharedProps.Caption = "Close"
        ButtonTool4.SharedProps.DescriptionOnMenu = "Close current window."
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        ButtonTool5.SharedProps.AppearancesLarge.Appearance = Appearance3
        ButtonTool5.SharedProps.Caption = "Send"
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        ButtonTool6.SharedProps.AppearancesLarge.Appearance = Appearance4
        ButtonTool6.SharedProps.Caption = "E-Mail Templates"
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        PopupMenuTool2.SharedProps.AppearancesLarge.Appearance = Appearance5
        PopupMenuTool2.SharedProps.Caption = "Spelling"
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool7, ButtonTool8})
        ButtonTool9.SharedProps.Caption = "Check Subject"
        ButtonTool10.SharedProps.Caption = "Check Body"
        Me.editToolbar.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool4, ButtonTool5, ButtonTool6, PopupMenuTool2, ButtonTool9, ButtonTool10})
        '
        'frmEMailSend_Fill_Panel
        '
        Me.frmEMailSend_Fill_Panel.Controls.Add(Me.optJaldetiaServer)
        Me.frmEMailSend_Fill_Panel.Controls.Add(Me.optOutlook)
        Me.frmEMailSend_Fill_Panel.Controls.Add(Me.lblStatus)
        Me.frmEMailSend_Fill_Panel.Controls.Add(Me.txtBody)
        Me.frmEMailSend_Fill_Panel.Controls.Add(Me.txtSubject)
        Me.frmEMailSend_Fill_Panel.Controls.Add(Me.lblSubject)
        Me.frmEMailSend_Fill_Panel.Controls.Add(Me.txtBCC)
        Me.frmEMailSend_Fill_Panel.Controls.Add(Me.txtCC)
        Me.frmEMailSend_Fill_Panel.Controls.Add(Me.cmdBCC)
        Me.frmEMailSend_Fill_Panel.Controls.Add(Me.cmdCC)
        Me.frmEMailSend_Fill_Panel.Controls.Add(Me.txtTo)
        Me.frmEMailSend_Fill_Panel.Controls.Add(Me.cmdTo)
        Me.frmEMailSend_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmEMailSend_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmEMailSend_Fill_Panel.Location = New System.Drawing.Point(4, 147)
        Me.frmEMailSend_Fill_Panel.Name = "frmEMailSend_Fill_Panel"
        Me.frmEMailSend_Fill_Panel.Size = New System.Drawing.Size(875, 431)
        Me.frmEMailSend_Fill_Panel.TabIndex = 0
        '
        'optJaldetiaServer
        '
        Me.optJaldetiaServer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optJaldetiaServer.AutoSize = True
        Me.optJaldetiaServer.BackColor = System.Drawing.Color.Transparent
        Me.optJaldetiaServer.Location = New System.Drawing.Point(715, 66)
        Me.optJaldetiaServer.Name = "optJaldetiaServer"
        Me.optJaldetiaServer.Size = New System.Drawing.Size(141, 17)
        Me.optJaldetiaServer.TabIndex = 41
        Me.optJaldetiaServer.Text = "Send using Jaldetia Server"
        Me.optJaldetiaServer.UseVisualStyleBackColor = False
        '
        'optOutlook
        '
        Me.optOutlook.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optOutlook.AutoSize = True
        Me.optOutlook.BackColor = System.Drawing.Color.Transparent
        Me.optOutlook.Checked = True
        Me.optOutlook.Location = New System.Drawing.Point(715, 40)
        Me.optOutlook.Name = "optOutlook"
        Me.optOutlook.Size = New System.Drawing.Size(137, 17)
        Me.optOutlook.TabIndex = 40
        Me.optOutlook.TabStop = True
        Me.optOutlook.Text = "Send using MS Outlook"
        Me.optOutlook.UseVisualStyleBackColor = False
        '
        '_frmEMailSend_Toolbars_Dock_Area_Left
        '
        Me._frmEMailSend_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmEMailSend_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmEMailSend_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmEMailSend_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmEMailSend_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmEMailSend_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 147)
        Me._frmEMailSend_Toolbars_Dock_Area_Left.Name = "_frmEMailSend_Toolbars_Dock_Area_Left"
        Me._frmEMailSend_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 431)
        Me._frmEMailSend_Toolbars_Dock_Area_Left.ToolbarsManager = Me.editToolbar
        '
        '_frmEMailSend_Toolbars_Dock_Area_Right
        '
        Me._frmEMailSend_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmEMailSend_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmEMailSend_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmEMailSend_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmEMailSend_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmEMailSend_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(879, 147)
        Me._frmEMailSend_Toolbars_Dock_Area_Right.Name = "_frmEMailSend_Toolbars_Dock_Area_Right"
        Me._frmEMailSend_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 431)
        Me._frmEMailSend_Toolbars_Dock_Area_Right.ToolbarsManager = Me.editToolbar
        '
        '_frmEMailSend_Toolbars_Dock_Area_Top
        '
        Me._frmEMailSend_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmEMailSend_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmEMailSend_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmEMailSend_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmEMailSend_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmEMailSend_Toolbars_Dock_Area_Top.Name = "_frmEMailSend_Toolbars_Dock_Area_Top"
        Me._frmEMailSend_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(883, 147)
        Me._frmEMailSend_Toolbars_Dock_Area_Top.ToolbarsManager = Me.editToolbar
        '
        '_frmEMailSend_Toolbars_Dock_Area_Bottom
        '
        Me._frmEMailSend_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmEMailSend_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmEMailSend_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmEMailSend_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmEMailSend_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmEMailSend_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 578)
        Me._frmEMailSend_Toolbars_Dock_Area_Bottom.Name = "_frmEMailSend_Toolbars_Dock_Area_Bottom"
        Me._frmEMailSend_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(883, 4)
        Me._frmEMailSend_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.editToolbar
        '
        'frmEMailSend
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(883, 582)
        Me.Controls.Add(Me.frmEMailSend_Fill_Panel)
        Me.Controls.Add(Me._frmEMailSend_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmEMailSend_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmEMailSend_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmEMailSend_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(661, 461)
        Me.Name = "frmEMailSend"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Message"
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmEMailSend_Fill_Panel.ResumeLayout(False)
        Me.frmEMailSend_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdTo As System.Windows.Forms.Button
    Friend WithEvents txtTo As System.Windows.Forms.TextBox
    Friend WithEvents cmdCC As System.Windows.Forms.Button
    Friend WithEvents cmdBCC As System.Windows.Forms.Button
    Friend WithEvents txtCC As System.Windows.Forms.TextBox
    Friend WithEvents txtBCC As System.Windows.Forms.TextBox
    Friend WithEvents lblSubject As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents txtBody As System.Windows.Forms.TextBox
    Private WithEvents lblStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents editToolbar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmEMailSend_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmEMailSend_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmEMailSend_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmEMailSend_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmEMailSend_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents optJaldetiaServer As System.Windows.Forms.RadioButton
    Friend WithEvents optOutlook As System.Windows.Forms.RadioButton
End Class
