<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAttachEdit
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
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAttachEdit))
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.lblCategory = New System.Windows.Forms.Label
        Me.lblDescription = New System.Windows.Forms.Label
        Me.cboCategory = New System.Windows.Forms.ComboBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblFileName = New System.Windows.Forms.Label
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.cmdOpenFile = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.pbrProgress = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.editToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmAttachEdit_Fill_Panel = New System.Windows.Forms.Panel
        Me._frmAttachEdit_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAttachEdit_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAttachEdit_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAttachEdit_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmAttachEdit_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUpdate.Location = New System.Drawing.Point(220, 165)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(94, 23)
        Me.cmdUpdate.TabIndex = 4
        Me.cmdUpdate.Text = "&Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(320, 165)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 5
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'lblCategory
        '
        Me.lblCategory.AutoSize = True
        Me.lblCategory.BackColor = System.Drawing.Color.Transparent
        Me.lblCategory.Location = New System.Drawing.Point(14, 44)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(49, 13)
        Me.lblCategory.TabIndex = 16
        Me.lblCategory.Text = "Category"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblDescription.Location = New System.Drawing.Point(14, 71)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(60, 13)
        Me.lblDescription.TabIndex = 17
        Me.lblDescription.Text = "Description"
        '
        'cboCategory
        '
        Me.cboCategory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCategory.FormattingEnabled = True
        Me.cboCategory.Location = New System.Drawing.Point(100, 41)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Size = New System.Drawing.Size(314, 21)
        Me.cboCategory.TabIndex = 2
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.Location = New System.Drawing.Point(100, 68)
        Me.txtDescription.MaxLength = 255
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDescription.Size = New System.Drawing.Size(314, 51)
        Me.txtDescription.TabIndex = 3
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.BackColor = System.Drawing.Color.Transparent
        Me.lblFileName.Location = New System.Drawing.Point(14, 18)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(54, 13)
        Me.lblFileName.TabIndex = 20
        Me.lblFileName.Text = "File Name"
        '
        'txtFileName
        '
        Me.txtFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFileName.Location = New System.Drawing.Point(100, 15)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(271, 20)
        Me.txtFileName.TabIndex = 0
        '
        'cmdOpenFile
        '
        Me.cmdOpenFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOpenFile.Location = New System.Drawing.Point(377, 14)
        Me.cmdOpenFile.Name = "cmdOpenFile"
        Me.cmdOpenFile.Size = New System.Drawing.Size(37, 20)
        Me.cmdOpenFile.TabIndex = 1
        Me.cmdOpenFile.Text = "..."
        Me.cmdOpenFile.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.SupportMultiDottedExtensions = True
        Me.OpenFileDialog1.Title = "Attach File"
        '
        'pbrProgress
        '
        Me.pbrProgress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbrProgress.Location = New System.Drawing.Point(9, 136)
        Me.pbrProgress.Name = "pbrProgress"
        Me.pbrProgress.Size = New System.Drawing.Size(405, 23)
        Me.pbrProgress.TabIndex = 21
        Me.pbrProgress.Text = "[Formatted]"
        '
        'editToolbar
        '
        Me.editToolbar.DesignerFlags = 1
        Me.editToolbar.DockWithinContainer = Me
        Me.editToolbar.Ribbon.ApplicationMenu.ToolAreaLeft.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1})
        Me.editToolbar.Ribbon.Visible = True
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        ButtonTool2.SharedProps.AppearancesLarge.Appearance = Appearance1
        ButtonTool2.SharedProps.Caption = "Close"
        ButtonTool2.SharedProps.DescriptionOnMenu = "Close current window."
        Me.editToolbar.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2})
        '
        'frmAttachEdit_Fill_Panel
        '
        Me.frmAttachEdit_Fill_Panel.Controls.Add(Me.pbrProgress)
        Me.frmAttachEdit_Fill_Panel.Controls.Add(Me.cmdOpenFile)
        Me.frmAttachEdit_Fill_Panel.Controls.Add(Me.txtFileName)
        Me.frmAttachEdit_Fill_Panel.Controls.Add(Me.lblFileName)
        Me.frmAttachEdit_Fill_Panel.Controls.Add(Me.txtDescription)
        Me.frmAttachEdit_Fill_Panel.Controls.Add(Me.cboCategory)
        Me.frmAttachEdit_Fill_Panel.Controls.Add(Me.lblDescription)
        Me.frmAttachEdit_Fill_Panel.Controls.Add(Me.lblCategory)
        Me.frmAttachEdit_Fill_Panel.Controls.Add(Me.cmdUpdate)
        Me.frmAttachEdit_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmAttachEdit_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmAttachEdit_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmAttachEdit_Fill_Panel.Location = New System.Drawing.Point(4, 51)
        Me.frmAttachEdit_Fill_Panel.Name = "frmAttachEdit_Fill_Panel"
        Me.frmAttachEdit_Fill_Panel.Size = New System.Drawing.Size(426, 200)
        Me.frmAttachEdit_Fill_Panel.TabIndex = 0
        '
        '_frmAttachEdit_Toolbars_Dock_Area_Left
        '
        Me._frmAttachEdit_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAttachEdit_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAttachEdit_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmAttachEdit_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAttachEdit_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmAttachEdit_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 51)
        Me._frmAttachEdit_Toolbars_Dock_Area_Left.Name = "_frmAttachEdit_Toolbars_Dock_Area_Left"
        Me._frmAttachEdit_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 200)
        Me._frmAttachEdit_Toolbars_Dock_Area_Left.ToolbarsManager = Me.editToolbar
        '
        '_frmAttachEdit_Toolbars_Dock_Area_Right
        '
        Me._frmAttachEdit_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAttachEdit_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAttachEdit_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmAttachEdit_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAttachEdit_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmAttachEdit_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(430, 51)
        Me._frmAttachEdit_Toolbars_Dock_Area_Right.Name = "_frmAttachEdit_Toolbars_Dock_Area_Right"
        Me._frmAttachEdit_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 200)
        Me._frmAttachEdit_Toolbars_Dock_Area_Right.ToolbarsManager = Me.editToolbar
        '
        '_frmAttachEdit_Toolbars_Dock_Area_Top
        '
        Me._frmAttachEdit_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAttachEdit_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAttachEdit_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmAttachEdit_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAttachEdit_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmAttachEdit_Toolbars_Dock_Area_Top.Name = "_frmAttachEdit_Toolbars_Dock_Area_Top"
        Me._frmAttachEdit_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(434, 51)
        Me._frmAttachEdit_Toolbars_Dock_Area_Top.ToolbarsManager = Me.editToolbar
        '
        '_frmAttachEdit_Toolbars_Dock_Area_Bottom
        '
        Me._frmAttachEdit_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAttachEdit_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAttachEdit_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmAttachEdit_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAttachEdit_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmAttachEdit_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 251)
        Me._frmAttachEdit_Toolbars_Dock_Area_Bottom.Name = "_frmAttachEdit_Toolbars_Dock_Area_Bottom"
        Me._frmAttachEdit_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(434, 4)
        Me._frmAttachEdit_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.editToolbar
        '
        'frmAttachEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(434, 255)
        Me.Controls.Add(Me.frmAttachEdit_Fill_Panel)
        Me.Controls.Add(Me._frmAttachEdit_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmAttachEdit_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmAttachEdit_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmAttachEdit_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(365, 235)
        Me.Name = "frmAttachEdit"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Attachment"
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmAttachEdit_Fill_Panel.ResumeLayout(False)
        Me.frmAttachEdit_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents cboCategory As System.Windows.Forms.ComboBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblFileName As System.Windows.Forms.Label
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents cmdOpenFile As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents pbrProgress As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents editToolbar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmAttachEdit_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmAttachEdit_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAttachEdit_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAttachEdit_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAttachEdit_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
