''' <summary>
''' The accounts list: filtered to the user's or all accounts, grouped as chosen, with add, edit,
''' delete and assign; modAccounts fills it and loads a row into frmAccountsEdit.
''' </summary>
Public Class frmAccounts
    ''' <summary>
    ''' Holds the grouping key: empty for none, or "Country", "Type" or "Category" from the group
    ''' menu items. It is passed to every list reload and to the editor and assign screens, so they
    ''' can reload this list with the same grouping.
    ''' </summary>
    Public strAccountsGroupBy As String
    ''' <summary>
    ''' Holds either an empty string or a condition fragment that starts with " and". It is passed
    ''' along with the grouping key wherever this list is reloaded.
    ''' </summary>
    Public strAccountsFilter As String

    Private Sub frmAccounts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Color.White
        lvwAccounts.View = View.Details
        ' The ID column has width 0: each row's Text is the record id that edit and delete read.
        lvwAccounts.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwAccounts.Columns.Add("Category", 150, HorizontalAlignment.Left)
        lvwAccounts.Columns.Add("Account", 250, HorizontalAlignment.Left)
        lvwAccounts.Columns.Add("Phone", 120, HorizontalAlignment.Left)
        lvwAccounts.Columns.Add("Fax", 120, HorizontalAlignment.Left)
        lvwAccounts.Columns.Add("E-Mail", 200, HorizontalAlignment.Left)
        lvwAccounts.Columns.Add("Country", 120, HorizontalAlignment.Left)
        lvwAccounts.Columns.Add("State", 100, HorizontalAlignment.Left)
        lvwAccounts.Columns.Add("ZIP", 80, HorizontalAlignment.Left)
        lvwAccounts.Columns.Add("Type", 80, HorizontalAlignment.Left)
        lvwAccounts.Columns.Add("Date Created", 100, HorizontalAlignment.Left)
        ' Both settings are cleared before the filter combo is set below. The first load therefore
        ' starts ungrouped, and its filter comes only from the combo's first entry.
        strAccountsGroupBy = ""
        strAccountsFilter = ""
        ' A button is enabled only when its permission value is exactly 1. Assign shares
        ' permission 11 with Edit, and Refresh uses 42, which RefreshItems also checks.
        cmdAdd.Enabled = (frmMain.ItemPermission(10) = 1)
        cmdEdit.Enabled = (frmMain.ItemPermission(11) = 1)
        cmdDelete.Enabled = (frmMain.ItemPermission(12) = 1)
        cmdRefresh.Enabled = (frmMain.ItemPermission(42) = 1)
        cmdAssign.Enabled = (frmMain.ItemPermission(11) = 1)
        ' Setting the index raises SelectedIndexChanged, which loads the list.
        cboFilter.SelectedIndex = 0
        ' RefreshItems exits early without permission 42, which skips its own status update. This
        ' call makes sure the labels are set even then.
        StatusBarUpdate(lvwAccounts, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub cboFilter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFilter.SelectedIndexChanged
        ' Entries are matched by their text, so any other entry leaves the filter unchanged. For
        ' example, "My Accounts" with current user 7 gives " and customers.assignedto=7".
        Select Case cboFilter.Text
            Case "My Accounts"
                strAccountsFilter = " and customers.assignedto=" & frmMain.intCurrentUserID
            Case "All Accounts"
                strAccountsFilter = ""
        End Select
        RefreshItems()
    End Sub

    Private Sub RefreshItems()
        ' Without permission 42 the list is never loaded, not even at startup. Every reload path,
        ' including after a delete, shows stale or empty rows.
        If frmMain.ItemPermission(42) <> 1 Then Exit Sub
        AccountsListRefresh(lvwAccounts, strAccountsGroupBy, strAccountsFilter)
        StatusBarUpdate(lvwAccounts, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub AddItem()
        If frmMain.ItemPermission(10) <> 1 Then Exit Sub
        ' The MDI parent and window state are set before Show, so they apply when the form first
        ' appears.
        If frmMain.intEditViewMDI = 1 Then frmAccountsEdit.MdiParent = frmMain
        If frmMain.intEditViewMAX = 1 Then frmAccountsEdit.WindowState = FormWindowState.Maximized
        ' The editor gets this list view and its filter and grouping, so it can reload this same
        ' list with the same view.
        frmAccountsEdit.objAccountsListView = lvwAccounts
        frmAccountsEdit.strAccountsEditFilter = strAccountsFilter
        frmAccountsEdit.strAccountEditGroupBy = strAccountsGroupBy
        ' Tag 0 marks a new account with no ID yet. In the editor, actions bound to an account
        ' exit while Tag is 0. The contact and case IDs of 0 tie the new account to neither.
        frmAccountsEdit.intAccContactID = 0
        frmAccountsEdit.intAccCaseID = 0
        frmAccountsEdit.Tag = 0
        frmAccountsEdit.Show()
        frmAccountsEdit.Focus()
    End Sub

    Private Sub EditItem()
        ' Only the first selected row is edited, even when several rows are selected.
        If frmMain.ItemPermission(11) <> 1 Or lvwAccounts.SelectedItems.Count = 0 Then Exit Sub
        ' The trailing zeros tie the edit to no contact and no case, matching the zeros AddItem
        ' sets.
        LoadAccountForEdit(lvwAccounts.SelectedItems(0).Text, lvwAccounts, strAccountsFilter, strAccountsGroupBy, 0, 0)
    End Sub

    Private Sub DeleteItems()
        If frmMain.ItemPermission(12) <> 1 Or lvwAccounts.SelectedItems.Count = 0 Then Exit Sub
        ' Nothing is deleted unless the user answers Yes.
        If MsgBox("Do you really want to delete the selected item(s)..?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Delete Item(s)") <> MsgBoxResult.Yes Then Exit Sub
        ' Several ids go as a list with 0 as the single id; one id goes with an empty list.
        If lvwAccounts.SelectedItems.Count > 1 Then
            frmMain.Accounts.DeleteAccount(0, SelectedItemsIDList(lvwAccounts))
        Else
            frmMain.Accounts.DeleteAccount(lvwAccounts.SelectedItems(0).Text, "")
        End If
        ' The list is reloaded with the current filter and grouping, so deleted rows disappear
        ' (permission 42 allowing).
        RefreshItems()
    End Sub

    Private Sub mnuGroupCountry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupCountry.Click
        ' Each group menu item changes only the grouping key and reloads; the current filter is
        ' kept.
        strAccountsGroupBy = "Country"
        RefreshItems()
    End Sub

    Private Sub mnuGroupType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupType.Click
        strAccountsGroupBy = "Type"
        RefreshItems()
    End Sub

    Private Sub mnuGroupCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupCategory.Click
        strAccountsGroupBy = "Category"
        RefreshItems()
    End Sub

    Private Sub mnuGroupNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupNone.Click
        strAccountsGroupBy = ""
        RefreshItems()
    End Sub

    Private Sub cmdRefresh_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdRefresh.LinkClicked
        RefreshItems()
    End Sub

    Private Sub mnuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click
        RefreshItems()
    End Sub

    Private Sub cmdAdd_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAdd.LinkClicked
        AddItem()
    End Sub

    Private Sub mnuAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdd.Click
        AddItem()
    End Sub

    Private Sub cmdEdit_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdEdit.LinkClicked
        EditItem()
    End Sub

    Private Sub mnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit.Click
        EditItem()
    End Sub

    Private Sub cmdDelete_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdDelete.LinkClicked
        DeleteItems()
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        DeleteItems()
    End Sub

    Private Sub cmdAssign_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAssign.LinkClicked
        AssignItems()
    End Sub

    Private Sub mnuAssign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAssign.Click
        AssignItems()
    End Sub

    Private Sub AssignItems()
        If frmMain.ItemPermission(11) <> 1 Then Exit Sub
        ' The "Accounts" item type, this list and its current grouping and filter go to the assign
        ' screen, so it can reload this list afterwards.
        ShowAssignTo("Accounts", lvwAccounts, strAccountsGroupBy, strAccountsFilter, 0)
    End Sub

    Private Sub lvwAccounts_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwAccounts.ColumnClick
        ' e.Column is the zero-based index of the clicked column, so index 0 is the hidden ID
        ' column.
        SortListViewColumn(lvwAccounts, e.Column)
    End Sub

    Private Sub lvwAccounts_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwAccounts.DoubleClick
        EditItem()
    End Sub

    Private Sub lvwAccounts_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwAccounts.SelectedIndexChanged
        ' The item and selection counts are refreshed on every selection change, so the totals
        ' follow single clicks and multi-selects alike.
        StatusBarUpdate(lvwAccounts, lblTotalItems, lblTotalSelected)
    End Sub

End Class
