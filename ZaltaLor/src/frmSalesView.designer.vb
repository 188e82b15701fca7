<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalesView
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalesView))
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim ExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim ExplorerBarGroup2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim ExplorerBarGroup3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.splitLeads = New System.Windows.Forms.SplitContainer
        Me.tvwLeads = New System.Windows.Forms.TreeView
        Me.imgFolderList = New System.Windows.Forms.ImageList(Me.components)
        Me.lvwLeads = New System.Windows.Forms.ListView
        Me.RightClickMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuRefresh = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuGroupByLeads = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGroupLeadNone = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuGroupLeadCountry = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGroupLeadAssigned = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGroupByOpps = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGroupOppNone = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuGroupOppCountry = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGroupOppAssigned = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGroupOppStatus = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuShowLeftPane = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHideLeftPane = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator
        Me.cmdAssignToLeads = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdAssignToOpps = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdSendMailLeads = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdSendMailOpps = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdActionPlanLeads = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdActionPlanOpps = New System.Windows.Forms.ToolStripMenuItem
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.splitOpps = New System.Windows.Forms.SplitContainer
        Me.tvwOpps = New System.Windows.Forms.TreeView
        Me.lvwOpp = New System.Windows.Forms.ListView
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.cmdEditLeadAct = New System.Windows.Forms.Button
        Me.cmdAddLeadAct = New System.Windows.Forms.Button
        Me.lvwLeadActivities = New System.Windows.Forms.ListView
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.cmdEditOppAct = New System.Windows.Forms.Button
        Me.cmdAddOppAct = New System.Windows.Forms.Button
        Me.lvwOppActivities = New System.Windows.Forms.ListView
        Me.UltraTabPageControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.cmdEditOppCont = New System.Windows.Forms.Button
        Me.cmdAddOppCont = New System.Windows.Forms.Button
        Me.lvwOppContacts = New System.Windows.Forms.ListView
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.cmdEditOppLead = New System.Windows.Forms.Button
        Me.cmdAddOppLead = New System.Windows.Forms.Button
        Me.lvwOppLeads = New System.Windows.Forms.ListView
        Me.UltraExplorerBarContainerControl1 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.cmdActionPlan = New System.Windows.Forms.LinkLabel
        Me.cmdSendMailMenu = New System.Windows.Forms.LinkLabel
        Me.cmdSalesFunnel = New System.Windows.Forms.LinkLabel
        Me.cmdAssign = New System.Windows.Forms.LinkLabel
        Me.cmdDelete = New System.Windows.Forms.LinkLabel
        Me.cmdEdit = New System.Windows.Forms.LinkLabel
        Me.cmdAdd = New System.Windows.Forms.LinkLabel
        Me.cmdRefresh = New System.Windows.Forms.LinkLabel
        Me.UltraExplorerBarContainerControl2 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.lblTotalSelected = New System.Windows.Forms.Label
        Me.lblTotalItems = New System.Windows.Forms.Label
        Me.UltraExplorerBarContainerControl3 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.cboFilter = New System.Windows.Forms.ComboBox
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.tabSalesView = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.tabDetailView = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.RightClickDetails = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuRefreshDetail = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEditDetail = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDeleteDetail = New System.Windows.Forms.ToolStripMenuItem
        Me.UltraExplorerBar1 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Me.UltraTabPageControl1.SuspendLayout()
        Me.splitLeads.Panel1.SuspendLayout()
        Me.splitLeads.Panel2.SuspendLayout()
        Me.splitLeads.SuspendLayout()
        Me.RightClickMenu.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.splitOpps.Panel1.SuspendLayout()
        Me.splitOpps.Panel2.SuspendLayout()
        Me.splitOpps.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        Me.UltraTabPageControl9.SuspendLayout()
        Me.UltraTabPageControl10.SuspendLayout()
        Me.UltraTabPageControl8.SuspendLayout()
        Me.UltraExplorerBarContainerControl1.SuspendLayout()
        Me.UltraExplorerBarContainerControl2.SuspendLayout()
        Me.UltraExplorerBarContainerControl3.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.tabSalesView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSalesView.SuspendLayout()
        CType(Me.tabDetailView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDetailView.SuspendLayout()
        Me.RightClickDetails.SuspendLayout()
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraExplorerBar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.splitLeads)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 22)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(854, 361)
        '
        'splitLeads
        '
        Me.splitLeads.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitLeads.Location = New System.Drawing.Point(0, 0)
        Me.splitLeads.Name = "splitLeads"
        '
        'splitLeads.Panel1
        '
        Me.splitLeads.Panel1.Controls.Add(Me.tvwLeads)
        '
        'splitLeads.Panel2
        '
        Me.splitLeads.Panel2.Controls.Add(Me.lvwLeads)
        Me.splitLeads.Size = New System.Drawing.Size(854, 361)
        Me.splitLeads.SplitterDistance = 139
        Me.splitLeads.TabIndex = 0
        '
        'tvwLeads
        '
        Me.tvwLeads.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwLeads.FullRowSelect = True
        Me.tvwLeads.HideSelection = False
        Me.tvwLeads.ImageIndex = 0
        Me.tvwLeads.ImageList = Me.imgFolderList
        Me.tvwLeads.Location = New System.Drawing.Point(0, 0)
        Me.tvwLeads.Name = "tvwLeads"
        Me.tvwLeads.SelectedImageIndex = 0
        Me.tvwLeads.Size = New System.Drawing.Size(139, 361)
        Me.tvwLeads.TabIndex = 1
        '
        'imgFolderList
        '
        Me.imgFolderList.ImageStream = CType(resources.GetObject("imgFolderList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgFolderList.TransparentColor = System.Drawing.Color.Transparent
        Me.imgFolderList.Images.SetKeyName(0, "Folder 2.ico")
        Me.imgFolderList.Images.SetKeyName(1, "Folder.ico")
        '
        'lvwLeads
        '
        Me.lvwLeads.AllowColumnReorder = True
        Me.lvwLeads.ContextMenuStrip = Me.RightClickMenu
        Me.lvwLeads.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwLeads.FullRowSelect = True
        Me.lvwLeads.HideSelection = False
        Me.lvwLeads.Location = New System.Drawing.Point(0, 0)
        Me.lvwLeads.Name = "lvwLeads"
        Me.lvwLeads.Size = New System.Drawing.Size(711, 361)
        Me.lvwLeads.TabIndex = 17
        Me.lvwLeads.UseCompatibleStateImageBehavior = False
        Me.lvwLeads.View = System.Windows.Forms.View.Details
        '
        'RightClickMenu
        '
        Me.RightClickMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRefresh, Me.ToolStripMenuItem1, Me.mnuAdd, Me.mnuEdit, Me.mnuDelete, Me.ToolStripMenuItem3, Me.mnuGroupByLeads, Me.mnuGroupByOpps, Me.ToolStripMenuItem6, Me.mnuShowLeftPane, Me.mnuHideLeftPane, Me.ToolStripMenuItem7, Me.cmdAssignToLeads, Me.cmdAssignToOpps, Me.cmdSendMailLeads, Me.cmdSendMailOpps, Me.cmdActionPlanLeads, Me.cmdActionPlanOpps})
        Me.RightClickMenu.Name = "RightClickMenu"
        Me.RightClickMenu.Size = New System.Drawing.Size(150, 336)
        '
        'mnuRefresh
        '
        Me.mnuRefresh.Image = CType(resources.GetObject("mnuRefresh.Image"), System.Drawing.Image)
        Me.mnuRefresh.Name = "mnuRefresh"
        Me.mnuRefresh.Size = New System.Drawing.Size(149, 22)
        Me.mnuRefresh.Text = "Refresh"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(146, 6)
        '
        'mnuAdd
        '
        Me.mnuAdd.Image = CType(resources.GetObject("mnuAdd.Image"), System.Drawing.Image)
        Me.mnuAdd.Name = "mnuAdd"
        Me.mnuAdd.Size = New System.Drawing.Size(149, 22)
        Me.mnuAdd.Text = "Add"
        '
        'mnuEdit
        '
        Me.mnuEdit.Image = CType(resources.GetObject("mnuEdit.Image"), System.Drawing.Image)
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(149, 22)
        Me.mnuEdit.Text = "Edit"
        '
        'mnuDelete
        '
        Me.mnuDelete.Image = CType(resources.GetObject("mnuDelete.Image"), System.Drawing.Image)
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(149, 22)
        Me.mnuDelete.Text = "Delete"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(146, 6)
        '
        'mnuGroupByLeads
        '
        Me.mnuGroupByLeads.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGroupLeadNone, Me.ToolStripMenuItem4, Me.mnuGroupLeadCountry, Me.mnuGroupLeadAssigned})
        Me.mnuGroupByLeads.Name = "mnuGroupByLeads"
        Me.mnuGroupByLeads.Size = New System.Drawing.Size(149, 22)
        Me.mnuGroupByLeads.Text = "Group By"
        '
        'mnuGroupLeadNone
        '
        Me.mnuGroupLeadNone.Name = "mnuGroupLeadNone"
        Me.mnuGroupLeadNone.Size = New System.Drawing.Size(117, 22)
        Me.mnuGroupLeadNone.Text = "None"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(114, 6)
        '
        'mnuGroupLeadCountry
        '
        Me.mnuGroupLeadCountry.Name = "mnuGroupLeadCountry"
        Me.mnuGroupLeadCountry.Size = New System.Drawing.Size(117, 22)
        Me.mnuGroupLeadCountry.Text = "Country"
        '
        'mnuGroupLeadAssigned
        '
        Me.mnuGroupLeadAssigned.Name = "mnuGroupLeadAssigned"
        Me.mnuGroupLeadAssigned.Size = New System.Drawing.Size(117, 22)
        Me.mnuGroupLeadAssigned.Text = "Assigned"
        '
        'mnuGroupByOpps
        '
        Me.mnuGroupByOpps.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGroupOppNone, Me.ToolStripMenuItem5, Me.mnuGroupOppCountry, Me.mnuGroupOppAssigned, Me.mnuGroupOppStatus})
        Me.mnuGroupByOpps.Name = "mnuGroupByOpps"
        Me.mnuGroupByOpps.Size = New System.Drawing.Size(149, 22)
        Me.mnuGroupByOpps.Text = "Group By"
        '
        'mnuGroupOppNone
        '
        Me.mnuGroupOppNone.Name = "mnuGroupOppNone"
        Me.mnuGroupOppNone.Size = New System.Drawing.Size(117, 22)
        Me.mnuGroupOppNone.Text = "None"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(114, 6)
        '
        'mnuGroupOppCountry
        '
        Me.mnuGroupOppCountry.Name = "mnuGroupOppCountry"
        Me.mnuGroupOppCountry.Size = New System.Drawing.Size(117, 22)
        Me.mnuGroupOppCountry.Text = "Country"
        '
        'mnuGroupOppAssigned
        '
        Me.mnuGroupOppAssigned.Name = "mnuGroupOppAssigned"
        Me.mnuGroupOppAssigned.Size = New System.Drawing.Size(117, 22)
        Me.mnuGroupOppAssigned.Text = "Assigned"
        '
        'mnuGroupOppStatus
        '
        Me.mnuGroupOppStatus.Name = "mnuGroupOppStatus"
        Me.mnuGroupOppStatus.Size = New System.Drawing.Size(117, 22)
        Me.mnuGroupOppStatus.Text = "Status"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(146, 6)
        '
        'mnuShowLeftPane
        '
        Me.mnuShowLeftPane.Name = "mnuShowLeftPane"
        Me.mnuShowLeftPane.Size = New System.Drawing.Size(149, 22)
        Me.mnuShowLeftPane.Text = "Show Left Pane"
        '
        'mnuHideLeftPane
        '
        Me.mnuHideLeftPane.Name = "mnuHideLeftPane"
        Me.mnuHideLeftPane.Size = New System.Drawing.Size(149, 22)
        Me.mnuHideLeftPane.Text = "Hide Left Pane"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(146, 6)
        '
        'cmdAssignToLeads
        '
        Me.cmdAssignToLeads.Name = "cmdAssignToLeads"
        Me.cmdAssignToLeads.Size = New System.Drawing.Size(149, 22)
        Me.cmdAssignToLeads.Text = "Assign To"
        '
        'cmdAssignToOpps
        '
        Me.cmdAssignToOpps.Name = "cmdAssignToOpps"
        Me.cmdAssignToOpps.Size = New System.Drawing.Size(149, 22)
        Me.cmdAssignToOpps.Text = "Assign To"
        '
        'cmdSendMailLeads
        '
        Me.cmdSendMailLeads.Image = CType(resources.GetObject("cmdSendMailLeads.Image"), System.Drawing.Image)
        Me.cmdSendMailLeads.Name = "cmdSendMailLeads"
        Me.cmdSendMailLeads.Size = New System.Drawing.Size(149, 22)
        Me.cmdSendMailLeads.Text = "Send E-Mail"
        '
        'cmdSendMailOpps
        '
        Me.cmdSendMailOpps.Image = CType(resources.GetObject("cmdSendMailOpps.Image"), System.Drawing.Image)
        Me.cmdSendMailOpps.Name = "cmdSendMailOpps"
        Me.cmdSendMailOpps.Size = New System.Drawing.Size(149, 22)
        Me.cmdSendMailOpps.Text = "Send E-Mail"
        '
        'cmdActionPlanLeads
        '
        Me.cmdActionPlanLeads.Image = CType(resources.GetObject("cmdActionPlanLeads.Image"), System.Drawing.Image)
        Me.cmdActionPlanLeads.Name = "cmdActionPlanLeads"
        Me.cmdActionPlanLeads.Size = New System.Drawing.Size(149, 22)
        Me.cmdActionPlanLeads.Text = "Action Plan"
        '
        'cmdActionPlanOpps
        '
        Me.cmdActionPlanOpps.Image = CType(resources.GetObject("cmdActionPlanOpps.Image"), System.Drawing.Image)
        Me.cmdActionPlanOpps.Name = "cmdActionPlanOpps"
        Me.cmdActionPlanOpps.Size = New System.Drawing.Size(149, 22)
        Me.cmdActionPlanOpps.Text = "Action Plan"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.splitOpps)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(854, 361)
        '
        'splitOpps
        '
        Me.splitOpps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitOpps.Location = New System.Drawing.Point(0, 0)
        Me.splitOpps.Name = "splitOpps"
        '
        'splitOpps.Panel1
        '
        Me.splitOpps.Panel1.Controls.Add(Me.tvwOpps)
        '
        'splitOpps.Panel2
        '
        Me.splitOpps.Panel2.Controls.Add(Me.lvwOpp)
        Me.splitOpps.Size = New System.Drawing.Size(854, 361)
        Me.splitOpps.SplitterDistance = 139
        Me.splitOpps.TabIndex = 0
        '
        'tvwOpps
        '
        Me.tvwOpps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwOpps.FullRowSelect = True
        Me.tvwOpps.HideSelection = False
        Me.tvwOpps.ImageIndex = 0
        Me.tvwOpps.ImageList = Me.imgFolderList
        Me.tvwOpps.Location = New System.Drawing.Point(0, 0)
        Me.tvwOpps.Name = "tvwOpps"
        Me.tvwOpps.SelectedImageIndex = 0
        Me.tvwOpps.Size = New System.Drawing.Size(139, 361)
        Me.tvwOpps.TabIndex = 2
        '
        'lvwOpp
        '
        Me.lvwOpp.AllowColumnReorder = True
        Me.lvwOpp.ContextMenuStrip = Me.RightClickMenu
        Me.lvwOpp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwOpp.FullRowSelect = True
        Me.lvwOpp.HideSelection = False
        Me.lvwOpp.Location = New System.Drawing.Point(0, 0)
        Me.lvwOpp.Name = "lvwOpp"
        Me.lvwOpp.Size = New System.Drawing.Size(711, 361)
        Me.lvwOpp.TabIndex = 18
        Me.lvwOpp.UseCompatibleStateImageBehavior = False
        Me.lvwOpp.View = System.Windows.Forms.View.Details
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.cmdEditLeadAct)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdAddLeadAct)
        Me.UltraTabPageControl4.Controls.Add(Me.lvwLeadActivities)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(1, 22)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(854, 258)
        '
        'cmdEditLeadAct
        '
        Me.cmdEditLeadAct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditLeadAct.Location = New System.Drawing.Point(757, 32)
        Me.cmdEditLeadAct.Name = "cmdEditLeadAct"
        Me.cmdEditLeadAct.Size = New System.Drawing.Size(94, 23)
        Me.cmdEditLeadAct.TabIndex = 35
        Me.cmdEditLeadAct.Text = "Edit"
        Me.cmdEditLeadAct.UseVisualStyleBackColor = True
        '
        'cmdAddLeadAct
        '
        Me.cmdAddLeadAct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddLeadAct.Location = New System.Drawing.Point(757, 3)
        Me.cmdAddLeadAct.Name = "cmdAddLeadAct"
        Me.cmdAddLeadAct.Size = New System.Drawing.Size(94, 23)
        Me.cmdAddLeadAct.TabIndex = 34
        Me.cmdAddLeadAct.Text = "Add"
        Me.cmdAddLeadAct.UseVisualStyleBackColor = True
        '
        'lvwLeadActivities
        '
        Me.lvwLeadActivities.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwLeadActivities.FullRowSelect = True
        Me.lvwLeadActivities.Location = New System.Drawing.Point(3, 3)
        Me.lvwLeadActivities.MultiSelect = False
        Me.lvwLeadActivities.Name = "lvwLeadActivities"
        Me.lvwLeadActivities.Size = New System.Drawing.Size(748, 253)
        Me.lvwLeadActivities.TabIndex = 22
        Me.lvwLeadActivities.UseCompatibleStateImageBehavior = False
        Me.lvwLeadActivities.View = System.Windows.Forms.View.Details
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Controls.Add(Me.cmdEditOppAct)
        Me.UltraTabPageControl9.Controls.Add(Me.cmdAddOppAct)
        Me.UltraTabPageControl9.Controls.Add(Me.lvwOppActivities)
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(854, 258)
        '
        'cmdEditOppAct
        '
        Me.cmdEditOppAct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditOppAct.Location = New System.Drawing.Point(757, 32)
        Me.cmdEditOppAct.Name = "cmdEditOppAct"
        Me.cmdEditOppAct.Size = New System.Drawing.Size(94, 23)
        Me.cmdEditOppAct.TabIndex = 40
        Me.cmdEditOppAct.Text = "Edit"
        Me.cmdEditOppAct.UseVisualStyleBackColor = True
        '
        'cmdAddOppAct
        '
        Me.cmdAddOppAct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddOppAct.Location = New System.Drawing.Point(757, 3)
        Me.cmdAddOppAct.Name = "cmdAddOppAct"
        Me.cmdAddOppAct.Size = New System.Drawing.Size(94, 23)
        Me.cmdAddOppAct.TabIndex = 39
        Me.cmdAddOppAct.Text = "Add"
        Me.cmdAddOppAct.UseVisualStyleBackColor = True
        '
        'lvwOppActivities
        '
        Me.lvwOppActivities.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwOppActivities.FullRowSelect = True
        Me.lvwOppActivities.Location = New System.Drawing.Point(3, 3)
        Me.lvwOppActivities.MultiSelect = False
        Me.lvwOppActivities.Name = "lvwOppActivities"
        Me.lvwOppActivities.Size = New System.Drawing.Size(748, 253)
        Me.lvwOppActivities.TabIndex = 38
        Me.lvwOppActivities.UseCompatibleStateImageBehavior = False
        Me.lvwOppActivities.View = System.Windows.Forms.View.Details
        '
        'UltraTabPageControl10
        '
        Me.UltraTabPageControl10.Controls.Add(Me.cmdEditOppCont)
        Me.UltraTabPageControl10.Controls.Add(Me.cmdAddOppCont)
        Me.UltraTabPageControl10.Controls.Add(Me.lvwOppContacts)
        Me.UltraTabPageControl10.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl10.Name = "UltraTabPageControl10"
        Me.UltraTabPageControl10.Size = New System.Drawing.Size(854, 258)
        '
        'cmdEditOppCont
        '
        Me.cmdEditOppCont.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditOppCont.Location = New System.Drawing.Point(757, 32)
        Me.cmdEditOppCont.Name = "cmdEditOppCont"
        Me.cmdEditOppCont.Size = New System.Drawing.Size(94, 23)
        Me.cmdEditOppCont.TabIndex = 44
        Me.cmdEditOppCont.Text = "Edit"
        Me.cmdEditOppCont.UseVisualStyleBackColor = True
        '
        'cmdAddOppCont
        '
        Me.cmdAddOppCont.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddOppCont.Location = New System.Drawing.Point(757, 3)
        Me.cmdAddOppCont.Name = "cmdAddOppCont"
        Me.cmdAddOppCont.Size = New System.Drawing.Size(94, 23)
        Me.cmdAddOppCont.TabIndex = 43
        Me.cmdAddOppCont.Text = "Add"
        Me.cmdAddOppCont.UseVisualStyleBackColor = True
        '
        'lvwOppContacts
        '
        Me.lvwOppContacts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwOppContacts.FullRowSelect = True
        Me.lvwOppContacts.Location = New System.Drawing.Point(2, 3)
        Me.lvwOppContacts.MultiSelect = False
        Me.lvwOppContacts.Name = "lvwOppContacts"
        Me.lvwOppContacts.Size = New System.Drawing.Size(749, 252)
        Me.lvwOppContacts.TabIndex = 42
        Me.lvwOppContacts.UseCompatibleStateImageBehavior = False
        Me.lvwOppContacts.View = System.Windows.Forms.View.Details
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.cmdEditOppLead)
        Me.UltraTabPageControl8.Controls.Add(Me.cmdAddOppLead)
        Me.UltraTabPageControl8.Controls.Add(Me.lvwOppLeads)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(854, 258)
        '
        'cmdEditOppLead
        '
        Me.cmdEditOppLead.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditOppLead.Location = New System.Drawing.Point(757, 32)
        Me.cmdEditOppLead.Name = "cmdEditOppLead"
        Me.cmdEditOppLead.Size = New System.Drawing.Size(94, 23)
        Me.cmdEditOppLead.TabIndex = 48
        Me.cmdEditOppLead.Text = "Edit"
        Me.cmdEditOppLead.UseVisualStyleBackColor = True
        '
        'cmdAddOppLead
        '
        Me.cmdAddOppLead.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddOppLead.Location = New System.Drawing.Point(757, 3)
        Me.cmdAddOppLead.Name = "cmdAddOppLead"
        Me.cmdAddOppLead.Size = New System.Drawing.Size(94, 23)
        Me.cmdAddOppLead.TabIndex = 47
        Me.cmdAddOppLead.Text = "Add"
        Me.cmdAddOppLead.UseVisualStyleBackColor = True
        '
        'lvwOppLeads
        '
        Me.lvwOppLeads.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwOppLeads.FullRowSelect = True
        Me.lvwOppLeads.Location = New System.Drawing.Point(2, 3)
        Me.lvwOppLeads.MultiSelect = False
        Me.lvwOppLeads.Name = "lvwOppLeads"
        Me.lvwOppLeads.Size = New System.Drawing.Size(749, 253)
        Me.lvwOppLeads.TabIndex = 46
        Me.lvwOppLeads.UseCompatibleStateImageBehavior = False
        Me.lvwOppLeads.View = System.Windows.Forms.View.Details
        '
        'UltraExplorerBarContainerControl1
        '
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmdActionPlan)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmdSendMailMenu)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmdSalesFunnel)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmdAssign)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmdDelete)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmdEdit)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmdAdd)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmdRefresh)
        Me.UltraExplorerBarContainerControl1.Location = New System.Drawing.Point(18, 40)
        Me.UltraExplorerBarContainerControl1.Name = "UltraExplorerBarContainerControl1"
        Me.UltraExplorerBarContainerControl1.Size = New System.Drawing.Size(158, 264)
        Me.UltraExplorerBarContainerControl1.TabIndex = 0
        '
        'cmdActionPlan
        '
        Me.cmdActionPlan.BackColor = System.Drawing.Color.Transparent
        Me.cmdActionPlan.Image = CType(resources.GetObject("cmdActionPlan.Image"), System.Drawing.Image)
        Me.cmdActionPlan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdActionPlan.Location = New System.Drawing.Point(30, 185)
        Me.cmdActionPlan.Name = "cmdActionPlan"
        Me.cmdActionPlan.Size = New System.Drawing.Size(103, 26)
        Me.cmdActionPlan.TabIndex = 13
        Me.cmdActionPlan.TabStop = True
        Me.cmdActionPlan.Text = "Action Plan"
        Me.cmdActionPlan.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdSendMailMenu
        '
        Me.cmdSendMailMenu.BackColor = System.Drawing.Color.Transparent
        Me.cmdSendMailMenu.Image = CType(resources.GetObject("cmdSendMailMenu.Image"), System.Drawing.Image)
        Me.cmdSendMailMenu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSendMailMenu.Location = New System.Drawing.Point(30, 159)
        Me.cmdSendMailMenu.Name = "cmdSendMailMenu"
        Me.cmdSendMailMenu.Size = New System.Drawing.Size(103, 26)
        Me.cmdSendMailMenu.TabIndex = 12
        Me.cmdSendMailMenu.TabStop = True
        Me.cmdSendMailMenu.Text = "Send E-Mail"
        Me.cmdSendMailMenu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdSalesFunnel
        '
        Me.cmdSalesFunnel.BackColor = System.Drawing.Color.Transparent
        Me.cmdSalesFunnel.Image = CType(resources.GetObject("cmdSalesFunnel.Image"), System.Drawing.Image)
        Me.cmdSalesFunnel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSalesFunnel.Location = New System.Drawing.Point(30, 225)
        Me.cmdSalesFunnel.Name = "cmdSalesFunnel"
        Me.cmdSalesFunnel.Size = New System.Drawing.Size(107, 26)
        Me.cmdSalesFunnel.TabIndex = 10
        Me.cmdSalesFunnel.TabStop = True
        Me.cmdSalesFunnel.Text = "Sales Funnel"
        Me.cmdSalesFunnel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdAssign
        '
        Me.cmdAssign.BackColor = System.Drawing.Color.Transparent
        Me.cmdAssign.Image = CType(resources.GetObject("cmdAssign.Image"), System.Drawing.Image)
        Me.cmdAssign.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAssign.Location = New System.Drawing.Point(30, 133)
        Me.cmdAssign.Name = "cmdAssign"
        Me.cmdAssign.Size = New System.Drawing.Size(93, 26)
        Me.cmdAssign.TabIndex = 9
        Me.cmdAssign.TabStop = True
        Me.cmdAssign.Text = "Assign To"
        Me.cmdAssign.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.Color.Transparent
        Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
        Me.cmdDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDelete.Location = New System.Drawing.Point(30, 94)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(93, 26)
        Me.cmdDelete.TabIndex = 8
        Me.cmdDelete.TabStop = True
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdEdit
        '
        Me.cmdEdit.BackColor = System.Drawing.Color.Transparent
        Me.cmdEdit.Image = CType(resources.GetObject("cmdEdit.Image"), System.Drawing.Image)
        Me.cmdEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdEdit.Location = New System.Drawing.Point(30, 68)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(93, 26)
        Me.cmdEdit.TabIndex = 7
        Me.cmdEdit.TabStop = True
        Me.cmdEdit.Text = "Edit"
        Me.cmdEdit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdAdd
        '
        Me.cmdAdd.BackColor = System.Drawing.Color.Transparent
        Me.cmdAdd.Image = CType(resources.GetObject("cmdAdd.Image"), System.Drawing.Image)
        Me.cmdAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAdd.Location = New System.Drawing.Point(30, 42)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(93, 26)
        Me.cmdAdd.TabIndex = 6
        Me.cmdAdd.TabStop = True
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdRefresh
        '
        Me.cmdRefresh.BackColor = System.Drawing.Color.Transparent
        Me.cmdRefresh.Image = CType(resources.GetObject("cmdRefresh.Image"), System.Drawing.Image)
        Me.cmdRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdRefresh.Location = New System.Drawing.Point(30, 16)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(93, 26)
        Me.cmdRefresh.TabIndex = 5
        Me.cmdRefresh.TabStop = True
        Me.cmdRefresh.Text = "Refresh"
        Me.cmdRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraExplorerBarContainerControl2
        '
        Me.UltraExplorerBarContainerControl2.Controls.Add(Me.lblTotalSelected)
        Me.UltraExplorerBarContainerControl2.Controls.Add(Me.lblTotalItems)
        Me.UltraExplorerBarContainerControl2.Location = New System.Drawing.Point(18, 345)
        Me.UltraExplorerBarContainerControl2.Name = "UltraExplorerBarContainerControl2"
        Me.UltraExplorerBarContainerControl2.Size = New System.Drawing.Size(158, 88)
        Me.UltraExplorerBarContainerControl2.TabIndex = 1
        '
        'lblTotalSelected
        '
        Me.lblTotalSelected.AutoSize = True
        Me.lblTotalSelected.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalSelected.Location = New System.Drawing.Point(13, 51)
        Me.lblTotalSelected.Name = "lblTotalSelected"
        Me.lblTotalSelected.Size = New System.Drawing.Size(92, 13)
        Me.lblTotalSelected.TabIndex = 3
        Me.lblTotalSelected.Text = "0 Selected Item(s)"
        '
        'lblTotalItems
        '
        Me.lblTotalItems.AutoSize = True
        Me.lblTotalItems.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalItems.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalItems.Location = New System.Drawing.Point(13, 16)
        Me.lblTotalItems.Name = "lblTotalItems"
        Me.lblTotalItems.Size = New System.Drawing.Size(47, 13)
        Me.lblTotalItems.TabIndex = 2
        Me.lblTotalItems.Text = "0 Item(s)"
        '
        'UltraExplorerBarContainerControl3
        '
        Me.UltraExplorerBarContainerControl3.Controls.Add(Me.cboFilter)
        Me.UltraExplorerBarContainerControl3.Location = New System.Drawing.Point(18, 474)
        Me.UltraExplorerBarContainerControl3.Name = "UltraExplorerBarContainerControl3"
        Me.UltraExplorerBarContainerControl3.Size = New System.Drawing.Size(158, 54)
        Me.UltraExplorerBarContainerControl3.TabIndex = 2
        '
        'cboFilter
        '
        Me.cboFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilter.FormattingEnabled = True
        Me.cboFilter.Items.AddRange(New Object() {"My Sales Items", "All Sales Items", "Inactive Items"})
        Me.cboFilter.Location = New System.Drawing.Point(3, 13)
        Me.cboFilter.Name = "cboFilter"
        Me.cboFilter.Size = New System.Drawing.Size(152, 21)
        Me.cboFilter.TabIndex = 30
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(194, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.tabSalesView)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.tabDetailView)
        Me.SplitContainer1.Size = New System.Drawing.Size(856, 669)
        Me.SplitContainer1.SplitterDistance = 384
        Me.SplitContainer1.TabIndex = 33
        '
        'tabSalesView
        '
        Me.tabSalesView.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.tabSalesView.Controls.Add(Me.UltraTabPageControl1)
        Me.tabSalesView.Controls.Add(Me.UltraTabPageControl2)
        Me.tabSalesView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabSalesView.Location = New System.Drawing.Point(0, 0)
        Me.tabSalesView.Name = "tabSalesView"
        Me.tabSalesView.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.tabSalesView.Size = New System.Drawing.Size(856, 384)
        Me.tabSalesView.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2003
        Me.tabSalesView.TabIndex = 0
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Tag = "Leads"
        UltraTab1.Text = "Leads"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Tag = "Opportunities"
        UltraTab2.Text = "Opportunities"
        Me.tabSalesView.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.tabSalesView.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(854, 361)
        '
        'tabDetailView
        '
        Me.tabDetailView.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.tabDetailView.Controls.Add(Me.UltraTabPageControl4)
        Me.tabDetailView.Controls.Add(Me.UltraTabPageControl8)
        Me.tabDetailView.Controls.Add(Me.UltraTabPageControl9)
        Me.tabDetailView.Controls.Add(Me.UltraTabPageControl10)
        Me.tabDetailView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabDetailView.Location = New System.Drawing.Point(0, 0)
        Me.tabDetailView.Name = "tabDetailView"
        Me.tabDetailView.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.tabDetailView.Size = New System.Drawing.Size(856, 281)
        Me.tabDetailView.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2003
        Me.tabDetailView.TabIndex = 0
        UltraTab3.Key = "tabLeadActivities"
        UltraTab3.TabPage = Me.UltraTabPageControl4
        UltraTab3.Tag = "tabLeadActivities"
        UltraTab3.Text = "Activities"
        UltraTab4.Key = "tabOppActivities"
        UltraTab4.TabPage = Me.UltraTabPageControl9
        UltraTab4.Tag = "tabOppActivities"
        UltraTab4.Text = "Activities"
        UltraTab5.Key = "tabOppContacts"
        UltraTab5.TabPage = Me.UltraTabPageControl10
        UltraTab5.Tag = "tabOppContacts"
        UltraTab5.Text = "Contacts"
        UltraTab6.Key = "tabOppLeads"
        UltraTab6.TabPage = Me.UltraTabPageControl8
        UltraTab6.Tag = "tabOppLeads"
        UltraTab6.Text = "Leads"
        Me.tabDetailView.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab3, UltraTab4, UltraTab5, UltraTab6})
        Me.tabDetailView.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(854, 258)
        '
        'RightClickDetails
        '
        Me.RightClickDetails.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRefreshDetail, Me.ToolStripMenuItem2, Me.mnuEditDetail, Me.mnuDeleteDetail})
        Me.RightClickDetails.Name = "RightClickDetails"
        Me.RightClickDetails.Size = New System.Drawing.Size(113, 76)
        '
        'mnuRefreshDetail
        '
        Me.mnuRefreshDetail.Name = "mnuRefreshDetail"
        Me.mnuRefreshDetail.Size = New System.Drawing.Size(112, 22)
        Me.mnuRefreshDetail.Text = "Refresh"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(109, 6)
        '
        'mnuEditDetail
        '
        Me.mnuEditDetail.Name = "mnuEditDetail"
        Me.mnuEditDetail.Size = New System.Drawing.Size(112, 22)
        Me.mnuEditDetail.Text = "Edit"
        '
        'mnuDeleteDetail
        '
        Me.mnuDeleteDetail.Name = "mnuDeleteDetail"
        Me.mnuDeleteDetail.Size = New System.Drawing.Size(112, 22)
        Me.mnuDeleteDetail.Text = "Delete"
        '
        'UltraExplorerBar1
        '
        Me.UltraExplorerBar1.Controls.Add(Me.UltraExplorerBarContainerControl1)
        Me.UltraExplorerBar1.Controls.Add(Me.UltraExplorerBarContainerControl2)
        Me.UltraExplorerBar1.Controls.Add(Me.UltraExplorerBarContainerControl3)
        Me.UltraExplorerBar1.Dock = System.Windows.Forms.DockStyle.Left
        ExplorerBarGroup1.Container = Me.UltraExplorerBarContainerControl1
        ExplorerBarGroup1.Settings.ContainerHeight = 264
        ExplorerBarGroup1.Text = "Actions"
        ExplorerBarGroup2.Container = Me.UltraExplorerBarContainerControl2
        ExplorerBarGroup2.Settings.ContainerHeight = 88
        ExplorerBarGroup2.Text = "Status"
        ExplorerBarGroup3.Container = Me.UltraExplorerBarContainerControl3
        ExplorerBarGroup3.Settings.ContainerHeight = 54
        ExplorerBarGroup3.Text = "Filters"
        Me.UltraExplorerBar1.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {ExplorerBarGroup1, ExplorerBarGroup2, ExplorerBarGroup3})
        Me.UltraExplorerBar1.GroupSettings.Style = Infragistics.Win.UltraWinExplorerBar.GroupStyle.ControlContainer
        Me.UltraExplorerBar1.Location = New System.Drawing.Point(0, 0)
        Me.UltraExplorerBar1.Name = "UltraExplorerBar1"
        Me.UltraExplorerBar1.Size = New System.Drawing.Size(194, 669)
        Me.UltraExplorerBar1.TabIndex = 34
        Me.UltraExplorerBar1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.ViewStyle = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle.Office2003
        '
        'frmSalesView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1050, 669)
        Me.ContextMenuStrip = Me.RightClickMenu
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.UltraExplorerBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(628, 473)
        Me.Name = "frmSalesView"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "Sales View"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.splitLeads.Panel1.ResumeLayout(False)
        Me.splitLeads.Panel2.ResumeLayout(False)
        Me.splitLeads.ResumeLayout(False)
        Me.RightClickMenu.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.splitOpps.Panel1.ResumeLayout(False)
        Me.splitOpps.Panel2.ResumeLayout(False)
        Me.splitOpps.ResumeLayout(False)
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl9.ResumeLayout(False)
        Me.UltraTabPageControl10.ResumeLayout(False)
        Me.UltraTabPageControl8.ResumeLayout(False)
        Me.UltraExplorerBarContainerControl1.ResumeLayout(False)
        Me.UltraExplorerBarContainerControl2.ResumeLayout(False)
        Me.UltraExplorerBarContainerControl2.PerformLayout()
        Me.UltraExplorerBarContainerControl3.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.tabSalesView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSalesView.ResumeLayout(False)
        CType(Me.tabDetailView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDetailView.ResumeLayout(False)
        Me.RightClickDetails.ResumeLayout(False)
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraExplorerBar1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tvwLeads As System.Windows.Forms.TreeView
    Friend WithEvents imgFolderList As System.Windows.Forms.ImageList
    Friend WithEvents lvwLeads As System.Windows.Forms.ListView
    Friend WithEvents RightClickMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuGroupByLeads As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGroupLeadNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuGroupLeadCountry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGroupLeadAssigned As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGroupByOpps As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGroupOppNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuGroupOppCountry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGroupOppAssigned As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGroupOppStatus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuShowLeftPane As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHideLeftPane As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdAssignToLeads As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdAssignToOpps As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tvwOpps As System.Windows.Forms.TreeView
    Friend WithEvents lvwOpp As System.Windows.Forms.ListView
    Friend WithEvents UltraExplorerBarContainerControl1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents cmdAssign As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdDelete As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdEdit As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdAdd As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdRefresh As System.Windows.Forms.LinkLabel
    Friend WithEvents UltraExplorerBarContainerControl2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents lblTotalSelected As System.Windows.Forms.Label
    Friend WithEvents lblTotalItems As System.Windows.Forms.Label
    Friend WithEvents cboFilter As System.Windows.Forms.ComboBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents RightClickDetails As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuRefreshDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuEditDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UltraExplorerBar1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
End Class
