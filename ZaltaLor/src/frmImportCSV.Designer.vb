<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportCSV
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
        Dim CloseTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim CloseTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportCSV))
        Me.lblImportInto = New System.Windows.Forms.Label
        Me.cboImportInto = New System.Windows.Forms.ComboBox
        Me.lblFileLocation = New System.Windows.Forms.Label
        Me.txtFilePath = New System.Windows.Forms.TextBox
        Me.cmdOpenFile = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.cmdClose = New System.Windows.Forms.Button
        Me.lblDelimiter = New System.Windows.Forms.Label
        Me.cboDelimiter = New System.Windows.Forms.ComboBox
        Me.lblDelimiterNote = New System.Windows.Forms.Label
        Me.chkFirstLineHeader = New System.Windows.Forms.CheckBox
        Me.grpImportInto = New System.Windows.Forms.GroupBox
        Me.grpLocation = New System.Windows.Forms.GroupBox
        Me.grpSettings = New System.Windows.Forms.GroupBox
        Me.pbValidate = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.cmdValidate = New System.Windows.Forms.Button
        Me.cmdImport = New System.Windows.Forms.Button
        Me.pbImport = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.lblValidateStatus = New System.Windows.Forms.Label
        Me.lblImportStatus = New System.Windows.Forms.Label
        Me.editToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmImportCSV_Fill_Panel = New System.Windows.Forms.Panel
        Me._frmImportCSV_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmImportCSV_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmImportCSV_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmImportCSV_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.grpImportInto.SuspendLayout()
        Me.grpLocation.SuspendLayout()
        Me.grpSettings.SuspendLayout()
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmImportCSV_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblImportInto
        '
        Me.lblImportInto.AutoSize = True
        Me.lblImportInto.BackColor = System.Drawing.Color.Transparent
        Me.lblImportInto.Location = New System.Drawing.Point(6, 27)
        Me.lblImportInto.Name = "lblImportInto"
        Me.lblImportInto.Size = New System.Drawing.Size(57, 13)
        Me.lblImportInto.TabIndex = 0
        Me.lblImportInto.Text = "Import Into"
        '
        'cboImportInto
        '
        Me.cboImportInto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImportInto.FormattingEnabled = True
        Me.cboImportInto.Items.AddRange(New Object() {"Accounts", "Contacts", "Products", "Product Pricing"})
        Me.cboImportInto.Location = New System.Drawing.Point(108, 24)
        Me.cboImportInto.Name = "cboImportInto"
        Me.cboImportInto.Size = New System.Drawing.Size(278, 21)
        Me.cboImportInto.TabIndex = 1
        '
        'lblFileLocation
        '
        Me.lblFileLocation.AutoSize = True
        Me.lblFileLocation.BackColor = System.Drawing.Color.Transparent
        Me.lblFileLocation.Location = New System.Drawing.Point(6, 31)
        Me.lblFileLocation.Name = "lblFileLocation"
        Me.lblFileLocation.Size = New System.Drawing.Size(91, 13)
        Me.lblFileLocation.TabIndex = 2
        Me.lblFileLocation.Text = "CSV File Location"
        '
        'txtFilePath
        '
        Me.txtFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilePath.Location = New System.Drawing.Point(108, 28)
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.Size = New System.Drawing.Size(380, 20)
        Me.txtFilePath.TabIndex = 3
        '
        'cmdOpenFile
        '
        Me.cmdOpenFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOpenFile.Location = New System.Drawing.Point(494, 27)
        Me.cmdOpenFile.Name = "cmdOpenFile"
        Me.cmdOpenFile.Size = New System.Drawing.Size(37, 20)
        Me.cmdOpenFile.TabIndex = 4
        Me.cmdOpenFile.Text = "..."
        Me.cmdOpenFile.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(455, 360)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 18
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'lblDelimiter
        '
        Me.lblDelimiter.AutoSize = True
        Me.lblDelimiter.BackColor = System.Drawing.Color.Transparent
        Me.lblDelimiter.Location = New System.Drawing.Point(6, 28)
        Me.lblDelimiter.Name = "lblDelimiter"
        Me.lblDelimiter.Size = New System.Drawing.Size(47, 13)
        Me.lblDelimiter.TabIndex = 19
        Me.lblDelimiter.Text = "Delimiter"
        '
        'cboDelimiter
        '
        Me.cboDelimiter.FormattingEnabled = True
        Me.cboDelimiter.Items.AddRange(New Object() {",", ";", "#"})
        Me.cboDelimiter.Location = New System.Drawing.Point(108, 25)
        Me.cboDelimiter.Name = "cboDelimiter"
        Me.cboDelimiter.Size = New System.Drawing.Size(98, 21)
        Me.cboDelimiter.TabIndex = 20
        Me.cboDelimiter.Text = ","
        '
        'lblDelimiterNote
        '
        Me.lblDelimiterNote.AutoSize = True
        Me.lblDelimiterNote.BackColor = System.Drawing.Color.Transparent
        Me.lblDelimiterNote.Location = New System.Drawing.Point(212, 28)
        Me.lblDelimiterNote.Name = "lblDelimiterNote"
        Me.lblDelimiterNote.Size = New System.Drawing.Size(133, 13)
        Me.lblDelimiterNote.TabIndex = 21
        Me.lblDelimiterNote.Text = "* Set delimiter for file import"
        '
        'chkFirstLineHeader
        '
        Me.chkFirstLineHeader.AutoSize = True
        Me.chkFirstLineHeader.BackColor = System.Drawing.Color.Transparent
        Me.chkFirstLineHeader.Checked = True
        Me.chkFirstLineHeader.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFirstLineHeader.Enabled = False
        Me.chkFirstLineHeader.Location = New System.Drawing.Point(108, 52)
        Me.chkFirstLineHeader.Name = "chkFirstLineHeader"
        Me.chkFirstLineHeader.Size = New System.Drawing.Size(152, 17)
        Me.chkFirstLineHeader.TabIndex = 22
        Me.chkFirstLineHeader.Text = "First Row Contains Header"
        Me.chkFirstLineHeader.UseVisualStyleBackColor = False
        '
        'grpImportInto
        '
        Me.grpImportInto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpImportInto.BackColor = System.Drawing.Color.Transparent
        Me.grpImportInto.Controls.Add(Me.cboImportInto)
        Me.grpImportInto.Controls.Add(Me.lblImportInto)
        Me.grpImportInto.Location = New System.Drawing.Point(12, 16)
        Me.grpImportInto.Name = "grpImportInto"
        Me.grpImportInto.Size = New System.Drawing.Size(537, 55)
        Me.grpImportInto.TabIndex = 23
        Me.grpImportInto.TabStop = False
        Me.grpImportInto.Text = "Import Into"
        '
        'grpLocation
        '
        Me.grpLocation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpLocation.BackColor = System.Drawing.Color.Transparent
        Me.grpLocation.Controls.Add(Me.txtFilePath)
        Me.grpLocation.Controls.Add(Me.lblFileLocation)
        Me.grpLocation.Controls.Add(Me.cmdOpenFile)
        Me.grpLocation.Location = New System.Drawing.Point(12, 88)
        Me.grpLocation.Name = "grpLocation"
        Me.grpLocation.Size = New System.Drawing.Size(537, 69)
        Me.grpLocation.TabIndex = 24
        Me.grpLocation.TabStop = False
        Me.grpLocation.Text = "File Location"
        '
        'grpSettings
        '
        Me.grpSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpSettings.BackColor = System.Drawing.Color.Transparent
        Me.grpSettings.Controls.Add(Me.cboDelimiter)
        Me.grpSettings.Controls.Add(Me.lblDelimiter)
        Me.grpSettings.Controls.Add(Me.lblDelimiterNote)
        Me.grpSettings.Controls.Add(Me.chkFirstLineHeader)
        Me.grpSettings.Location = New System.Drawing.Point(12, 175)
        Me.grpSettings.Name = "grpSettings"
        Me.grpSettings.Size = New System.Drawing.Size(537, 86)
        Me.grpSettings.TabIndex = 25
        Me.grpSettings.TabStop = False
        Me.grpSettings.Text = "Settings"
        '
        'pbValidate
        '
        Me.pbValidate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbValidate.Location = New System.Drawing.Point(120, 280)
        Me.pbValidate.Name = "pbValidate"
        Me.pbValidate.Size = New System.Drawing.Size(429, 21)
        Me.pbValidate.TabIndex = 26
        Me.pbValidate.Text = "[Formatted]"
        '
        'cmdValidate
        '
        Me.cmdValidate.Location = New System.Drawing.Point(12, 278)
        Me.cmdValidate.Name = "cmdValidate"
        Me.cmdValidate.Size = New System.Drawing.Size(94, 23)
        Me.cmdValidate.TabIndex = 27
        Me.cmdValidate.Text = "&Validate"
        Me.cmdValidate.UseVisualStyleBackColor = True
        '
        'cmdImport
        '
        Me.cmdImport.Location = New System.Drawing.Point(12, 327)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(94, 23)
        Me.cmdImport.TabIndex = 28
        Me.cmdImport.Text = "&Import"
        Me.cmdImport.UseVisualStyleBackColor = True
        '
        'pbImport
        '
        Me.pbImport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbImport.Location = New System.Drawing.Point(120, 329)
        Me.pbImport.Name = "pbImport"
        Me.pbImport.Size = New System.Drawing.Size(429, 21)
        Me.pbImport.TabIndex = 29
        Me.pbImport.Text = "[Formatted]"
        '
        'lblValidateStatus
        '
        Me.lblValidateStatus.AutoSize = True
        Me.lblValidateStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblValidateStatus.Location = New System.Drawing.Point(117, 304)
        Me.lblValidateStatus.Name = "lblValidateStatus"
        Me.lblValidateStatus.Size = New System.Drawing.Size(78, 13)
        Me.lblValidateStatus.TabIndex = 30
        Me.lblValidateStatus.Text = "Validate Status"
        '
        'lblImportStatus
        '
        Me.lblImportStatus.AutoSize = True
        Me.lblImportStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblImportStatus.Location = New System.Drawing.Point(117, 353)
        Me.lblImportStatus.Name = "lblImportStatus"
        Me.lblImportStatus.Size = New System.Drawing.Size(69, 13)
        Me.lblImportStatus.TabIndex = 32
        Me.lblImportStatus.Text = "Import Status"
        '
        'editToolbar
        '
        Me.editToolbar.DesignerFlags = 1
        Me.editToolbar.DockWithinContainer = Me
        '
        'editToolbar.Ribbon
        '
        Me.editToolbar.Ribbon.ApplicationMenu.ToolAreaLeft.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {CloseTool1})
        Me.editToolbar.Ribbon.Visible = True
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        CloseTool2.SharedProps.AppearancesLarge.Appearance = Appearance1
        CloseTool2.SharedProps.Caption = "Close"
        CloseTool2.SharedProps.DescriptionOnMenu = "Close current window."
        Me.editToolbar.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {CloseTool2})
        '
        'frmImportCSV_Fill_Panel
        '
        Me.frmImportCSV_Fill_Panel.Controls.Add(Me.lblImportStatus)
        Me.frmImportCSV_Fill_Panel.Controls.Add(Me.lblValidateStatus)
        Me.frmImportCSV_Fill_Panel.Controls.Add(Me.pbImport)
        Me.frmImportCSV_Fill_Panel.Controls.Add(Me.cmdImport)
        Me.frmImportCSV_Fill_Panel.Controls.Add(Me.cmdValidate)
        Me.frmImportCSV_Fill_Panel.Controls.Add(Me.pbValidate)
        Me.frmImportCSV_Fill_Panel.Controls.Add(Me.grpSettings)
        Me.frmImportCSV_Fill_Panel.Controls.Add(Me.grpLocation)
        Me.frmImportCSV_Fill_Panel.Controls.Add(Me.grpImportInto)
        Me.frmImportCSV_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmImportCSV_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmImportCSV_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmImportCSV_Fill_Panel.Location = New System.Drawing.Point(4, 51)
        Me.frmImportCSV_Fill_Panel.Name = "frmImportCSV_Fill_Panel"
        Me.frmImportCSV_Fill_Panel.Size = New System.Drawing.Size(561, 395)
        Me.frmImportCSV_Fill_Panel.TabIndex = 0
        '
        '_frmImportCSV_Toolbars_Dock_Area_Left
        '
        Me._frmImportCSV_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmImportCSV_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmImportCSV_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmImportCSV_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmImportCSV_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmImportCSV_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 51)
        Me._frmImportCSV_Toolbars_Dock_Area_Left.Name = "_frmImportCSV_Toolbars_Dock_Area_Left"
        Me._frmImportCSV_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 395)
        Me._frmImportCSV_Toolbars_Dock_Area_Left.ToolbarsManager = Me.editToolbar
        '
        '_frmImportCSV_Toolbars_Dock_Area_Right
        '
        Me._frmImportCSV_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmImportCSV_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmImportCSV_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmImportCSV_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmImportCSV_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmImportCSV_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(565, 51)
        Me._frmImportCSV_Toolbars_Dock_Area_Right.Name = "_frmImportCSV_Toolbars_Dock_Area_Right"
        Me._frmImportCSV_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 395)
        Me._frmImportCSV_Toolbars_Dock_Area_Right.ToolbarsManager = Me.editToolbar
        '
        '_frmImportCSV_Toolbars_Dock_Area_Top
        '
        Me._frmImportCSV_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmImportCSV_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmImportCSV_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmImportCSV_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmImportCSV_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmImportCSV_Toolbars_Dock_Area_Top.Name = "_frmImportCSV_Toolbars_Dock_Area_Top"
        Me._frmImportCSV_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(569, 51)
        Me._frmImportCSV_Toolbars_Dock_Area_Top.ToolbarsManager = Me.editToolbar
        '
        '_frmImportCSV_Toolbars_Dock_Area_Bottom
        '
        Me._frmImportCSV_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmImportCSV_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmImportCSV_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmImportCSV_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmImportCSV_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmImportCSV_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 446)
        Me._frmImportCSV_Toolbars_Dock_Area_Bottom.Name = "_frmImportCSV_Toolbars_Dock_Area_Bottom"
        Me._frmImportCSV_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(569, 4)
        Me._frmImportCSV_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.editToolbar
        '
        'frmImportCSV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(569, 450)
        Me.Controls.Add(Me.frmImportCSV_Fill_Panel)
        Me.Controls.Add(Me._frmImportCSV_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmImportCSV_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmImportCSV_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmImportCSV_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(569, 450)
        Me.Name = "frmImportCSV"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import CSV File"
        Me.grpImportInto.ResumeLayout(False)
        Me.grpImportInto.PerformLayout()
        Me.grpLocation.ResumeLayout(False)
        Me.grpLocation.PerformLayout()
        Me.grpSettings.ResumeLayout(False)
        Me.grpSettings.PerformLayout()
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmImportCSV_Fill_Panel.ResumeLayout(False)
        Me.frmImportCSV_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblImportInto As System.Windows.Forms.Label
    Friend WithEvents cboImportInto As System.Windows.Forms.ComboBox
    Friend WithEvents lblFileLocation As System.Windows.Forms.Label
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents cmdOpenFile As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lblDelimiter As System.Windows.Forms.Label
    Friend WithEvents cboDelimiter As System.Windows.Forms.ComboBox
    Friend WithEvents lblDelimiterNote As System.Windows.Forms.Label
    Friend WithEvents chkFirstLineHeader As System.Windows.Forms.CheckBox
    Friend WithEvents grpImportInto As System.Windows.Forms.GroupBox
    Friend WithEvents grpLocation As System.Windows.Forms.GroupBox
    Friend WithEvents grpSettings As System.Windows.Forms.GroupBox
    Friend WithEvents pbValidate As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents cmdValidate As System.Windows.Forms.Button
    Friend WithEvents cmdImport As System.Windows.Forms.Button
    Friend WithEvents pbImport As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents lblValidateStatus As System.Windows.Forms.Label
    Friend WithEvents lblImportStatus As System.Windows.Forms.Label
    Friend WithEvents editToolbar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmImportCSV_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmImportCSV_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmImportCSV_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmImportCSV_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmImportCSV_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
