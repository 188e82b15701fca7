<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserGroupEdit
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
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim CloseTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim RibbonTabInstance1 As Infragistics.Win.UltraWinToolbars.RibbonTab = New Infragistics.Win.UltraWinToolbars.RibbonTab("Events", "Events")
        Dim RibbonGroupInstance1 As Infragistics.Win.UltraWinToolbars.RibbonGroup = New Infragistics.Win.UltraWinToolbars.RibbonGroup("Actions", "Actions")
        Dim SaveTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim SaveTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CloseTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserGroupEdit))
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.lblAllUsers = New System.Windows.Forms.Label
        Me.lvwAllUsers = New System.Windows.Forms.ListView
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.cmdRem = New System.Windows.Forms.Button
        Me.lvwGroupUsers = New System.Windows.Forms.ListView
        Me.lblGroupUsers = New System.Windows.Forms.Label
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblGroupSecCommand = New System.Windows.Forms.Label
        Me.lvwCat = New System.Windows.Forms.ListView
        Me.lvwCatItems = New System.Windows.Forms.ListView
        Me.lblGroupCat = New System.Windows.Forms.Label
        Me.cmdNext = New System.Windows.Forms.Button
        Me.cmdPrev = New System.Windows.Forms.Button
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel
        Me.tabDetail = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.editToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmUserGroupEdit_Fill_Panel = New System.Windows.Forms.Panel
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraTabPageControl1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.tabDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDetail.SuspendLayout()
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmUserGroupEdit_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.TableLayoutPanel1)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 22)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(821, 313)
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblAllUsers, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lvwAllUsers, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdAdd, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdRem, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lvwGroupUsers, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblGroupUsers, 2, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(821, 313)
        Me.TableLayoutPanel1.TabIndex = 15
        '
        'lblAllUsers
        '
        Me.lblAllUsers.AutoSize = True
        Me.lblAllUsers.BackColor = System.Drawing.Color.Transparent
        Me.lblAllUsers.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblAllUsers.Location = New System.Drawing.Point(3, 7)
        Me.lblAllUsers.Name = "lblAllUsers"
        Me.lblAllUsers.Size = New System.Drawing.Size(394, 13)
        Me.lblAllUsers.TabIndex = 12
        Me.lblAllUsers.Text = "All Users"
        '
        'lvwAllUsers
        '
        Me.lvwAllUsers.AllowColumnReorder = True
        Me.lvwAllUsers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwAllUsers.FullRowSelect = True
        Me.lvwAllUsers.Location = New System.Drawing.Point(3, 23)
        Me.lvwAllUsers.MultiSelect = False
        Me.lvwAllUsers.Name = "lvwAllUsers"
        Me.lvwAllUsers.Size = New System.Drawing.Size(394, 258)
        Me.lvwAllUsers.TabIndex = 3
        Me.lvwAllUsers.UseCompatibleStateImageBehavior = False
        Me.lvwAllUsers.View = System.Windows.Forms.View.Details
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Location = New System.Drawing.Point(3, 287)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(394, 23)
        Me.cmdAdd.TabIndex = 4
        Me.cmdAdd.Text = ">>"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cmdRem
        '
        Me.cmdRem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRem.Location = New System.Drawing.Point(423, 287)
        Me.cmdRem.Name = "cmdRem"
        Me.cmdRem.Size = New System.Drawing.Size(395, 23)
        Me.cmdRem.TabIndex = 6
        Me.cmdRem.Text = "<<"
        Me.cmdRem.UseVisualStyleBackColor = True
        '
        'lvwGroupUsers
        '
        Me.lvwGroupUsers.AllowColumnReorder = True
        Me.lvwGroupUsers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwGroupUsers.FullRowSelect = True
        Me.lvwGroupUsers.Location = New System.Drawing.Point(423, 23)
        Me.lvwGroupUsers.MultiSelect = False
        Me.lvwGroupUsers.Name = "lvwGroupUsers"
        Me.lvwGroupUsers.Size = New System.Drawing.Size(395, 258)
        Me.lvwGroupUsers.TabIndex = 5
        Me.lvwGroupUsers.UseCompatibleStateImageBehavior = False
        Me.lvwGroupUsers.View = System.Windows.Forms.View.Details
        '
        'lblGroupUsers
        '
        Me.lblGroupUsers.AutoSize = True
        Me.lblGroupUsers.BackColor = System.Drawing.Color.Transparent
        Me.lblGroupUsers.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblGroupUsers.Location = New System.Drawing.Point(423, 7)
        Me.lblGroupUsers.Name = "lblGroupUsers"
        Me.lblGroupUsers.Size = New System.Drawing.Size(395, 13)
        Me.lblGroupUsers.TabIndex = 14
        Me.lblGroupUsers.Text = "User Group Users"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.lblGroupSecCommand)
        Me.UltraTabPageControl2.Controls.Add(Me.lvwCat)
        Me.UltraTabPageControl2.Controls.Add(Me.lvwCatItems)
        Me.UltraTabPageControl2.Controls.Add(Me.lblGroupCat)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(821, 313)
        '
        'lblGroupSecCommand
        '
        Me.lblGroupSecCommand.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGroupSecCommand.AutoSize = True
        Me.lblGroupSecCommand.BackColor = System.Drawing.Color.Transparent
        Me.lblGroupSecCommand.Location = New System.Drawing.Point(215, 10)
        Me.lblGroupSecCommand.Name = "lblGroupSecCommand"
        Me.lblGroupSecCommand.Size = New System.Drawing.Size(95, 13)
        Me.lblGroupSecCommand.TabIndex = 14
        Me.lblGroupSecCommand.Text = "Command Security"
        '
        'lvwCat
        '
        Me.lvwCat.AllowColumnReorder = True
        Me.lvwCat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lvwCat.FullRowSelect = True
        Me.lvwCat.HideSelection = False
        Me.lvwCat.Location = New System.Drawing.Point(3, 26)
        Me.lvwCat.Name = "lvwCat"
        Me.lvwCat.Size = New System.Drawing.Size(209, 293)
        Me.lvwCat.TabIndex = 7
        Me.lvwCat.UseCompatibleStateImageBehavior = False
        Me.lvwCat.View = System.Windows.Forms.View.Details
        '
        'lvwCatItems
        '
        Me.lvwCatItems.AllowColumnReorder = True
        Me.lvwCatItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwCatItems.FullRowSelect = True
        Me.lvwCatItems.HideSelection = False
        Me.lvwCatItems.Location = New System.Drawing.Point(218, 26)
        Me.lvwCatItems.Name = "lvwCatItems"
        Me.lvwCatItems.Size = New System.Drawing.Size(589, 293)
        Me.lvwCatItems.TabIndex = 8
        Me.lvwCatItems.UseCompatibleStateImageBehavior = False
        Me.lvwCatItems.View = System.Windows.Forms.View.Details
        '
        'lblGroupCat
        '
        Me.lblGroupCat.AutoSize = True
        Me.lblGroupCat.BackColor = System.Drawing.Color.Transparent
        Me.lblGroupCat.Location = New System.Drawing.Point(0, 10)
        Me.lblGroupCat.Name = "lblGroupCat"
        Me.lblGroupCat.Size = New System.Drawing.Size(98, 13)
        Me.lblGroupCat.TabIndex = 13
        Me.lblGroupCat.Text = "Security Categories"
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(429, 58)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(23, 23)
        Me.cmdNext.TabIndex = 15
        Me.cmdNext.Text = ">"
        Me.cmdNext.UseVisualStyleBackColor = True
        Me.cmdNext.Visible = False
        '
        'cmdPrev
        '
        Me.cmdPrev.Location = New System.Drawing.Point(400, 58)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(23, 23)
        Me.cmdPrev.TabIndex = 14
        Me.cmdPrev.Text = "<"
        Me.cmdPrev.UseVisualStyleBackColor = True
        Me.cmdPrev.Visible = False
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Location = New System.Drawing.Point(469, 58)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(94, 23)
        Me.cmdUpdate.TabIndex = 13
        Me.cmdUpdate.Text = "&Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        Me.cmdUpdate.Visible = False
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(569, 58)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 12
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        Me.cmdClose.Visible = False
        '
        'chkActive
        '
        Me.chkActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkActive.AutoSize = True
        Me.chkActive.BackColor = System.Drawing.Color.Transparent
        Me.chkActive.Checked = True
        Me.chkActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActive.Location = New System.Drawing.Point(767, 41)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(56, 17)
        Me.chkActive.TabIndex = 2
        Me.chkActive.Text = "Active"
        Me.chkActive.UseVisualStyleBackColor = False
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.Location = New System.Drawing.Point(80, 65)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(742, 20)
        Me.txtDescription.TabIndex = 1
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.Location = New System.Drawing.Point(80, 39)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(472, 20)
        Me.txtName.TabIndex = 0
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblDescription.Location = New System.Drawing.Point(8, 68)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(60, 13)
        Me.lblDescription.TabIndex = 18
        Me.lblDescription.Text = "Description"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Location = New System.Drawing.Point(8, 42)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(35, 13)
        Me.lblName.TabIndex = 17
        Me.lblName.Text = "Name"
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
        Me.lblStatus.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(11, 6)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(812, 23)
        Me.lblStatus.TabIndex = 39
        Me.lblStatus.WrapText = False
        '
        'tabDetail
        '
        Me.tabDetail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabDetail.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.tabDetail.Controls.Add(Me.UltraTabPageControl1)
        Me.tabDetail.Controls.Add(Me.UltraTabPageControl2)
        Me.tabDetail.Location = New System.Drawing.Point(6, 104)
        Me.tabDetail.Name = "tabDetail"
        Me.tabDetail.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.tabDetail.Size = New System.Drawing.Size(823, 336)
        Me.tabDetail.Style = CType(13, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Me.tabDetail.TabIndex = 40
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Tag = "Users"
        UltraTab1.Text = "Users"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Tag = "Security"
        UltraTab2.Text = "Command Security"
        Me.tabDetail.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.tabDetail.ViewStyle = CType(4, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(821, 313)
        '
        'editToolbar
        '
        Me.editToolbar.DesignerFlags = 1
        Me.editToolbar.DockWithinContainer = Me
        Me.editToolbar.Ribbon.ApplicationMenu.ToolAreaLeft.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {CloseTool1})
        RibbonGroupInstance1.Key = "Actions"
        SaveTool2.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        RibbonGroupInstance1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {SaveTool2})
        RibbonTabInstance1.Groups.AddRange(New Infragistics.Win.UltraWinToolbars.RibbonGroup() {RibbonGroupInstance1})
        RibbonTabInstance1.Key = "Events"
        Me.editToolbar.Ribbon.Tabs.AddRange(New Infragistics.Win.UltraWinToolbars.RibbonTab() {RibbonTabInstance1})
        Me.editToolbar.Ribbon.Visible = True
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        SaveTool1.SharedProps.AppearancesLarge.Appearance = Appearance2
        SaveTool1.SharedProps.Caption = "Save && Close"
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        CloseTool2.SharedProps.AppearancesLarge.Appearance = Appearance3
        CloseTool2.SharedProps.Caption = "Close"
        CloseTool2.SharedProps.DescriptionOnMenu = "Close current window."
        Me.editToolbar.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {SaveTool1, CloseTool2})
        '
        'frmUserGroupEdit_Fill_Panel
        '
        Me.frmUserGroupEdit_Fill_Panel.Controls.Add(Me.tabDetail)
        Me.frmUserGroupEdit_Fill_Panel.Controls.Add(Me.lblStatus)
        Me.frmUserGroupEdit_Fill_Panel.Controls.Add(Me.chkActive)
        Me.frmUserGroupEdit_Fill_Panel.Controls.Add(Me.txtDescription)
        Me.frmUserGroupEdit_Fill_Panel.Controls.Add(Me.txtName)
        Me.frmUserGroupEdit_Fill_Panel.Controls.Add(Me.lblDescription)
        Me.frmUserGroupEdit_Fill_Panel.Controls.Add(Me.lblName)
        Me.frmUserGroupEdit_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmUserGroupEdit_Fill_Panel.Controls.Add(Me.cmdPrev)
        Me.frmUserGroupEdit_Fill_Panel.Controls.Add(Me.cmdUpdate)
        Me.frmUserGroupEdit_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmUserGroupEdit_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmUserGroupEdit_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmUserGroupEdit_Fill_Panel.Location = New System.Drawing.Point(4, 147)
        Me.frmUserGroupEdit_Fill_Panel.Name = "frmUserGroupEdit_Fill_Panel"
        Me.frmUserGroupEdit_Fill_Panel.Size = New System.Drawing.Size(835, 446)
        Me.frmUserGroupEdit_Fill_Panel.TabIndex = 0
        '
        '_frmUserGroupEdit_Toolbars_Dock_Area_Left
        '
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 147)
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Left.Name = "_frmUserGroupEdit_Toolbars_Dock_Area_Left"
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 446)
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Left.ToolbarsManager = Me.editToolbar
        '
        '_frmUserGroupEdit_Toolbars_Dock_Area_Right
        '
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(839, 147)
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Right.Name = "_frmUserGroupEdit_Toolbars_Dock_Area_Right"
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 446)
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Right.ToolbarsManager = Me.editToolbar
        '
        '_frmUserGroupEdit_Toolbars_Dock_Area_Top
        '
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Top.Name = "_frmUserGroupEdit_Toolbars_Dock_Area_Top"
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(843, 147)
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Top.ToolbarsManager = Me.editToolbar
        '
        '_frmUserGroupEdit_Toolbars_Dock_Area_Bottom
        '
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 593)
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Bottom.Name = "_frmUserGroupEdit_Toolbars_Dock_Area_Bottom"
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(843, 4)
        Me._frmUserGroupEdit_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.editToolbar
        '
        'frmUserGroupEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(843, 597)
        Me.Controls.Add(Me.frmUserGroupEdit_Fill_Panel)
        Me.Controls.Add(Me._frmUserGroupEdit_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmUserGroupEdit_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmUserGroupEdit_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmUserGroupEdit_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(526, 416)
        Me.Name = "frmUserGroupEdit"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "User Group"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.tabDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDetail.ResumeLayout(False)
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmUserGroupEdit_Fill_Panel.ResumeLayout(False)
        Me.frmUserGroupEdit_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrev As System.Windows.Forms.Button
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents cmdRem As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents lvwCat As System.Windows.Forms.ListView
    Friend WithEvents lblAllUsers As System.Windows.Forms.Label
    Friend WithEvents lvwAllUsers As System.Windows.Forms.ListView
    Friend WithEvents lblGroupSecCommand As System.Windows.Forms.Label
    Friend WithEvents lblGroupCat As System.Windows.Forms.Label
    Friend WithEvents lvwCatItems As System.Windows.Forms.ListView
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lvwGroupUsers As System.Windows.Forms.ListView
    Friend WithEvents lblGroupUsers As System.Windows.Forms.Label
    Private WithEvents lblStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents tabDetail As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents editToolbar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmUserGroupEdit_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmUserGroupEdit_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmUserGroupEdit_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmUserGroupEdit_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmUserGroupEdit_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
