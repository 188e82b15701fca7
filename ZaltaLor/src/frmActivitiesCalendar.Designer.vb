<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActivitiesCalendar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmActivitiesCalendar))
        Dim UltraExplorerBarGroup2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarGroup3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarGroup4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarGroup5 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        UltraExplorerBarGroup2 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        UltraExplorerBarGroup3 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        UltraExplorerBarGroup4 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        UltraExplorerBarGroup5 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lvwActivities = New System.Windows.Forms.ListView
        Me.ActivitiesRightClickMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuActivityRefresh = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuActivityAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuActivityEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuActivityDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuActGroupBy = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuActGroupNone = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuActGroupType = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuActGroupAssigned = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuActGroupDueDate = New System.Windows.Forms.ToolStripMenuItem
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lvwToDo = New System.Windows.Forms.ListView
        Me.ToDoRightClickMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuToDoRefresh = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuToDoAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuToDoEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuToDoDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuToDoGroupBy = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuToDoGroupNone = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuToDoGroupImportance = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuToDoAssigned = New System.Windows.Forms.ToolStripMenuItem
        Me.UltraExplorerBarContainerControl1 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.cmdMonthView = New System.Windows.Forms.LinkLabel
        Me.cmd7WeekView = New System.Windows.Forms.LinkLabel
        Me.cmd5WeekView = New System.Windows.Forms.LinkLabel
        Me.cmdDayVew = New System.Windows.Forms.LinkLabel
        Me.cmdDelete = New System.Windows.Forms.LinkLabel
        Me.cmdEdit = New System.Windows.Forms.LinkLabel
        Me.cmdAdd = New System.Windows.Forms.LinkLabel
        Me.cmdRefresh = New System.Windows.Forms.LinkLabel
        Me.UltraExplorerBarContainerControl2 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.lblTotalSelected = New System.Windows.Forms.Label
        Me.lblTotalItems = New System.Windows.Forms.Label
        Me.UltraExplorerBarContainerControl3 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.cboFilter = New System.Windows.Forms.ComboBox
        Me.UltraExplorerBarContainerControl4 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.UltraMonthViewMulti1 = New Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
        Me.CalendarInfoShare = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.CalendarLookFeel = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
        Me.RightClickMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuRefresh = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAddCal = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDayView = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuWeekView = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMonthView = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuShowBottomPane = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHideBottomPane = New System.Windows.Forms.ToolStripMenuItem
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.calMonthView = New Infragistics.Win.UltraWinSchedule.UltraMonthViewSingle
        Me.calWeekView = New Infragistics.Win.UltraWinSchedule.UltraWeekView
        Me.calDayView = New Infragistics.Win.UltraWinSchedule.UltraDayView
        Me.tabDetails = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraExplorerBar1 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Me.UltraTabPageControl1.SuspendLayout()
        Me.ActivitiesRightClickMenu.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.ToDoRightClickMenu.SuspendLayout()
        Me.UltraExplorerBarContainerControl1.SuspendLayout()
        Me.UltraExplorerBarContainerControl2.SuspendLayout()
        Me.UltraExplorerBarContainerControl3.SuspendLayout()
        Me.UltraExplorerBarContainerControl4.SuspendLayout()
        CType(Me.UltraMonthViewMulti1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RightClickMenu.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.calMonthView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.calWeekView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.calDayView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDetails.SuspendLayout()
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraExplorerBar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.lvwActivities)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 22)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(835, 160)
        '
        'lvwActivities
        '
        Me.lvwActivities.AllowColumnReorder = True
        Me.lvwActivities.ContextMenuStrip = Me.ActivitiesRightClickMenu
        Me.lvwActivities.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwActivities.FullRowSelect = True
        Me.lvwActivities.HideSelection = False
        Me.lvwActivities.Location = New System.Drawing.Point(0, 0)
        Me.lvwActivities.Name = "lvwActivities"
        Me.lvwActivities.Size = New System.Drawing.Size(835, 160)
        Me.lvwActivities.TabIndex = 10
        Me.lvwActivities.UseCompatibleStateImageBehavior = False
        Me.lvwActivities.View = System.Windows.Forms.View.Details
        '
        'ActivitiesRightClickMenu
        '
        Me.ActivitiesRightClickMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuActivityRefresh, Me.ToolStripMenuItem2, Me.mnuActivityAdd, Me.mnuActivityEdit, Me.mnuActivityDelete, Me.ToolStripMenuItem4, Me.mnuActGroupBy})
        Me.ActivitiesRightClickMenu.Name = "ActivitiesRightClickMenu"
        Me.ActivitiesRightClickMenu.Size = New System.Drawing.Size(119, 126)
        '
        'mnuActivityRefresh
        '
        Me.mnuActivityRefresh.Image = CType(resources.GetObject("mnuActivityRefresh.Image"), System.Drawing.Image)
        Me.mnuActivityRefresh.Name = "mnuActivityRefresh"
        Me.mnuActivityRefresh.Size = New System.Drawing.Size(118, 22)
        Me.mnuActivityRefresh.Text = "Refresh"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(115, 6)
        '
        'mnuActivityAdd
        '
        Me.mnuActivityAdd.Image = CType(resources.GetObject("mnuActivityAdd.Image"), System.Drawing.Image)
        Me.mnuActivityAdd.Name = "mnuActivityAdd"
        Me.mnuActivityAdd.Size = New System.Drawing.Size(118, 22)
        Me.mnuActivityAdd.Text = "Add"
        '
        'mnuActivityEdit
        '
        Me.mnuActivityEdit.Image = CType(resources.GetObject("mnuActivityEdit.Image"), System.Drawing.Image)
        Me.mnuActivityEdit.Name = "mnuActivityEdit"
        Me.mnuActivityEdit.Size = New System.Drawing.Size(118, 22)
        Me.mnuActivityEdit.Text = "Edit"
        '
        'mnuActivityDelete
        '
        Me.mnuActivityDelete.Image = CType(resources.GetObject("mnuActivityDelete.Image"), System.Drawing.Image)
        Me.mnuActivityDelete.Name = "mnuActivityDelete"
        Me.mnuActivityDelete.Size = New System.Drawing.Size(118, 22)
        Me.mnuActivityDelete.Text = "Delete"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(115, 6)
        '
        'mnuActGroupBy
        '
        Me.mnuActGroupBy.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuActGroupNone, Me.ToolStripMenuItem6, Me.mnuActGroupType, Me.mnuActGroupAssigned, Me.mnuActGroupDueDate})
        Me.mnuActGroupBy.Name = "mnuActGroupBy"
        Me.mnuActGroupBy.Size = New System.Drawing.Size(118, 22)
        Me.mnuActGroupBy.Text = "Group By"
        '
        'mnuActGroupNone
        '
        Me.mnuActGroupNone.Name = "mnuActGroupNone"
        Me.mnuActGroupNone.Size = New System.Drawing.Size(119, 22)
        Me.mnuActGroupNone.Text = "None"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(116, 6)
        '
        'mnuActGroupType
        '
        Me.mnuActGroupType.Name = "mnuActGroupType"
        Me.mnuActGroupType.Size = New System.Drawing.Size(119, 22)
        Me.mnuActGroupType.Text = "Type"
        '
        'mnuActGroupAssigned
        '
        Me.mnuActGroupAssigned.Name = "mnuActGroupAssigned"
        Me.mnuActGroupAssigned.Size = New System.Drawing.Size(119, 22)
        Me.mnuActGroupAssigned.Text = "Assigned"
        '
        'mnuActGroupDueDate
        '
        Me.mnuActGroupDueDate.Name = "mnuActGroupDueDate"
        Me.mnuActGroupDueDate.Size = New System.Drawing.Size(119, 22)
        Me.mnuActGroupDueDate.Text = "Due Date"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.lvwToDo)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(835, 160)
        '
        'lvwToDo
        '
        Me.lvwToDo.AllowColumnReorder = True
        Me.lvwToDo.ContextMenuStrip = Me.ToDoRightClickMenu
        Me.lvwToDo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwToDo.FullRowSelect = True
        Me.lvwToDo.HideSelection = False
        Me.lvwToDo.Location = New System.Drawing.Point(0, 0)
        Me.lvwToDo.Name = "lvwToDo"
        Me.lvwToDo.Size = New System.Drawing.Size(835, 160)
        Me.lvwToDo.TabIndex = 18
        Me.lvwToDo.UseCompatibleStateImageBehavior = False
        Me.lvwToDo.View = System.Windows.Forms.View.Details
        '
        'ToDoRightClickMenu
        '
        Me.ToDoRightClickMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToDoRefresh, Me.ToolStripMenuItem3, Me.mnuToDoAdd, Me.mnuToDoEdit, Me.mnuToDoDelete, Me.ToolStripMenuItem5, Me.mnuToDoGroupBy})
        Me.ToDoRightClickMenu.Name = "ToDoRightClickMenu"
        Me.ToDoRightClickMenu.Size = New System.Drawing.Size(119, 126)
        '
        'mnuToDoRefresh
        '
        Me.mnuToDoRefresh.Image = CType(resources.GetObject("mnuToDoRefresh.Image"), System.Drawing.Image)
        Me.mnuToDoRefresh.Name = "mnuToDoRefresh"
        Me.mnuToDoRefresh.Size = New System.Drawing.Size(118, 22)
        Me.mnuToDoRefresh.Text = "Refresh"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(115, 6)
        '
        'mnuToDoAdd
        '
        Me.mnuToDoAdd.Image = CType(resources.GetObject("mnuToDoAdd.Image"), System.Drawing.Image)
        Me.mnuToDoAdd.Name = "mnuToDoAdd"
        Me.mnuToDoAdd.Size = New System.Drawing.Size(118, 22)
        Me.mnuToDoAdd.Text = "Add"
        '
        'mnuToDoEdit
        '
        Me.mnuToDoEdit.Image = CType(resources.GetObject("mnuToDoEdit.Image"), System.Drawing.Image)
        Me.mnuToDoEdit.Name = "mnuToDoEdit"
        Me.mnuToDoEdit.Size = New System.Drawing.Size(118, 22)
        Me.mnuToDoEdit.Text = "Edit"
        '
        'mnuToDoDelete
        '
        Me.mnuToDoDelete.Image = CType(resources.GetObject("mnuToDoDelete.Image"), System.Drawing.Image)
        Me.mnuToDoDelete.Name = "mnuToDoDelete"
        Me.mnuToDoDelete.Size = New System.Drawing.Size(118, 22)
        Me.mnuToDoDelete.Text = "Delete"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(115, 6)
        '
        'mnuToDoGroupBy
        '
        Me.mnuToDoGroupBy.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToDoGroupNone, Me.ToolStripMenuItem7, Me.mnuToDoGroupImportance, Me.mnuToDoAssigned})
        Me.mnuToDoGroupBy.Name = "mnuToDoGroupBy"
        Me.mnuToDoGroupBy.Size = New System.Drawing.Size(118, 22)
        Me.mnuToDoGroupBy.Text = "Group By"
        '
        'mnuToDoGroupNone
        '
        Me.mnuToDoGroupNone.Name = "mnuToDoGroupNone"
        Me.mnuToDoGroupNone.Size = New System.Drawing.Size(129, 22)
        Me.mnuToDoGroupNone.Text = "None"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(126, 6)
        '
        'mnuToDoGroupImportance
        '
        Me.mnuToDoGroupImportance.Name = "mnuToDoGroupImportance"
        Me.mnuToDoGroupImportance.Size = New System.Drawing.Size(129, 22)
        Me.mnuToDoGroupImportance.Text = "Importance"
        '
        'mnuToDoAssigned
        '
        Me.mnuToDoAssigned.Name = "mnuToDoAssigned"
        Me.mnuToDoAssigned.Size = New System.Drawing.Size(129, 22)
        Me.mnuToDoAssigned.Text = "Assigned"
        '
        'UltraExplorerBarContainerControl1
        '
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmdMonthView)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmd7WeekView)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmd5WeekView)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmdDayVew)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmdDelete)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmdEdit)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmdAdd)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmdRefresh)
        Me.UltraExplorerBarContainerControl1.Location = New System.Drawing.Point(18, 40)
        Me.UltraExplorerBarContainerControl1.Name = "UltraExplorerBarContainerControl1"
        Me.UltraExplorerBarContainerControl1.Size = New System.Drawing.Size(158, 244)
        Me.UltraExplorerBarContainerControl1.TabIndex = 0
        '
        'cmdMonthView
        '
        Me.cmdMonthView.BackColor = System.Drawing.Color.Transparent
        Me.cmdMonthView.Image = CType(resources.GetObject("cmdMonthView.Image"), System.Drawing.Image)
        Me.cmdMonthView.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdMonthView.Location = New System.Drawing.Point(30, 211)
        Me.cmdMonthView.Name = "cmdMonthView"
        Me.cmdMonthView.Size = New System.Drawing.Size(93, 26)
        Me.cmdMonthView.TabIndex = 12
        Me.cmdMonthView.TabStop = True
        Me.cmdMonthView.Text = "Month"
        Me.cmdMonthView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmd7WeekView
        '
        Me.cmd7WeekView.BackColor = System.Drawing.Color.Transparent
        Me.cmd7WeekView.Image = CType(resources.GetObject("cmd7WeekView.Image"), System.Drawing.Image)
        Me.cmd7WeekView.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd7WeekView.Location = New System.Drawing.Point(30, 185)
        Me.cmd7WeekView.Name = "cmd7WeekView"
        Me.cmd7WeekView.Size = New System.Drawing.Size(93, 26)
        Me.cmd7WeekView.TabIndex = 11
        Me.cmd7WeekView.TabStop = True
        Me.cmd7WeekView.Text = "Week"
        Me.cmd7WeekView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmd5WeekView
        '
        Me.cmd5WeekView.BackColor = System.Drawing.Color.Transparent
        Me.cmd5WeekView.Image = CType(resources.GetObject("cmd5WeekView.Image"), System.Drawing.Image)
        Me.cmd5WeekView.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd5WeekView.Location = New System.Drawing.Point(30, 159)
        Me.cmd5WeekView.Name = "cmd5WeekView"
        Me.cmd5WeekView.Size = New System.Drawing.Size(93, 26)
        Me.cmd5WeekView.TabIndex = 10
        Me.cmd5WeekView.TabStop = True
        Me.cmd5WeekView.Text = "Week"
        Me.cmd5WeekView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdDayVew
        '
        Me.cmdDayVew.BackColor = System.Drawing.Color.Transparent
        Me.cmdDayVew.Image = CType(resources.GetObject("cmdDayVew.Image"), System.Drawing.Image)
        Me.cmdDayVew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDayVew.Location = New System.Drawing.Point(30, 133)
        Me.cmdDayVew.Name = "cmdDayVew"
        Me.cmdDayVew.Size = New System.Drawing.Size(93, 26)
        Me.cmdDayVew.TabIndex = 9
        Me.cmdDayVew.TabStop = True
        Me.cmdDayVew.Text = "Day View"
        Me.cmdDayVew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.UltraExplorerBarContainerControl2.Location = New System.Drawing.Point(18, 325)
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
        Me.UltraExplorerBarContainerControl3.Location = New System.Drawing.Point(18, 454)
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
        Me.cboFilter.Items.AddRange(New Object() {"My Calendar", "Shared Calendar"})
        Me.cboFilter.Location = New System.Drawing.Point(3, 13)
        Me.cboFilter.Name = "cboFilter"
        Me.cboFilter.Size = New System.Drawing.Size(152, 21)
        Me.cboFilter.TabIndex = 17
        '
        'UltraExplorerBarContainerControl4
        '
        Me.UltraExplorerBarContainerControl4.Controls.Add(Me.UltraMonthViewMulti1)
        Me.UltraExplorerBarContainerControl4.Location = New System.Drawing.Point(18, 549)
        Me.UltraExplorerBarContainerControl4.Name = "UltraExplorerBarContainerControl4"
        Me.UltraExplorerBarContainerControl4.Size = New System.Drawing.Size(158, 128)
        Me.UltraExplorerBarContainerControl4.TabIndex = 3
        '
        'UltraMonthViewMulti1
        '
        Me.UltraMonthViewMulti1.BackColor = System.Drawing.SystemColors.Window
        Me.UltraMonthViewMulti1.CalendarInfo = Me.CalendarInfoShare
        Me.UltraMonthViewMulti1.CalendarLook = Me.CalendarLookFeel
        Me.UltraMonthViewMulti1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraMonthViewMulti1.Location = New System.Drawing.Point(0, 0)
        Me.UltraMonthViewMulti1.Name = "UltraMonthViewMulti1"
        Me.UltraMonthViewMulti1.Size = New System.Drawing.Size(142, 124)
        Me.UltraMonthViewMulti1.TabIndex = 0
        '
        'CalendarInfoShare
        '
        Me.CalendarInfoShare.DataBindingsForAppointments.BindingContextControl = Me
        Me.CalendarInfoShare.DataBindingsForOwners.BindingContextControl = Me
        Me.CalendarInfoShare.ReminderImage = CType(resources.GetObject("CalendarInfoShare.ReminderImage"), System.Drawing.Image)
        Me.CalendarInfoShare.SaveSettingsCategories = CType(999, Infragistics.Win.UltraWinSchedule.CalendarInfoCategories)
        '
        'CalendarLookFeel
        '
        Me.CalendarLookFeel.ViewStyle = CType(4, Infragistics.Win.UltraWinSchedule.ViewStyle)
        '
        'RightClickMenu
        '
        Me.RightClickMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRefresh, Me.ToolStripSeparator2, Me.mnuAddCal, Me.mnuEdit, Me.mnuDelete, Me.ToolStripSeparator1, Me.mnuDayView, Me.mnuWeekView, Me.mnuMonthView, Me.ToolStripMenuItem1, Me.mnuShowBottomPane, Me.mnuHideBottomPane})
        Me.RightClickMenu.Name = "RightClickMenu"
        Me.RightClickMenu.Size = New System.Drawing.Size(165, 220)
        '
        'mnuRefresh
        '
        Me.mnuRefresh.Image = CType(resources.GetObject("mnuRefresh.Image"), System.Drawing.Image)
        Me.mnuRefresh.Name = "mnuRefresh"
        Me.mnuRefresh.Size = New System.Drawing.Size(164, 22)
        Me.mnuRefresh.Text = "Refresh"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(161, 6)
        '
        'mnuAddCal
        '
        Me.mnuAddCal.Image = CType(resources.GetObject("mnuAddCal.Image"), System.Drawing.Image)
        Me.mnuAddCal.Name = "mnuAddCal"
        Me.mnuAddCal.Size = New System.Drawing.Size(164, 22)
        Me.mnuAddCal.Text = "Add"
        '
        'mnuEdit
        '
        Me.mnuEdit.Image = CType(resources.GetObject("mnuEdit.Image"), System.Drawing.Image)
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(164, 22)
        Me.mnuEdit.Text = "Edit"
        '
        'mnuDelete
        '
        Me.mnuDelete.Image = CType(resources.GetObject("mnuDelete.Image"), System.Drawing.Image)
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(164, 22)
        Me.mnuDelete.Text = "Delete"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(161, 6)
        '
        'mnuDayView
        '
        Me.mnuDayView.Image = CType(resources.GetObject("mnuDayView.Image"), System.Drawing.Image)
        Me.mnuDayView.Name = "mnuDayView"
        Me.mnuDayView.Size = New System.Drawing.Size(164, 22)
        Me.mnuDayView.Text = "Day View"
        '
        'mnuWeekView
        '
        Me.mnuWeekView.Image = CType(resources.GetObject("mnuWeekView.Image"), System.Drawing.Image)
        Me.mnuWeekView.Name = "mnuWeekView"
        Me.mnuWeekView.Size = New System.Drawing.Size(164, 22)
        Me.mnuWeekView.Text = "Week View"
        '
        'mnuMonthView
        '
        Me.mnuMonthView.Image = CType(resources.GetObject("mnuMonthView.Image"), System.Drawing.Image)
        Me.mnuMonthView.Name = "mnuMonthView"
        Me.mnuMonthView.Size = New System.Drawing.Size(164, 22)
        Me.mnuMonthView.Text = "Month View"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(161, 6)
        '
        'mnuShowBottomPane
        '
        Me.mnuShowBottomPane.Name = "mnuShowBottomPane"
        Me.mnuShowBottomPane.Size = New System.Drawing.Size(164, 22)
        Me.mnuShowBottomPane.Text = "Show Bottom Pane"
        '
        'mnuHideBottomPane
        '
        Me.mnuHideBottomPane.Name = "mnuHideBottomPane"
        Me.mnuHideBottomPane.Size = New System.Drawing.Size(164, 22)
        Me.mnuHideBottomPane.Text = "Hide Bottom Pane"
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.calMonthView)
        Me.SplitContainer1.Panel1.Controls.Add(Me.calWeekView)
        Me.SplitContainer1.Panel1.Controls.Add(Me.calDayView)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.tabDetails)
        Me.SplitContainer1.Size = New System.Drawing.Size(837, 711)
        Me.SplitContainer1.SplitterDistance = 524
        Me.SplitContainer1.TabIndex = 26
        '
        'calMonthView
        '
        Me.calMonthView.CalendarInfo = Me.CalendarInfoShare
        Me.calMonthView.CalendarLook = Me.CalendarLookFeel
        Me.calMonthView.Location = New System.Drawing.Point(22, 23)
        Me.calMonthView.Name = "calMonthView"
        Me.calMonthView.ShowClickToAddIndicator = Infragistics.Win.DefaultableBoolean.[False]
        Me.calMonthView.Size = New System.Drawing.Size(215, 176)
        Me.calMonthView.TabIndex = 38
        Me.calMonthView.Visible = False
        Me.calMonthView.WeekendDisplayStyle = CType(2, Infragistics.Win.UltraWinSchedule.WeekendDisplayStyleEnum)
        '
        'calWeekView
        '
        Me.calWeekView.CalendarInfo = Me.CalendarInfoShare
        Me.calWeekView.CalendarLook = Me.CalendarLookFeel
        Me.calWeekView.Location = New System.Drawing.Point(256, 23)
        Me.calWeekView.Name = "calWeekView"
        Me.calWeekView.ShowClickToAddIndicator = Infragistics.Win.DefaultableBoolean.[False]
        Me.calWeekView.Size = New System.Drawing.Size(272, 176)
        Me.calWeekView.TabIndex = 39
        Me.calWeekView.Visible = False
        '
        'calDayView
        '
        Me.calDayView.CalendarInfo = Me.CalendarInfoShare
        Me.calDayView.CalendarLook = Me.CalendarLookFeel
        Me.calDayView.Location = New System.Drawing.Point(545, 25)
        Me.calDayView.Name = "calDayView"
        Me.calDayView.ShowClickToAddIndicator = Infragistics.Win.DefaultableBoolean.[False]
        Me.calDayView.Size = New System.Drawing.Size(280, 174)
        Me.calDayView.TabIndex = 40
        Me.calDayView.Text = "UltraDayView1"
        Me.calDayView.TimeSlotInterval = Infragistics.Win.UltraWinSchedule.TimeSlotInterval.ThirtyMinutes
        Me.calDayView.Visible = False
        '
        'tabDetails
        '
        Me.tabDetails.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.tabDetails.Controls.Add(Me.UltraTabPageControl1)
        Me.tabDetails.Controls.Add(Me.UltraTabPageControl2)
        Me.tabDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabDetails.Location = New System.Drawing.Point(0, 0)
        Me.tabDetails.Name = "tabDetails"
        Me.tabDetails.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.tabDetails.Size = New System.Drawing.Size(837, 183)
        Me.tabDetails.Style = CType(13, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Me.tabDetails.TabIndex = 0
        UltraTab1.Key = "tabAct"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Tag = "tabAct"
        UltraTab1.Text = "Activities"
        UltraTab2.Key = "tabToDo"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Tag = "tabToDo"
        UltraTab2.Text = "To Do"
        Me.tabDetails.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.tabDetails.ViewStyle = CType(4, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(835, 160)
        '
        'UltraExplorerBar1
        '
        Me.UltraExplorerBar1.Controls.Add(Me.UltraExplorerBarContainerControl1)
        Me.UltraExplorerBar1.Controls.Add(Me.UltraExplorerBarContainerControl2)
        Me.UltraExplorerBar1.Controls.Add(Me.UltraExplorerBarContainerControl3)
        Me.UltraExplorerBar1.Controls.Add(Me.UltraExplorerBarContainerControl4)
        Me.UltraExplorerBar1.Dock = System.Windows.Forms.DockStyle.Left
        UltraExplorerBarGroup2.Container = Me.UltraExplorerBarContainerControl1
        UltraExplorerBarGroup2.Settings.ContainerHeight = 244
        UltraExplorerBarGroup2.Text = "Actions"
        UltraExplorerBarGroup3.Container = Me.UltraExplorerBarContainerControl2
        UltraExplorerBarGroup3.Settings.ContainerHeight = 88
        UltraExplorerBarGroup3.Text = "Status"
        UltraExplorerBarGroup4.Container = Me.UltraExplorerBarContainerControl3
        UltraExplorerBarGroup4.Settings.ContainerHeight = 54
        UltraExplorerBarGroup4.Text = "Filters"
        UltraExplorerBarGroup5.Container = Me.UltraExplorerBarContainerControl4
        UltraExplorerBarGroup5.Settings.ContainerHeight = 128
        UltraExplorerBarGroup5.Text = "Calendar"
        Me.UltraExplorerBar1.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup2, UltraExplorerBarGroup3, UltraExplorerBarGroup4, UltraExplorerBarGroup5})
        Me.UltraExplorerBar1.GroupSettings.Style = CType(6, Infragistics.Win.UltraWinExplorerBar.GroupStyle)
        Me.UltraExplorerBar1.Location = New System.Drawing.Point(0, 0)
        Me.UltraExplorerBar1.Name = "UltraExplorerBar1"
        Me.UltraExplorerBar1.Size = New System.Drawing.Size(194, 711)
        Me.UltraExplorerBar1.TabIndex = 37
        Me.UltraExplorerBar1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.ViewStyle = CType(6, Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle)
        '
        'frmActivitiesCalendar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1031, 711)
        Me.ContextMenuStrip = Me.RightClickMenu
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.UltraExplorerBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(628, 473)
        Me.Name = "frmActivitiesCalendar"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "Calendar"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.ActivitiesRightClickMenu.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.ToDoRightClickMenu.ResumeLayout(False)
        Me.UltraExplorerBarContainerControl1.ResumeLayout(False)
        Me.UltraExplorerBarContainerControl2.ResumeLayout(False)
        Me.UltraExplorerBarContainerControl2.PerformLayout()
        Me.UltraExplorerBarContainerControl3.ResumeLayout(False)
        Me.UltraExplorerBarContainerControl4.ResumeLayout(False)
        CType(Me.UltraMonthViewMulti1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RightClickMenu.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.calMonthView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.calWeekView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.calDayView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDetails.ResumeLayout(False)
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraExplorerBar1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboFilter As System.Windows.Forms.ComboBox
    Friend WithEvents RightClickMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAddCal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDayView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWeekView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMonthView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuShowBottomPane As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHideBottomPane As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lvwActivities As System.Windows.Forms.ListView
    Friend WithEvents lvwToDo As System.Windows.Forms.ListView
    Friend WithEvents ActivitiesRightClickMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToDoRightClickMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuActivityRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuActivityAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuActivityEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuActivityDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToDoRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuToDoAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToDoEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToDoDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuActGroupBy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuToDoGroupBy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuActGroupNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuActGroupType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuActGroupAssigned As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuActGroupDueDate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToDoGroupNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuToDoGroupImportance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToDoAssigned As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UltraExplorerBar1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents UltraExplorerBarContainerControl1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents cmdDayVew As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdDelete As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdEdit As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdAdd As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdRefresh As System.Windows.Forms.LinkLabel
    Friend WithEvents UltraExplorerBarContainerControl2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents lblTotalSelected As System.Windows.Forms.Label
    Friend WithEvents lblTotalItems As System.Windows.Forms.Label
    Friend WithEvents UltraExplorerBarContainerControl3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents tabDetails As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents calMonthView As Infragistics.Win.UltraWinSchedule.UltraMonthViewSingle
    Friend WithEvents CalendarLookFeel As Infragistics.Win.UltraWinSchedule.UltraCalendarLook
    Friend WithEvents calWeekView As Infragistics.Win.UltraWinSchedule.UltraWeekView
    Friend WithEvents calDayView As Infragistics.Win.UltraWinSchedule.UltraDayView
    Friend WithEvents UltraExplorerBarContainerControl4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents UltraMonthViewMulti1 As Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
    Friend WithEvents cmdMonthView As System.Windows.Forms.LinkLabel
    Friend WithEvents cmd7WeekView As System.Windows.Forms.LinkLabel
    Friend WithEvents cmd5WeekView As System.Windows.Forms.LinkLabel
    Friend WithEvents CalendarInfoShare As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
End Class
