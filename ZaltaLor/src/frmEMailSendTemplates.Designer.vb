<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEMailSendTemplates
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
        Dim Appearance5 As Infragistics.Win.Appearance
        Dim ButtonTool57 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim ButtonTool58 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Select Template")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Appearance5 = New Infragistics.Win.Appearance
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Select Template")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEMailSendTemplates))
        Me.cmdSelect = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.lvwTemplates = New System.Windows.Forms.ListView
        Me.cboFilter = New System.Windows.Forms.ComboBox
        Me.lblFilter = New System.Windows.Forms.Label
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdEdit = New System.Windows.Forms.Button
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.grpTemplates = New System.Windows.Forms.GroupBox
        Me.editToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmEMailSendTemplates_Fill_Panel = New System.Windows.Forms.Panel
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.grpTemplates.SuspendLayout()
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmEMailSendTemplates_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSelect
        '
        Me.cmdSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSelect.Location = New System.Drawing.Point(369, 359)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(94, 23)
        Me.cmdSelect.TabIndex = 30
        Me.cmdSelect.Text = "&Select"
        Me.cmdSelect.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(469, 359)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 29
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'lvwTemplates
        '
        Me.lvwTemplates.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwTemplates.FullRowSelect = True
        Me.lvwTemplates.Location = New System.Drawing.Point(6, 19)
        Me.lvwTemplates.MultiSelect = False
        Me.lvwTemplates.Name = "lvwTemplates"
        Me.lvwTemplates.Size = New System.Drawing.Size(539, 259)
        Me.lvwTemplates.TabIndex = 31
        Me.lvwTemplates.UseCompatibleStateImageBehavior = False
        Me.lvwTemplates.View = System.Windows.Forms.View.Details
        '
        'cboFilter
        '
        Me.cboFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilter.FormattingEnabled = True
        Me.cboFilter.Items.AddRange(New Object() {"My Templates", "Public Templates"})
        Me.cboFilter.Location = New System.Drawing.Point(410, 12)
        Me.cboFilter.Name = "cboFilter"
        Me.cboFilter.Size = New System.Drawing.Size(153, 21)
        Me.cboFilter.TabIndex = 33
        '
        'lblFilter
        '
        Me.lblFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFilter.AutoSize = True
        Me.lblFilter.BackColor = System.Drawing.Color.Transparent
        Me.lblFilter.Location = New System.Drawing.Point(363, 15)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(32, 13)
        Me.lblFilter.TabIndex = 32
        Me.lblFilter.Text = "Filter:"
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Location = New System.Drawing.Point(206, 284)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(94, 23)
        Me.cmdDelete.TabIndex = 36
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdEdit
        '
        Me.cmdEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdEdit.Location = New System.Drawing.Point(106, 284)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(94, 23)
        Me.cmdEdit.TabIndex = 35
        Me.cmdEdit.Text = "Edit"
        Me.cmdEdit.UseVisualStyleBackColor = True
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Location = New System.Drawing.Point(6, 284)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(94, 23)
        Me.cmdAdd.TabIndex = 34
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'grpTemplates
        '
        Me.grpTemplates.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpTemplates.BackColor = System.Drawing.Color.Transparent
        Me.grpTemplates.Controls.Add(Me.lvwTemplates)
        Me.grpTemplates.Controls.Add(Me.cmdDelete)
        Me.grpTemplates.Controls.Add(Me.cmdEdit)
        Me.grpTemplates.Controls.Add(Me.cmdAdd)
        Me.grpTemplates.Location = New System.Drawing.Point(11, 39)
        Me.grpTemplates.Name = "grpTemplates"
        Me.grpTemplates.Size = New System.Drawing.Size(551, 313)
        Me.grpTemplates.TabIndex = 37
        Me.grpTemplates.TabStop = False
        Me.grpTemplates.Text = "Templates"
        '
        'editToolbar
        '
        Me.editToolbar.DesignerFlags = 1
        Me.editToolbar.DockWithinContainer = Me
        Me.editToolbar.Ribbon.ApplicationMenu.ToolAreaLeft.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool57, ButtonTool58})
        Me.editToolbar.Ribbon.Visible = True
        Appearance5.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        ButtonTool1.SharedProps.AppearancesLarge.Appearance = Appearance5
        ButtonTool1.SharedProps.Caption = "Close"
        ButtonTool1.SharedProps.DescriptionOnMenu = "Close current window."
        ButtonTool2.SharedProps.Caption = "Select Template"
        ButtonTool2.SharedProps.DescriptionOnMenu = "Use selected template for e-mail message."
        Me.editToolbar.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2})
        '
        'frmEMailSendTemplates_Fill_Panel
        '
        Me.frmEMailSendTemplates_Fill_Panel.Controls.Add(Me.grpTemplates)
        Me.frmEMailSendTemplates_Fill_Panel.Controls.Add(Me.cboFilter)
        Me.frmEMailSendTemplates_Fill_Panel.Controls.Add(Me.lblFilter)
        Me.frmEMailSendTemplates_Fill_Panel.Controls.Add(Me.cmdSelect)
        Me.frmEMailSendTemplates_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmEMailSendTemplates_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmEMailSendTemplates_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmEMailSendTemplates_Fill_Panel.Location = New System.Drawing.Point(4, 51)
        Me.frmEMailSendTemplates_Fill_Panel.Name = "frmEMailSendTemplates_Fill_Panel"
        Me.frmEMailSendTemplates_Fill_Panel.Size = New System.Drawing.Size(575, 394)
        Me.frmEMailSendTemplates_Fill_Panel.TabIndex = 0
        '
        '_frmEMailSendTemplates_Toolbars_Dock_Area_Left
        '
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 51)
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Left.Name = "_frmEMailSendTemplates_Toolbars_Dock_Area_Left"
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 394)
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Left.ToolbarsManager = Me.editToolbar
        '
        '_frmEMailSendTemplates_Toolbars_Dock_Area_Right
        '
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(579, 51)
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Right.Name = "_frmEMailSendTemplates_Toolbars_Dock_Area_Right"
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 394)
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Right.ToolbarsManager = Me.editToolbar
        '
        '_frmEMailSendTemplates_Toolbars_Dock_Area_Top
        '
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Top.Name = "_frmEMailSendTemplates_Toolbars_Dock_Area_Top"
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(583, 51)
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Top.ToolbarsManager = Me.editToolbar
        '
        '_frmEMailSendTemplates_Toolbars_Dock_Area_Bottom
        '
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 445)
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Bottom.Name = "_frmEMailSendTemplates_Toolbars_Dock_Area_Bottom"
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(583, 4)
        Me._frmEMailSendTemplates_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.editToolbar
        '
        'frmEMailSendTemplates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(583, 449)
        Me.Controls.Add(Me.frmEMailSendTemplates_Fill_Panel)
        Me.Controls.Add(Me._frmEMailSendTemplates_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmEMailSendTemplates_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmEMailSendTemplates_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmEMailSendTemplates_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(416, 405)
        Me.Name = "frmEMailSendTemplates"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "E-Mail Templates"
        Me.grpTemplates.ResumeLayout(False)
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmEMailSendTemplates_Fill_Panel.ResumeLayout(False)
        Me.frmEMailSendTemplates_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lvwTemplates As System.Windows.Forms.ListView
    Friend WithEvents cboFilter As System.Windows.Forms.ComboBox
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdEdit As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents grpTemplates As System.Windows.Forms.GroupBox
    Friend WithEvents editToolbar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmEMailSendTemplates_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmEMailSendTemplates_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmEMailSendTemplates_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmEMailSendTemplates_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmEMailSendTemplates_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
