<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdminActionPlansItemsEdit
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
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdminActionPlansItemsEdit))
        Me.txtReference = New System.Windows.Forms.TextBox
        Me.lblReference = New System.Windows.Forms.Label
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.lblType = New System.Windows.Forms.Label
        Me.cboAssignedTo = New System.Windows.Forms.ComboBox
        Me.lblAssignedTo = New System.Windows.Forms.Label
        Me.lblTimeSEPFrom = New System.Windows.Forms.Label
        Me.cboAMPMFrom = New System.Windows.Forms.ComboBox
        Me.cboMinFrom = New System.Windows.Forms.ComboBox
        Me.cboHourFrom = New System.Windows.Forms.ComboBox
        Me.lblDueTime = New System.Windows.Forms.Label
        Me.lblDueDate = New System.Windows.Forms.Label
        Me.lblStatusMain = New Infragistics.Win.Misc.UltraLabel
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmAdminActionPlansItemsEdit_Fill_Panel = New System.Windows.Forms.Panel
        Me.lblAssignNote = New System.Windows.Forms.Label
        Me.cboDateType = New System.Windows.Forms.ComboBox
        Me.cboDateCount = New System.Windows.Forms.ComboBox
        Me.lblActionPlanNote = New System.Windows.Forms.Label
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtReference
        '
        Me.txtReference.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReference.Location = New System.Drawing.Point(94, 82)
        Me.txtReference.MaxLength = 50
        Me.txtReference.Name = "txtReference"
        Me.txtReference.Size = New System.Drawing.Size(380, 20)
        Me.txtReference.TabIndex = 21
        '
        'lblReference
        '
        Me.lblReference.AutoSize = True
        Me.lblReference.BackColor = System.Drawing.Color.Transparent
        Me.lblReference.Location = New System.Drawing.Point(13, 86)
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Size = New System.Drawing.Size(57, 13)
        Me.lblReference.TabIndex = 23
        Me.lblReference.Text = "Reference"
        '
        'cboType
        '
        Me.cboType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(94, 55)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(208, 21)
        Me.cboType.TabIndex = 20
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.BackColor = System.Drawing.Color.Transparent
        Me.lblType.Location = New System.Drawing.Point(13, 58)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(31, 13)
        Me.lblType.TabIndex = 22
        Me.lblType.Text = "Type"
        '
        'cboAssignedTo
        '
        Me.cboAssignedTo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAssignedTo.FormattingEnabled = True
        Me.cboAssignedTo.Location = New System.Drawing.Point(94, 108)
        Me.cboAssignedTo.Name = "cboAssignedTo"
        Me.cboAssignedTo.Size = New System.Drawing.Size(170, 21)
        Me.cboAssignedTo.TabIndex = 53
        '
        'lblAssignedTo
        '
        Me.lblAssignedTo.AutoSize = True
        Me.lblAssignedTo.BackColor = System.Drawing.Color.Transparent
        Me.lblAssignedTo.Location = New System.Drawing.Point(12, 111)
        Me.lblAssignedTo.Name = "lblAssignedTo"
        Me.lblAssignedTo.Size = New System.Drawing.Size(66, 13)
        Me.lblAssignedTo.TabIndex = 52
        Me.lblAssignedTo.Text = "Assigned To"
        '
        'lblTimeSEPFrom
        '
        Me.lblTimeSEPFrom.AutoSize = True
        Me.lblTimeSEPFrom.BackColor = System.Drawing.Color.Transparent
        Me.lblTimeSEPFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeSEPFrom.Location = New System.Drawing.Point(138, 197)
        Me.lblTimeSEPFrom.Name = "lblTimeSEPFrom"
        Me.lblTimeSEPFrom.Size = New System.Drawing.Size(11, 13)
        Me.lblTimeSEPFrom.TabIndex = 58
        Me.lblTimeSEPFrom.Text = ":"
        '
        'cboAMPMFrom
        '
        Me.cboAMPMFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAMPMFrom.FormattingEnabled = True
        Me.cboAMPMFrom.Items.AddRange(New Object() {"AM", "PM"})
        Me.cboAMPMFrom.Location = New System.Drawing.Point(201, 193)
        Me.cboAMPMFrom.MaxLength = 2
        Me.cboAMPMFrom.Name = "cboAMPMFrom"
        Me.cboAMPMFrom.Size = New System.Drawing.Size(49, 21)
        Me.cboAMPMFrom.TabIndex = 56
        '
        'cboMinFrom
        '
        Me.cboMinFrom.FormattingEnabled = True
        Me.cboMinFrom.Items.AddRange(New Object() {"00", "05", "10", "15", "20", "25", "30", "35", "40", "45", "50", "55"})
        Me.cboMinFrom.Location = New System.Drawing.Point(155, 193)
        Me.cboMinFrom.MaxDropDownItems = 12
        Me.cboMinFrom.MaxLength = 2
        Me.cboMinFrom.Name = "cboMinFrom"
        Me.cboMinFrom.Size = New System.Drawing.Size(40, 21)
        Me.cboMinFrom.TabIndex = 55
        Me.cboMinFrom.Text = "00"
        '
        'cboHourFrom
        '
        Me.cboHourFrom.FormattingEnabled = True
        Me.cboHourFrom.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cboHourFrom.Location = New System.Drawing.Point(94, 193)
        Me.cboHourFrom.MaxDropDownItems = 12
        Me.cboHourFrom.MaxLength = 2
        Me.cboHourFrom.Name = "cboHourFrom"
        Me.cboHourFrom.Size = New System.Drawing.Size(38, 21)
        Me.cboHourFrom.TabIndex = 54
        Me.cboHourFrom.Text = "9"
        '
        'lblDueTime
        '
        Me.lblDueTime.AutoSize = True
        Me.lblDueTime.BackColor = System.Drawing.Color.Transparent
        Me.lblDueTime.Location = New System.Drawing.Point(12, 196)
        Me.lblDueTime.Name = "lblDueTime"
        Me.lblDueTime.Size = New System.Drawing.Size(55, 13)
        Me.lblDueTime.TabIndex = 57
        Me.lblDueTime.Text = "Start Time"
        '
        'lblDueDate
        '
        Me.lblDueDate.AutoSize = True
        Me.lblDueDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDueDate.Location = New System.Drawing.Point(12, 166)
        Me.lblDueDate.Name = "lblDueDate"
        Me.lblDueDate.Size = New System.Drawing.Size(55, 13)
        Me.lblDueDate.TabIndex = 59
        Me.lblDueDate.Text = "Start Date"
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
        Me.lblStatusMain.Location = New System.Drawing.Point(11, 15)
        Me.lblStatusMain.Name = "lblStatusMain"
        Me.lblStatusMain.Size = New System.Drawing.Size(463, 23)
        Me.lblStatusMain.TabIndex = 63
        Me.lblStatusMain.WrapText = False
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUpdate.Location = New System.Drawing.Point(280, 244)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(94, 23)
        Me.cmdUpdate.TabIndex = 64
        Me.cmdUpdate.Text = "&Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(380, 244)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 65
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.Ribbon.ApplicationMenu.ToolAreaLeft.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1})
        Me.UltraToolbarsManager1.Ribbon.Visible = True
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        ButtonTool2.SharedProps.AppearancesLarge.Appearance = Appearance2
        ButtonTool2.SharedProps.Caption = "Close"
        ButtonTool2.SharedProps.DescriptionOnMenu = "Close current window."
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2})
        '
        'frmAdminActionPlansItemsEdit_Fill_Panel
        '
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.Controls.Add(Me.lblAssignNote)
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.Controls.Add(Me.cboDateType)
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.Controls.Add(Me.cboDateCount)
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.Controls.Add(Me.lblActionPlanNote)
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.Controls.Add(Me.cmdUpdate)
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.Controls.Add(Me.lblStatusMain)
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.Controls.Add(Me.lblDueDate)
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.Controls.Add(Me.lblTimeSEPFrom)
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.Controls.Add(Me.cboAMPMFrom)
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.Controls.Add(Me.cboMinFrom)
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.Controls.Add(Me.cboHourFrom)
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.Controls.Add(Me.lblDueTime)
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.Controls.Add(Me.cboAssignedTo)
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.Controls.Add(Me.lblAssignedTo)
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.Controls.Add(Me.txtReference)
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.Controls.Add(Me.lblReference)
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.Controls.Add(Me.cboType)
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.Controls.Add(Me.lblType)
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.Location = New System.Drawing.Point(4, 51)
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.Name = "frmAdminActionPlansItemsEdit_Fill_Panel"
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.Size = New System.Drawing.Size(486, 279)
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.TabIndex = 0
        '
        'lblAssignNote
        '
        Me.lblAssignNote.AutoSize = True
        Me.lblAssignNote.BackColor = System.Drawing.Color.Transparent
        Me.lblAssignNote.Location = New System.Drawing.Point(270, 111)
        Me.lblAssignNote.Name = "lblAssignNote"
        Me.lblAssignNote.Size = New System.Drawing.Size(204, 13)
        Me.lblAssignNote.TabIndex = 69
        Me.lblAssignNote.Text = "* Leave empty to assign to logged in user."
        '
        'cboDateType
        '
        Me.cboDateType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDateType.FormattingEnabled = True
        Me.cboDateType.Items.AddRange(New Object() {"Day(s)", "Week(s)", "Month(s)", "Year(s)"})
        Me.cboDateType.Location = New System.Drawing.Point(155, 163)
        Me.cboDateType.Name = "cboDateType"
        Me.cboDateType.Size = New System.Drawing.Size(95, 21)
        Me.cboDateType.TabIndex = 68
        '
        'cboDateCount
        '
        Me.cboDateCount.FormattingEnabled = True
        Me.cboDateCount.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30"})
        Me.cboDateCount.Location = New System.Drawing.Point(94, 163)
        Me.cboDateCount.Name = "cboDateCount"
        Me.cboDateCount.Size = New System.Drawing.Size(55, 21)
        Me.cboDateCount.TabIndex = 67
        '
        'lblActionPlanNote
        '
        Me.lblActionPlanNote.AutoSize = True
        Me.lblActionPlanNote.BackColor = System.Drawing.Color.Transparent
        Me.lblActionPlanNote.Location = New System.Drawing.Point(8, 225)
        Me.lblActionPlanNote.Name = "lblActionPlanNote"
        Me.lblActionPlanNote.Size = New System.Drawing.Size(455, 13)
        Me.lblActionPlanNote.TabIndex = 66
        Me.lblActionPlanNote.Text = "* The action plan items (activities) will be automatically linked to the items th" & _
            "ey are executed on."
        '
        '_frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Left
        '
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 51)
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Left.Name = "_frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Left"
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 279)
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Right
        '
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(490, 51)
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Right.Name = "_frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Right"
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 279)
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Top
        '
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Top.Name = "_frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Top"
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(494, 51)
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Bottom
        '
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 330)
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Bottom.Name = "_frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Bottom"
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(494, 4)
        Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'frmAdminActionPlansItemsEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(494, 334)
        Me.Controls.Add(Me.frmAdminActionPlansItemsEdit_Fill_Panel)
        Me.Controls.Add(Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(494, 334)
        Me.MinimumSize = New System.Drawing.Size(494, 334)
        Me.Name = "frmAdminActionPlansItemsEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Action Plan Item"
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.ResumeLayout(False)
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtReference As System.Windows.Forms.TextBox
    Friend WithEvents lblReference As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents cboAssignedTo As System.Windows.Forms.ComboBox
    Friend WithEvents lblAssignedTo As System.Windows.Forms.Label
    Friend WithEvents lblTimeSEPFrom As System.Windows.Forms.Label
    Friend WithEvents cboAMPMFrom As System.Windows.Forms.ComboBox
    Friend WithEvents cboMinFrom As System.Windows.Forms.ComboBox
    Friend WithEvents cboHourFrom As System.Windows.Forms.ComboBox
    Friend WithEvents lblDueTime As System.Windows.Forms.Label
    Friend WithEvents lblDueDate As System.Windows.Forms.Label
    Private WithEvents lblStatusMain As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmAdminActionPlansItemsEdit_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAdminActionPlansItemsEdit_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents lblActionPlanNote As System.Windows.Forms.Label
    Friend WithEvents cboDateType As System.Windows.Forms.ComboBox
    Friend WithEvents cboDateCount As System.Windows.Forms.ComboBox
    Friend WithEvents lblAssignNote As System.Windows.Forms.Label
End Class
