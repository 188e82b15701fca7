Imports Microsoft.Office.Interop
Imports Infragistics.Win.UltraWinTabControl


Partial Public Class frmSalesView
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are declared WithEvents so the Handles clauses further down can attach to
    ''' their events. Removing WithEvents from any of them would stop its handler from running.
    ''' </summary>
    Friend WithEvents UltraExplorerBarContainerControl3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents tabSalesView As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents splitLeads As System.Windows.Forms.SplitContainer
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents splitOpps As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' Its tabs are looked up by key (for example "tabLeadActivities"), and RefreshDetail,
    ''' EditDetail and DeleteDetail branch on the selected tab's Tag. Each detail tab therefore
    ''' needs its key and its Tag set to the same string.
    ''' </summary>
    Friend WithEvents tabDetailView As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl9 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl10 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    ''' <summary>
    ''' These are the four detail lists. LoadBottomDetailHeadings sets their columns, and
    ''' RefreshDetail fills only the one on the selected detail tab.
    ''' </summary>
    Friend WithEvents lvwLeadActivities As System.Windows.Forms.ListView
    Friend WithEvents cmdEditLeadAct As System.Windows.Forms.Button
    Friend WithEvents cmdAddLeadAct As System.Windows.Forms.Button
    Friend WithEvents cmdEditOppLead As System.Windows.Forms.Button
    Friend WithEvents cmdAddOppLead As System.Windows.Forms.Button
    Friend WithEvents lvwOppLeads As System.Windows.Forms.ListView
    Friend WithEvents cmdEditOppAct As System.Windows.Forms.Button
    Friend WithEvents cmdAddOppAct As System.Windows.Forms.Button
    Friend WithEvents lvwOppActivities As System.Windows.Forms.ListView
    Friend WithEvents cmdEditOppCont As System.Windows.Forms.Button
    Friend WithEvents cmdAddOppCont As System.Windows.Forms.Button
    Friend WithEvents lvwOppContacts As System.Windows.Forms.ListView
    ''' <summary>
    ''' cmdSendMailMenu and cmdActionPlan act on whichever main tab is shown. The ToolStripMenuItems
    ''' below fix the kind instead: the Leads items always pass True and the Opps items always pass
    ''' False.
    ''' </summary>
    Friend WithEvents cmdSalesFunnel As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdSendMailMenu As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdSendMailLeads As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdSendMailOpps As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdActionPlan As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdActionPlanLeads As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdActionPlanOpps As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>0 while the screen is being built, 1 once it is loaded.</summary>
    Public intLoading As Integer
    ''' <summary>
    ''' An empty string means no grouping. Otherwise it holds the text of the group menu item last
    ''' clicked, and it is passed to LeadsListRefresh and to the lead edit screen.
    ''' </summary>
    Public strLeadsGroupBy As String
    ''' <summary>
    ''' This is the same rule for the opportunities list: an empty string, or the text of
    ''' mnuGroupOppCountry, mnuGroupOppAssigned or mnuGroupOppStatus.
    ''' </summary>
    Public strOppsGroupBy As String
    ''' <summary>1 when the filter shows every user's items, 0 for the user's own.</summary>
    Public intSALShared As Integer
    ''' <summary>
    ''' This is the Val of the Tag of the last clicked leads folder node, and it stays 0 until a
    ''' node is clicked. It is passed to every lead list refresh and to the lead edit screen.
    ''' </summary>
    Public intLeadsFolderID As Integer
    ''' <summary>
    ''' This is the opportunities counterpart, set from tvwOpps node clicks.
    ''' </summary>
    Public intOppsFolderID As Integer
    ''' <summary>
    ''' These filter strings are filled by cboFilter_SelectedIndexChanged. Load sets the combo's
    ''' index to 0, which raises that event when the index actually changes, so the first list load
    ''' normally already uses a filter.
    ''' </summary>
    Public strLeadsFilter As String = ""
    Public strOppsFilter As String = ""

    ''' <summary>
    ''' Builds the screen once: folder trees, list columns, command permissions and the starting
    ''' detail tab. intLoading stays 0 until every step below has run and only then becomes 1.
    ''' </summary>
    Private Sub frmSalesView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Me.BackColor = Color.White

        'Set you are loading the screen to 0
        intLoading = 0

        'Lets add the leads folders to the treeview
        Call LeadsFoldersRefresh(tvwLeads, "", "")
        ' The opportunities folder tree is filled the same way, with both extra arguments empty.
        Call OppsFoldersRefresh(tvwOpps, "", "")

        'Lets add the column headings for the Leads listview
        With lvwLeads
            ' Column headers are shown only in Details view. Other views would hide the columns
            ' added below.
            .View = View.Details
            ' A zero width keeps the ID in the first column without showing it. That column is the
            ' item's Text, so the visible fields are subitems starting at index 1.
            .Columns.Add("ID", 0, HorizontalAlignment.Left)
            .Columns.Add("Lead Name", 150, HorizontalAlignment.Left)
            .Columns.Add("Assigned To", 150, HorizontalAlignment.Left)
            .Columns.Add("Phone", 100, HorizontalAlignment.Left)
            ' With the hidden ID at index 0, E-Mail is subitem 4 (ID 0, Lead Name 1, Assigned To
            ' 2, Phone 3, E-Mail 4). SendMail reads that index for leads, so inserting a column
            ' before it changes the address read.
            .Columns.Add("E-Mail", 200, HorizontalAlignment.Left)
            .Columns.Add("Requirments", 150, HorizontalAlignment.Left)
            .Columns.Add("Country", 100, HorizontalAlignment.Left)
            .Columns.Add("State", 150, HorizontalAlignment.Left)
            .Columns.Add("ZIP", 150, HorizontalAlignment.Left)
            .Columns.Add("Date Created", 100, HorizontalAlignment.Left)
        End With

        'Set the group by to nothing
        strLeadsGroupBy = ""

        'Set the Shared Sales module to 0
        intSALShared = 0

        'Assign the permissions for the Sales module
        If frmMain.ItemPermission(25) = 1 Then
            ' The command is enabled only when the permission value is exactly 1. Any other value,
            ' including ones outside 0 and 1, disables it.
            cmdAdd.Enabled = True
        Else
            cmdAdd.Enabled = False
        End If

        ' This enable state follows the lead permission only. EditItem checks 26 for leads but 29
        ' for opportunities at click time, so the link being enabled does not by itself allow an
        ' opportunity edit. The same pairing holds for add (25/28) and delete (27/30).
        If frmMain.ItemPermission(26) = 1 Then
            cmdEdit.Enabled = True
        Else
            cmdEdit.Enabled = False
        End If

        If frmMain.ItemPermission(27) = 1 Then
            cmdDelete.Enabled = True
        Else
            cmdDelete.Enabled = False
        End If

        'Assign the permissions for the Action Plans module
        If frmMain.ItemPermission(95) = 0 Then
            ' Unlike the other checks, only a value of exactly 0 disables here. Any other value
            ' leaves the link as the designer set it, and there is no branch that enables it.
            cmdActionPlan.Enabled = False
        End If

        ' Refresh is enabled from the leads view permission 46. RefreshItems still checks 47
        ' itself when the opportunities tab is shown.
        If frmMain.ItemPermission(46) = 1 Then
            cmdRefresh.Enabled = True
        Else
            cmdRefresh.Enabled = False
        End If

        'Set the filter to show all leads to begin with
        cboFilter.SelectedIndex = 0

        'Lets add the column headings for the Opps listview
        With lvwOpp
            ' Details view is needed here as well, for the opportunity headers to show.
            .View = View.Details
            ' This list has the same hidden ID column. The headers are added in the order the row
            ' fields are expected, so reordering them shifts every column.
            .Columns.Add("ID", 0, HorizontalAlignment.Left)
            .Columns.Add("Status", 150, HorizontalAlignment.Left)
            .Columns.Add("Name", 150, HorizontalAlignment.Left)
            .Columns.Add("Assigned To", 150, HorizontalAlignment.Left)
            .Columns.Add("Value", 100, HorizontalAlignment.Left)
            .Columns.Add("Ranking", 80, HorizontalAlignment.Left)
            .Columns.Add("% Close", 80, HorizontalAlignment.Left)
            ' E-Mail sits at subitem 7 here: ID 0, Status 1, Name 2, Assigned To 3, Value 4,
            ' Ranking 5, % Close 6, E-Mail 7. SendMail relies on that index for opportunities.
            .Columns.Add("E-Mail", 200, HorizontalAlignment.Left)
            .Columns.Add("Country", 100, HorizontalAlignment.Left)
            .Columns.Add("State", 150, HorizontalAlignment.Left)
            .Columns.Add("ZIP", 150, HorizontalAlignment.Left)
            .Columns.Add("Date Created", 100, HorizontalAlignment.Left)
        End With

        'Set the group by to nothing
        strOppsGroupBy = ""

        'Set the tabDetailView for Opps to Lead activities which is visible
        tabDetailView.Tabs("tabLeadActivities").Visible = True
        ' The opportunity tabs start hidden, so lead activities is the only detail tab shown when
        ' the screen opens.
        tabDetailView.Tabs("tabOppLeads").Visible = False
        tabDetailView.Tabs("tabOppActivities").Visible = False
        tabDetailView.Tabs("tabOppContacts").Visible = False

        'Lets set the headings in the Detail View for the first time
        Call LoadBottomDetailHeadings("")

        'Lets set the status bar of the form
        Call StatusBarUpdate(lvwLeads, lblTotalItems, lblTotalSelected)


        'Set you are finished loading the screen to 1
        intLoading = 1

    End Sub


#Region "Lists"

    ''' <summary>True while the Leads tab is shown, else the Opportunities tab is.</summary>
    Private Function LeadsShown() As Boolean
        ' No selected tab counts as Leads. CStr of a missing Tag gives an empty string, so any tab
        ' whose Tag is not exactly "Leads" is treated as the opportunities tab.
        Return tabSalesView.SelectedTab Is Nothing OrElse CStr(tabSalesView.SelectedTab.Tag) = "Leads"
    End Function

    ''' <summary>
    ''' This returns the main list matching the shown tab. The status bar, RefreshDetail, EditItem
    ''' and DeleteItems all go through it, so the visible tab decides which list they act on.
    ''' </summary>
    Private Function CurrentList() As ListView
        If LeadsShown() Then Return lvwLeads
        Return lvwOpp
    End Function

    ''' <summary>Sets the column headings of the detail lists, in the order modSales fills them.</summary>
    Private Sub LoadBottomDetailHeadings(ByVal strType As String)
        ' Both activity lists get identical columns, in the order the activity rows are filled.
        ' Columns.Clear runs first so that calling this again replaces the headers rather than
        ' appending a second set.
        For Each objList As ListView In New ListView() {lvwLeadActivities, lvwOppActivities}
            objList.View = View.Details
            objList.Columns.Clear()
            objList.Columns.Add("ID", 0, HorizontalAlignment.Left)
            objList.Columns.Add("Type", 100, HorizontalAlignment.Left)
            objList.Columns.Add("Reference", 150, HorizontalAlignment.Left)
            objList.Columns.Add("Description", 250, HorizontalAlignment.Left)
            objList.Columns.Add("Due Date", 100, HorizontalAlignment.Left)
            objList.Columns.Add("Completed", 70, HorizontalAlignment.Left)
            objList.Columns.Add("Assigned To", 100, HorizontalAlignment.Left)
            objList.Columns.Add("Date Created", 100, HorizontalAlignment.Left)
        Next
        lvwOppContacts.View = View.Details
        lvwOppContacts.Columns.Clear()
        For Each strColumn As String In New String() {"ID", "Company", "Title", "First Name", "Last Name", "Phone", "E-Mail", "Date Created"}
            ' The ID column gets width 0, hidden as in the main lists, and every other column is
            ' 110 wide. The lead list below uses the same pattern.
            lvwOppContacts.Columns.Add(strColumn, IIf(strColumn = "ID", 0, 110), HorizontalAlignment.Left)
        Next
        lvwOppLeads.View = View.Details
        lvwOppLeads.Columns.Clear()
        For Each strColumn As String In New String() {"ID", "Lead Name", "Assigned To", "Phone", "E-Mail", "Requirments", "Country", "Date Created"}
            lvwOppLeads.Columns.Add(strColumn, IIf(strColumn = "ID", 0, 110), HorizontalAlignment.Left)
        Next
    End Sub

    ''' <summary>
    ''' Only the shown list is reloaded, gated by its own view permission (46 for leads, 47 for
    ''' opportunities). Without that permission the method returns before the detail lists and
    ''' status bar are touched.
    ''' </summary>
    Private Sub RefreshItems()
        If LeadsShown() Then
            If frmMain.ItemPermission(46) <> 1 Then Exit Sub
            LeadsListRefresh(lvwLeads, strLeadsGroupBy, strLeadsFilter, intLeadsFolderID)
        Else
            If frmMain.ItemPermission(47) <> 1 Then Exit Sub
            OppListRefresh(lvwOpp, strOppsGroupBy, strOppsFilter, intOppsFolderID)
        End If
        ' The detail lists are refilled after the reload because the main list's selection may no
        ' longer match the rows now shown.
        RefreshDetail()
        StatusBarUpdate(CurrentList, lblTotalItems, lblTotalSelected)
    End Sub

    ''' <summary>Fills the shown detail tab for the selected lead or opportunity.</summary>
    Private Sub RefreshDetail()
        ' Until Load sets intLoading to 1, tab and selection events that fire while the screen is
        ' being built do not query any details.
        If intLoading = 0 Then Exit Sub
        ' With nothing selected the lists stay empty: the services' queries for id 0 match the
        ' links of the other kind.
        For Each objList As ListView In New ListView() {lvwLeadActivities, lvwOppActivities, lvwOppContacts, lvwOppLeads}
            objList.Items.Clear()
        Next
        If CurrentList.SelectedItems.Count = 0 Then Exit Sub
        ' The hidden ID is the row's Text and is converted implicitly to Integer. Only the first
        ' selected row is used when several are selected.
        Dim intID As Integer = CurrentList.SelectedItems(0).Text
        ' Only the list on the selected detail tab is loaded. The others stay empty until their
        ' tab is chosen, which calls back here through tabDetailView_SelectedTabChanged. A Tag
        ' matching no case leaves all four empty.
        Select Case CStr(tabDetailView.SelectedTab.Tag)
            Case "tabLeadActivities"
                LeadActivitiesListRefresh(lvwLeadActivities, intID)
            Case "tabOppActivities"
                OppActivitiesListRefresh(lvwOppActivities, intID)
            Case "tabOppContacts"
                OppContactsListRefresh(lvwOppContacts, intID)
            Case "tabOppLeads"
                OppLeadsListRefresh(lvwOppLeads, intID)
        End Select
    End Sub

    ''' <summary>
    ''' Both branches use the default form instance, so the same edit window is reused. It receives
    ''' the list view and the current filter, grouping and folder of that list, and its Tag is set
    ''' to 0.
    ''' </summary>
    Private Sub AddItem()
        If LeadsShown() Then
            If frmMain.ItemPermission(25) <> 1 Then Exit Sub
            ' The window becomes an MDI child only when intEditViewMDI is 1, and it is maximized
            ' only when intEditViewMAX is 1. Otherwise it opens as a normal top-level window.
            If frmMain.intEditViewMDI = 1 Then frmSalesLeadEdit.MdiParent = frmMain
            If frmMain.intEditViewMAX = 1 Then frmSalesLeadEdit.WindowState = FormWindowState.Maximized
            frmSalesLeadEdit.objLeadListView = lvwLeads
            frmSalesLeadEdit.strLeadEditFilter = strLeadsFilter
            frmSalesLeadEdit.strLeadEditGroupBy = strLeadsGroupBy
            frmSalesLeadEdit.intLeadEditFolderID = intLeadsFolderID
            ' A zero opportunity ID adds a free-standing lead. AddOppLead uses the same screen but
            ' passes the selected opportunity's ID and the lvwOppLeads list instead.
            frmSalesLeadEdit.intLeadOppID = 0
            frmSalesLeadEdit.Tag = 0
            frmSalesLeadEdit.Show()
            frmSalesLeadEdit.Focus()
        Else
            ' Adding an opportunity needs permission 28, not the lead add permission 25 that
            ' enables cmdAdd.
            If frmMain.ItemPermission(28) <> 1 Then Exit Sub
            If frmMain.intEditViewMDI = 1 Then frmSalesOppEdit.MdiParent = frmMain
            If frmMain.intEditViewMAX = 1 Then frmSalesOppEdit.WindowState = FormWindowState.Maximized
            frmSalesOppEdit.objOppListView = lvwOpp
            frmSalesOppEdit.strOppEditFilter = strOppsFilter
            frmSalesOppEdit.strOppEditGroupBy = strOppsGroupBy
            frmSalesOppEdit.intOppEditFolderID = intOppsFolderID
            ' A new opportunity starts with no contact, account or lead link.
            frmSalesOppEdit.intOppContactID = 0
            frmSalesOppEdit.intOppAccountID = 0
            frmSalesOppEdit.intOppLeadID = 0
            frmSalesOppEdit.Tag = 0
            frmSalesOppEdit.Show()
            frmSalesOppEdit.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A row must be selected in the shown list. Its hidden ID, plus that list's grouping, filter
    ''' and folder, go to the loader for its kind. Double-clicking either main list also ends here.
    ''' </summary>
    Private Sub EditItem()
        If CurrentList.SelectedItems.Count = 0 Then Exit Sub
        If LeadsShown() Then
            If frmMain.ItemPermission(26) <> 1 Then Exit Sub
            LoadLeadForEdit(lvwLeads.SelectedItems(0).Text, lvwLeads, strLeadsGroupBy, strLeadsFilter, 0, intLeadsFolderID)
        Else
            If frmMain.ItemPermission(29) <> 1 Then Exit Sub
            LoadOppForEdit(lvwOpp.SelectedItems(0).Text, lvwOpp, strOppsGroupBy, strOppsFilter, 0, 0, intOppsFolderID)
        End If
    End Sub

    Private Sub DeleteItems()
        If CurrentList.SelectedItems.Count = 0 Then Exit Sub
        ' The delete permission is chosen by kind: 27 for leads, 30 for opportunities. The
        ' question is asked only after that check passes.
        If frmMain.ItemPermission(IIf(LeadsShown(), 27, 30)) <> 1 Then Exit Sub
        If MsgBox("Do you really want to delete the selected item(s)..?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Delete Item(s)") <> MsgBoxResult.Yes Then Exit Sub
        If LeadsShown() Then
            ' All selected rows are deleted in one call, with their IDs collected by
            ' SelectedItemsIDList. RefreshItems then reloads the shown list.
            frmMain.Sales.DeleteLead(0, SelectedItemsIDList(lvwLeads))
        Else
            frmMain.Sales.DeleteOpp(0, SelectedItemsIDList(lvwOpp))
        End If
        RefreshItems()
    End Sub

    ''' <summary>
    ''' Assigning needs the edit permission of the kind: 26 for leads, 29 for opportunities. The
    ''' kind comes from the caller, either the shown tab (cmdAssign) or a fixed menu item.
    ''' </summary>
    Private Sub AssignItems(ByVal bLeads As Boolean)
        If bLeads Then
            If frmMain.ItemPermission(26) <> 1 Then Exit Sub
            ShowAssignTo("Leads", lvwLeads, strLeadsGroupBy, strLeadsFilter, intLeadsFolderID)
        Else
            If frmMain.ItemPermission(29) <> 1 Then Exit Sub
            ShowAssignTo("Opportunities", lvwOpp, strOppsGroupBy, strOppsFilter, intOppsFolderID)
        End If
    End Sub

    ''' <summary>Opens the e-mail screen to the selected lead or opportunity, linked to it.</summary>
    Private Sub SendMail(ByVal bLeads As Boolean)
        Dim objList As ListView = IIf(bLeads, lvwLeads, lvwOpp)
        If objList.SelectedItems.Count = 0 Then Exit Sub
        ' IIf evaluates both of its branches, so CInt runs on the selected row's Text in either
        ' case, and that Text must be numeric. Exactly one of the two IDs ends up non-zero.
        frmEMailSend.intMailLeadID = IIf(bLeads, CInt(objList.SelectedItems(0).Text), 0)
        frmEMailSend.intMailOppID = IIf(bLeads, 0, CInt(objList.SelectedItems(0).Text))
        ' The address comes from the list's E-Mail column: subitem 4 for leads, 7 for
        ' opportunities.
        frmEMailSend.txtTo.Text = objList.SelectedItems(0).SubItems(IIf(bLeads, 4, 7)).Text
        frmEMailSend.Show()
        frmEMailSend.Focus()
    End Sub

    Private Sub ActionPlan(ByVal bLeads As Boolean)
        Dim objList As ListView = IIf(bLeads, lvwLeads, lvwOpp)
        ' This needs at least one selected row and permission 95 equal to exactly 1. Every
        ' selected ID is then handed over as one list, with the kind "Leads" or "Opps".
        If objList.SelectedItems.Count = 0 Or frmMain.ItemPermission(95) <> 1 Then Exit Sub
        frmActionPlanGenerate.Show()
        frmActionPlanGenerate.Focus()
        frmActionPlanGenerate.strItemType = IIf(bLeads, "Leads", "Opps")
        frmActionPlanGenerate.objItemsListView = objList
        frmActionPlanGenerate.strItemListID = SelectedItemsIDList(objList)
    End Sub

    ''' <summary>
    ''' One choice sets both filters at once, so either tab shows items under the same rule. For
    ''' example, "My Sales Items" with current user ID 12 gives "leads.isactive=1 and
    ''' leads.assignedto=12". Text matching no case keeps the previous filters but still reloads.
    ''' </summary>
    Private Sub cboFilter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFilter.SelectedIndexChanged
        Select Case cboFilter.Text
            Case "My Sales Items"
                intSALShared = 0
                strLeadsFilter = "leads.isactive=1 and leads.assignedto=" & frmMain.intCurrentUserID
                strOppsFilter = "oppertunities.isactive=1 and oppertunities.assignedto=" & frmMain.intCurrentUserID
            Case "All Sales Items"
                intSALShared = 1
                strLeadsFilter = "leads.isactive=1"
                strOppsFilter = "oppertunities.isactive=1"
            Case "Inactive Items"
                intSALShared = 1
                strLeadsFilter = "leads.isactive=0"
                strOppsFilter = "oppertunities.isactive=0"
        End Select
        ' Unlike RefreshItems, this reloads both lists, each under its own view permission. The
        ' detail lists are not refilled here.
        If frmMain.ItemPermission(46) = 1 Then LeadsListRefresh(lvwLeads, strLeadsGroupBy, strLeadsFilter, intLeadsFolderID)
        If frmMain.ItemPermission(47) = 1 Then OppListRefresh(lvwOpp, strOppsGroupBy, strOppsFilter, intOppsFolderID)
        StatusBarUpdate(CurrentList, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub tvwLeads_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwLeads.NodeMouseClick
        ' Val reads the leading number of the node's Tag, so a node with no numeric Tag gives
        ' folder 0. The reload then goes through RefreshItems, which acts on the shown tab.
        intLeadsFolderID = Val(e.Node.Tag)
        RefreshItems()
    End Sub

    ''' <summary>
    ''' This is the same folder rule for the opportunities tree.
    ''' </summary>
    Private Sub tvwOpps_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwOpps.NodeMouseClick
        intOppsFolderID = Val(e.Node.Tag)
        RefreshItems()
    End Sub

    ''' <summary>
    ''' Only the detail tabs of the shown kind stay visible, and the first of them is selected.
    ''' RefreshDetail is called directly so the details are refilled even when that selection does
    ''' not change and no detail tab event fires.
    ''' </summary>
    Private Sub tabSalesView_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles tabSalesView.SelectedTabChanged
        Dim bLeads As Boolean = LeadsShown()
        tabDetailView.Tabs("tabLeadActivities").Visible = bLeads
        tabDetailView.Tabs("tabOppActivities").Visible = Not bLeads
        tabDetailView.Tabs("tabOppContacts").Visible = Not bLeads
        tabDetailView.Tabs("tabOppLeads").Visible = Not bLeads
        tabDetailView.Tabs(IIf(bLeads, "tabLeadActivities", "tabOppActivities")).Selected = True
        RefreshDetail()
        StatusBarUpdate(CurrentList, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub tabDetailView_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles tabDetailView.SelectedTabChanged
        RefreshDetail()
    End Sub

    ''' <summary>
    ''' One handler serves both main lists. CurrentList picks the list by the shown tab, not by
    ''' sender.
    ''' </summary>
    Private Sub lvwLeads_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwLeads.SelectedIndexChanged, lvwOpp.SelectedIndexChanged
        RefreshDetail()
        StatusBarUpdate(CurrentList, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub lvwLeads_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwLeads.DoubleClick, lvwOpp.DoubleClick
        EditItem()
    End Sub

    ''' <summary>
    ''' All six lists share one sort handler, which sorts the list that raised the event by the
    ''' clicked column.
    ''' </summary>
    Private Sub lvwLeads_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwLeads.ColumnClick, lvwOpp.ColumnClick, lvwLeadActivities.ColumnClick, lvwOppActivities.ColumnClick, lvwOppContacts.ColumnClick, lvwOppLeads.ColumnClick
        SortListViewColumn(CType(sender, ListView), e.Column)
    End Sub

#End Region

#Region "Detail Lists"

    ''' <summary>The selected lead or opportunity, 0 when none is.</summary>
    Private Function SelectedID(ByVal objList As ListView) As Integer
        ' Zero stands for "no selection". Callers such as AddActivity and AddOppContact test for
        ' it before opening an edit screen.
        If objList.SelectedItems.Count = 0 Then Return 0
        ' The row's Text, the hidden ID column, is converted implicitly to the Integer result.
        Return objList.SelectedItems(0).Text
    End Function

    ''' <summary>A new activity linked to the selected lead or opportunity.</summary>
    Private Sub AddActivity(ByVal bLeads As Boolean)
        ' Adding an activity needs a selected lead or opportunity and permission 7. The new
        ' activity is linked by the lead ID or the opportunity ID, with the other one left at 0.
        Dim intID As Integer = SelectedID(IIf(bLeads, lvwLeads, lvwOpp))
        If intID = 0 Or frmMain.ItemPermission(7) <> 1 Then Exit Sub
        If frmMain.intEditViewMDI = 1 Then frmActivitiesEdit.MdiParent = frmMain
        ' The detail list of the matching kind is handed to the edit screen, not the main list.
        frmActivitiesEdit.objActivitiesListView = IIf(bLeads, lvwLeadActivities, lvwOppActivities)
        frmActivitiesEdit.strActivitiesEditFilter = ""
        frmActivitiesEdit.strActivitiesEditGroupBy = ""
        frmActivitiesEdit.intActUpdateCalendar = 0
        frmActivitiesEdit.intActLeadID = IIf(bLeads, intID, 0)
        frmActivitiesEdit.intActOppID = IIf(bLeads, 0, intID)
        frmActivitiesEdit.Tag = 0
        frmActivitiesEdit.Show()
        frmActivitiesEdit.Focus()
    End Sub

    ''' <summary>
    ''' Editing needs a selected row in the detail list and permission 8. The opportunity ID goes in
    ''' the argument before the lead ID here, the reverse of the order AddActivity sets them.
    ''' </summary>
    Private Sub EditActivity(ByVal bLeads As Boolean)
        Dim objList As ListView = IIf(bLeads, lvwLeadActivities, lvwOppActivities)
        Dim intID As Integer = SelectedID(IIf(bLeads, lvwLeads, lvwOpp))
        If objList.SelectedItems.Count = 0 Or frmMain.ItemPermission(8) <> 1 Then Exit Sub
        ' A lead activity passes (0, leadID), and an opportunity activity passes (oppID, 0).
        LoadActivityForEdit(objList.SelectedItems(0).Text, objList, "", IIf(bLeads, 0, intID), IIf(bLeads, intID, 0), 0, 0, "", 0)
    End Sub

    ''' <summary>A new contact linked to the selected opportunity.</summary>
    Private Sub AddOppContact()
        ' Adding a contact needs a selected opportunity and permission 14. Only the opportunity
        ' link is set, and every other link is 0.
        Dim intID As Integer = SelectedID(lvwOpp)
        If intID = 0 Or frmMain.ItemPermission(14) <> 1 Then Exit Sub
        If frmMain.intEditViewMDI = 1 Then frmContactsEdit.MdiParent = frmMain
        frmContactsEdit.objContactsListView = lvwOppContacts
        frmContactsEdit.strContactsEditFilter = ""
        frmContactsEdit.strContactsEditGroupBy = ""
        frmContactsEdit.intConAccountID = 0
        frmContactsEdit.intConOppID = intID
        frmContactsEdit.intConCaseID = 0
        frmContactsEdit.intConLeadID = 0
        frmContactsEdit.Tag = 0
        frmContactsEdit.Show()
        frmContactsEdit.Focus()
    End Sub

    ''' <summary>
    ''' Editing a contact needs a selected contact row and permission 15. The selected opportunity's
    ''' ID, or 0 if none, is passed along with the contact list.
    ''' </summary>
    Private Sub EditOppContact()
        If lvwOppContacts.SelectedItems.Count = 0 Or frmMain.ItemPermission(15) <> 1 Then Exit Sub
        LoadContactForEdit(lvwOppContacts.SelectedItems(0).Text, lvwOppContacts, "", "", 0, SelectedID(lvwOpp), 0, 0)
    End Sub

    ''' <summary>A new lead linked to the selected opportunity.</summary>
    Private Sub AddOppLead()
        ' Adding a linked lead uses the lead add permission 25. It opens the same lead screen as
        ' AddItem, with empty filter, grouping and folder.
        Dim intID As Integer = SelectedID(lvwOpp)
        If intID = 0 Or frmMain.ItemPermission(25) <> 1 Then Exit Sub
        If frmMain.intEditViewMDI = 1 Then frmSalesLeadEdit.MdiParent = frmMain
        frmSalesLeadEdit.objLeadListView = lvwOppLeads
        frmSalesLeadEdit.strLeadEditFilter = ""
        frmSalesLeadEdit.strLeadEditGroupBy = ""
        frmSalesLeadEdit.intLeadEditFolderID = 0
        frmSalesLeadEdit.intLeadOppID = intID
        frmSalesLeadEdit.Tag = 0
        frmSalesLeadEdit.Show()
        frmSalesLeadEdit.Focus()
    End Sub

    ''' <summary>
    ''' The selected opportunity's ID goes in the position where EditItem passes 0.
    ''' </summary>
    Private Sub EditOppLead()
        If lvwOppLeads.SelectedItems.Count = 0 Or frmMain.ItemPermission(26) <> 1 Then Exit Sub
        LoadLeadForEdit(lvwOppLeads.SelectedItems(0).Text, lvwOppLeads, "", "", SelectedID(lvwOpp), 0)
    End Sub

    ''' <summary>Edits the selected row of the shown detail list.</summary>
    Private Sub EditDetail()
        ' A Tag matching no case does nothing.
        Select Case CStr(tabDetailView.SelectedTab.Tag)
            Case "tabLeadActivities" : EditActivity(True)
            Case "tabOppActivities" : EditActivity(False)
            Case "tabOppContacts" : EditOppContact()
            Case "tabOppLeads" : EditOppLead()
        End Select
    End Sub

    ''' <summary>Removes the link between the selected detail row and the lead or opportunity.</summary>
    Private Sub DeleteDetail()
        ' Both IDs are read up front, and each is 0 when its main list has no selection. Only the
        ' one for the selected detail tab is used.
        Dim intLeadID As Integer = SelectedID(lvwLeads)
        Dim intOppID As Integer = SelectedID(lvwOpp)
        If MsgBox("Do you really want to remove the selected link(s)..?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Delete Item(s)") <> MsgBoxResult.Yes Then Exit Sub
        Select Case CStr(tabDetailView.SelectedTab.Tag)
            Case "tabLeadActivities"
                For Each objItem As ListViewItem In lvwLeadActivities.SelectedItems
                    ' The activity ID comes first, then the opportunity ID, then the lead ID. A
                    ' lead link passes (activity, 0, lead) and an opportunity link passes
                    ' (activity, opp, 0).
                    frmMain.Activities.DeleteActivityLink(objItem.Text, 0, intLeadID, 0, 0)
                Next
            Case "tabOppActivities"
                For Each objItem As ListViewItem In lvwOppActivities.SelectedItems
                    frmMain.Activities.DeleteActivityLink(objItem.Text, intOppID, 0, 0, 0)
                Next
            Case "tabOppContacts"
                For Each objItem As ListViewItem In lvwOppContacts.SelectedItems
                    ' A contact's ID goes in the fourth argument, while a linked lead's ID goes in
                    ' the second (see below). The opportunity is always first.
                    frmMain.Sales.DeleteOpportunityLink(intOppID, 0, 0, objItem.Text)
                Next
            Case "tabOppLeads"
                For Each objItem As ListViewItem In lvwOppLeads.SelectedItems
                    frmMain.Sales.DeleteOpportunityLink(intOppID, objItem.Text, 0, 0)
                Next
        End Select
        ' Only the links are removed, and the shown detail list is reloaded so the removed rows
        ' disappear.
        RefreshDetail()
    End Sub

#End Region

#Region "Commands"

    Private Sub cmdRefresh_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdRefresh.LinkClicked
        RefreshItems()
    End Sub

    Private Sub cmdAdd_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAdd.LinkClicked
        AddItem()
    End Sub

    Private Sub cmdEdit_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdEdit.LinkClicked
        EditItem()
    End Sub

    Private Sub cmdDelete_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdDelete.LinkClicked
        DeleteItems()
    End Sub

    ''' <summary>
    ''' The toolbar link acts on the shown tab. cmdAssignToLeads and cmdAssignToOpps fix the kind
    ''' instead.
    ''' </summary>
    Private Sub cmdAssign_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAssign.LinkClicked
        AssignItems(LeadsShown())
    End Sub

    Private Sub cmdSendMailMenu_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdSendMailMenu.LinkClicked
        SendMail(LeadsShown())
    End Sub

    Private Sub cmdActionPlan_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdActionPlan.LinkClicked
        ActionPlan(LeadsShown())
    End Sub

    Private Sub cmdSalesFunnel_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdSalesFunnel.LinkClicked
        ' The funnel window follows the list-view MDI setting (intListViewMDI), not the edit-view
        ' one.
        If frmMain.intListViewMDI = 1 Then frmSalesFunnel.MdiParent = frmMain
        frmSalesFunnel.Show()
        frmSalesFunnel.Focus()
    End Sub

    Private Sub mnuRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click
        RefreshItems()
    End Sub

    Private Sub mnuAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAdd.Click
        AddItem()
    End Sub

    Private Sub mnuEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit.Click
        EditItem()
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        DeleteItems()
    End Sub

    Private Sub cmdAssignToLeads_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAssignToLeads.Click
        AssignItems(True)
    End Sub

    Private Sub cmdAssignToOpps_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAssignToOpps.Click
        AssignItems(False)
    End Sub

    Private Sub cmdSendMailLeads_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSendMailLeads.Click
        SendMail(True)
    End Sub

    Private Sub cmdSendMailOpps_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSendMailOpps.Click
        SendMail(False)
    End Sub

    Private Sub cmdActionPlanLeads_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdActionPlanLeads.Click
        ActionPlan(True)
    End Sub

    Private Sub cmdActionPlanOpps_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdActionPlanOpps.Click
        ActionPlan(False)
    End Sub

    Private Sub mnuGroupLead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGroupLeadNone.Click, mnuGroupLeadCountry.Click, mnuGroupLeadAssigned.Click
        ' The menu text names the grouping: None, Country or Assigned.
        strLeadsGroupBy = IIf(sender Is mnuGroupLeadNone, "", CType(sender, ToolStripMenuItem).Text)
        ' Only the leads list is reloaded, under view permission 46. The status bar is not updated
        ' here.
        If frmMain.ItemPermission(46) = 1 Then LeadsListRefresh(lvwLeads, strLeadsGroupBy, strLeadsFilter, intLeadsFolderID)
    End Sub

    Private Sub mnuGroupOpp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGroupOppNone.Click, mnuGroupOppCountry.Click, mnuGroupOppAssigned.Click, mnuGroupOppStatus.Click
        ' The opportunity grouping also offers Status. The menu item's text is passed as the
        ' grouping, and None clears it.
        strOppsGroupBy = IIf(sender Is mnuGroupOppNone, "", CType(sender, ToolStripMenuItem).Text)
        If frmMain.ItemPermission(47) = 1 Then OppListRefresh(lvwOpp, strOppsGroupBy, strOppsFilter, intOppsFolderID)
    End Sub

    Private Sub mnuShowLeftPane_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShowLeftPane.Click
        ' This shows or hides the left pane of SplitContainer1 without reloading anything.
        SplitContainer1.Panel1Collapsed = False
    End Sub

    Private Sub mnuHideLeftPane_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHideLeftPane.Click
        SplitContainer1.Panel1Collapsed = True
    End Sub

    Private Sub cmdAddLeadAct_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddLeadAct.Click
        AddActivity(True)
    End Sub

    ''' <summary>
    ''' Double-clicking the lead activity list runs the same edit as the button. The other three
    ''' detail lists follow this pattern.
    ''' </summary>
    Private Sub cmdEditLeadAct_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEditLeadAct.Click, lvwLeadActivities.DoubleClick
        EditActivity(True)
    End Sub

    Private Sub cmdAddOppAct_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddOppAct.Click
        AddActivity(False)
    End Sub

    Private Sub cmdEditOppAct_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEditOppAct.Click, lvwOppActivities.DoubleClick
        EditActivity(False)
    End Sub

    Private Sub cmdAddOppCont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddOppCont.Click
        AddOppContact()
    End Sub

    Private Sub cmdEditOppCont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEditOppCont.Click, lvwOppContacts.DoubleClick
        EditOppContact()
    End Sub

    Private Sub cmdAddOppLead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddOppLead.Click
        AddOppLead()
    End Sub

    Private Sub cmdEditOppLead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEditOppLead.Click, lvwOppLeads.DoubleClick
        EditOppLead()
    End Sub

    ''' <summary>
    ''' These context menu commands act on whichever detail tab is selected.
    ''' </summary>
    Private Sub mnuRefreshDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRefreshDetail.Click
        RefreshDetail()
    End Sub

    Private Sub mnuEditDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEditDetail.Click
        EditDetail()
    End Sub

    Private Sub mnuDeleteDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDeleteDetail.Click
        ' DeleteDetail asks once and then removes the link of every selected row on that tab.
        DeleteDetail()
    End Sub

#End Region

End Class
