<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdminActionPlansEdit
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
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdminActionPlansEdit))
        Me.lblUserPlanNote = New System.Windows.Forms.Label
        Me.cboPlanUser = New System.Windows.Forms.ComboBox
        Me.lblTemplateUser = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.chkSkipWeekends = New System.Windows.Forms.CheckBox
        Me.lblStartDate = New System.Windows.Forms.Label
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmAdminActionPlansEdit_Fill_Panel = New System.Windows.Forms.Panel
        Me.lblStatusMain = New Infragistics.Win.Misc.UltraLabel
        Me.grpPlanItems = New System.Windows.Forms.GroupBox
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdEdit = New System.Windows.Forms.Button
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.lvwPlanItems = New System.Windows.Forms.ListView
        Me.chkStartWhenExecuted = New System.Windows.Forms.CheckBox
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmAdminActionPlansEdit_Fill_Panel.SuspendLayout()
        Me.grpPlanItems.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblUserPlanNote
        '
        Me.lblUserPlanNote.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserPlanNote.AutoSize = True
        Me.lblUserPlanNote.BackColor = System.Drawing.Color.Transparent
        Me.lblUserPlanNote.Location = New System.Drawing.Point(288, 133)
        Me.lblUserPlanNote.Name = "lblUserPlanNote"
        Me.lblUserPlanNote.Size = New System.Drawing.Size(167, 13)
        Me.lblUserPlanNote.TabIndex = 52
        Me.lblUserPlanNote.Text = "* Leave blank if public action plan"
        '
        'cboPlanUser
        '
        Me.cboPlanUser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPlanUser.FormattingEnabled = True
        Me.cboPlanUser.Location = New System.Drawing.Point(89, 130)
        Me.cboPlanUser.Name = "cboPlanUser"
        Me.cboPlanUser.Size = New System.Drawing.Size(193, 21)
        Me.cboPlanUser.TabIndex = 51
        '
        'lblTemplateUser
        '
        Me.lblTemplateUser.AutoSize = True
        Me.lblTemplateUser.BackColor = System.Drawing.Color.Transparent
        Me.lblTemplateUser.Location = New System.Drawing.Point(9, 133)
        Me.lblTemplateUser.Name = "lblTemplateUser"
        Me.lblTemplateUser.Size = New System.Drawing.Size(29, 13)
        Me.lblTemplateUser.TabIndex = 50
        Me.lblTemplateUser.Text = "User"
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.Location = New System.Drawing.Point(89, 77)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(503, 47)
        Me.txtDescription.TabIndex = 47
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblDescription.Location = New System.Drawing.Point(9, 80)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(60, 13)
        Me.lblDescription.TabIndex = 49
        Me.lblDescription.Text = "Description"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Location = New System.Drawing.Point(9, 54)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(35, 13)
        Me.lblName.TabIndex = 48
        Me.lblName.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.Location = New System.Drawing.Point(89, 51)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(503, 20)
        Me.txtName.TabIndex = 46
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUpdate.Location = New System.Drawing.Point(398, 509)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(94, 23)
        Me.cmdUpdate.TabIndex = 53
        Me.cmdUpdate.Text = "&Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(498, 509)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 54
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'chkActive
        '
        Me.chkActive.AutoSize = True
        Me.chkActive.BackColor = System.Drawing.Color.Transparent
        Me.chkActive.Location = New System.Drawing.Point(89, 157)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(56, 17)
        Me.chkActive.TabIndex = 55
        Me.chkActive.Text = "Active"
        Me.chkActive.UseVisualStyleBackColor = False
        '
        'chkSkipWeekends
        '
        Me.chkSkipWeekends.AutoSize = True
        Me.chkSkipWeekends.BackColor = System.Drawing.Color.Transparent
        Me.chkSkipWeekends.Location = New System.Drawing.Point(89, 180)
        Me.chkSkipWeekends.Name = "chkSkipWeekends"
        Me.chkSkipWeekends.Size = New System.Drawing.Size(102, 17)
        Me.chkSkipWeekends.TabIndex = 56
        Me.chkSkipWeekends.Text = "Skip Weekends"
        Me.chkSkipWeekends.UseVisualStyleBackColor = False
        Me.chkSkipWeekends.Visible = False
        '
        'lblStartDate
        '
        Me.lblStartDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStartDate.AutoSize = True
        Me.lblStartDate.BackColor = System.Drawing.Color.Transparent
        Me.lblStartDate.Location = New System.Drawing.Point(9, 207)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(55, 13)
        Me.lblStartDate.TabIndex = 58
        Me.lblStartDate.Text = "Start Date"
        '
        'dtpStartDate
        '
        Me.dtpStartDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStartDate.Location = New System.Drawing.Point(89, 203)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.Size = New System.Drawing.Size(193, 20)
        Me.dtpStartDate.TabIndex = 57
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.Ribbon.ApplicationMenu.ToolAreaLeft.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool3})
        Me.UltraToolbarsManager1.Ribbon.Visible = True
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
        Appearance2.Image = resources.GetObject("Appearance2.Image")
        ButtonTool4.SharedProps.AppearancesLarge.Appearance = Appearance2
        ButtonTool4.SharedProps.Caption = "Close"
        ButtonTool4.SharedProps.DescriptionOnMenu = "Close current window."
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool4})
        '
        'frmAdminActionPlansEdit_Fill_Panel
        '
        Me.frmAdminActionPlansEdit_Fill_Panel.Controls.Add(Me.lblStatusMain)
        Me.frmAdminActionPlansEdit_Fill_Panel.Controls.Add(Me.grpPlanItems)
        Me.frmAdminActionPlansEdit_Fill_Panel.Controls.Add(Me.chkStartWhenExecuted)
        Me.frmAdminActionPlansEdit_Fill_Panel.Controls.Add(Me.lblStartDate)
        Me.frmAdminActionPlansEdit_Fill_Panel.Controls.Add(Me.dtpStartDate)
        Me.frmAdminActionPlansEdit_Fill_Panel.Controls.Add(Me.chkSkipWeekends)
        Me.frmAdminActionPlansEdit_Fill_Panel.Controls.Add(Me.chkActive)
        Me.frmAdminActionPlansEdit_Fill_Panel.Controls.Add(Me.cmdUpdate)
        Me.frmAdminActionPlansEdit_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmAdminActionPlansEdit_Fill_Panel.Controls.Add(Me.lblUserPlanNote)
        Me.frmAdminActionPlansEdit_Fill_Panel.Controls.Add(Me.cboPlanUser)
        Me.frmAdminActionPlansEdit_Fill_Panel.Controls.Add(Me.lblTemplateUser)
        Me.frmAdminActionPlansEdit_Fill_Panel.Controls.Add(Me.txtDescription)
        Me.frmAdminActionPlansEdit_Fill_Panel.Controls.Add(Me.lblDescription)
        Me.frmAdminActionPlansEdit_Fill_Panel.Controls.Add(Me.lblName)
        Me.frmAdminActionPlansEdit_Fill_Panel.Controls.Add(Me.txtName)
        Me.frmAdminActionPlansEdit_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmAdminActionPlansEdit_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmAdminActionPlansEdit_Fill_Panel.Location = New System.Drawing.Point(4, 51)
        Me.frmAdminActionPlansEdit_Fill_Panel.Name = "frmAdminActionPlansEdit_Fill_Panel"
        Me.frmAdminActionPlansEdit_Fill_Panel.Size = New System.Drawing.Size(604, 544)
        Me.frmAdminActionPlansEdit_Fill_Panel.TabIndex = 0
        '
        'lblStatusMain
        '
        Me.lblStatusMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(174, Byte), Integer))
        Appearance1.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance1.ForeColor = System.Drawing.SystemColors.HighlightText
        Appearance1.TextHAlignAsString = "Left"
        Me.lblStatusMain.Appearance = Appearance1
        Me.lblStatusMain.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblStatusMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusMain.Location = New System.Drawing.Point(12, 15)
        Me.lblStatusMain.Name = "lblStatusMain"
        Me.lblStatusMain.Size = New System.Drawing.Size(580, 23)
        Me.lblStatusMain.TabIndex = 62
        Me.lblStatusMain.WrapText = False
        '
        'grpPlanItems
        '
        Me.grpPlanItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPlanItems.BackColor = System.Drawing.Color.Transparent
        Me.grpPlanItems.Controls.Add(Me.cmdDelete)
        Me.grpPlanItems.Controls.Add(Me.cmdEdit)
        Me.grpPlanItems.Controls.Add(Me.cmdAdd)
        Me.grpPlanItems.Controls.Add(Me.lvwPlanItems)
        Me.grpPlanItems.Location = New System.Drawing.Point(6, 241)
        Me.grpPlanItems.Name = "grpPlanItems"
        Me.grpPlanItems.Size = New System.Drawing.Size(592, 262)
        Me.grpPlanItems.TabIndex = 61
        Me.grpPlanItems.TabStop = False
        Me.grpPlanItems.Text = "Action Plan"
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Location = New System.Drawing.Point(206, 233)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(94, 23)
        Me.cmdDelete.TabIndex = 63
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdEdit
        '
        Me.cmdEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdEdit.Location = New System.Drawing.Point(106, 233)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(94, 23)
        Me.cmdEdit.TabIndex = 62
        Me.cmdEdit.Text = "Edit"
        Me.cmdEdit.UseVisualStyleBackColor = True
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Location = New System.Drawing.Point(6, 233)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(94, 23)
        Me.cmdAdd.TabIndex = 61
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'lvwPlanItems
        '
        Me.lvwPlanItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwPlanItems.FullRowSelect = True
        Me.lvwPlanItems.Location = New System.Drawing.Point(6, 19)
        Me.lvwPlanItems.Name = "lvwPlanItems"
        Me.lvwPlanItems.Size = New System.Drawing.Size(580, 208)
        Me.lvwPlanItems.TabIndex = 60
        Me.lvwPlanItems.UseCompatibleStateImageBehavior = False
        Me.lvwPlanItems.View = System.Windows.Forms.View.Details
        '
        'chkStartWhenExecuted
        '
        Me.chkStartWhenExecuted.AutoSize = True
        Me.chkStartWhenExecuted.BackColor = System.Drawing.Color.Transparent
        Me.chkStartWhenExecuted.Location = New System.Drawing.Point(291, 206)
        Me.chkStartWhenExecuted.Name = "chkStartWhenExecuted"
        Me.chkStartWhenExecuted.Size = New System.Drawing.Size(147, 17)
        Me.chkStartWhenExecuted.TabIndex = 59
        Me.chkStartWhenExecuted.Text = "Start plan when executed"
        Me.chkStartWhenExecuted.UseVisualStyleBackColor = False
        '
        '_frmAdminActionPlansEdit_Toolbars_Dock_Area_Left
        '
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 51)
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Left.Name = "_frmAdminActionPlansEdit_Toolbars_Dock_Area_Left"
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 544)
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminActionPlansEdit_Toolbars_Dock_Area_Right
        '
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(608, 51)
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Right.Name = "_frmAdminActionPlansEdit_Toolbars_Dock_Area_Right"
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 544)
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminActionPlansEdit_Toolbars_Dock_Area_Top
        '
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Top.Name = "_frmAdminActionPlansEdit_Toolbars_Dock_Area_Top"
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(612, 51)
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminActionPlansEdit_Toolbars_Dock_Area_Bottom
        '
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 595)
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Bottom.Name = "_frmAdminActionPlansEdit_Toolbars_Dock_Area_Bottom"
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(612, 4)
        Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'frmAdminActionPlansEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(612, 599)
        Me.Controls.Add(Me.frmAdminActionPlansEdit_Fill_Panel)
        Me.Controls.Add(Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmAdminActionPlansEdit_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(612, 599)
        Me.Name = "frmAdminActionPlansEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Action Plan"
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmAdminActionPlansEdit_Fill_Panel.ResumeLayout(False)
        Me.frmAdminActionPlansEdit_Fill_Panel.PerformLayout()
        Me.grpPlanItems.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblUserPlanNote As System.Windows.Forms.Label
    Friend WithEvents cboPlanUser As System.Windows.Forms.ComboBox
    Friend WithEvents lblTemplateUser As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents chkSkipWeekends As System.Windows.Forms.CheckBox
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmAdminActionPlansEdit_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmAdminActionPlansEdit_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminActionPlansEdit_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminActionPlansEdit_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminActionPlansEdit_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents chkStartWhenExecuted As System.Windows.Forms.CheckBox
    Friend WithEvents lvwPlanItems As System.Windows.Forms.ListView
    Friend WithEvents grpPlanItems As System.Windows.Forms.GroupBox
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdEdit As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Private WithEvents lblStatusMain As Infragistics.Win.Misc.UltraLabel
End Class
