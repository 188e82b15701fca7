''' <summary>
''' The contacts list: filtered to the user's or all contacts, grouped as chosen, with add, edit,
''' delete and assign; modContacts fills it and loads a row into frmContactsEdit.
''' </summary>
Public Class frmContacts
    ''' <summary>
    ''' Either "", "Account" or "Active", set by the group menu items. It is passed with the filter
    ''' to ContactsListRefresh, the edit form and ShowAssignTo.
    ''' </summary>
    Public strContactsGroupBy As String
    ''' <summary>
    ''' A condition added to the contacts query: empty for all contacts, or the assigned-to clause
    ''' for the current user. The group menu items keep it when the grouping changes.
    ''' </summary>
    Public strContactsFilter As String

    Private Sub frmContacts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Color.White
        lvwContacts.View = View.Details
        ' The ID column has width 0: each row's Text is the record id that edit and delete read.
        lvwContacts.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("Company", 200, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("Title", 60, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("First Name", 120, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("Last Name", 120, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("Phone", 120, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("E-Mail", 200, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("State", 100, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("ZIP", 80, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("Date Created", 100, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("Active", 70, HorizontalAlignment.Left)
        strContactsGroupBy = ""
        strContactsFilter = ""
        ' Each link is enabled by the permission id its method checks. Assign shares the edit
        ' permission.
        cmdAdd.Enabled = (frmMain.ItemPermission(14) = 1)
        cmdEdit.Enabled = (frmMain.ItemPermission(15) = 1)
        cmdDelete.Enabled = (frmMain.ItemPermission(16) = 1)
        cmdRefresh.Enabled = (frmMain.ItemPermission(43) = 1)
        cmdAssign.Enabled = (frmMain.ItemPermission(15) = 1)
        ' Setting the index raises SelectedIndexChanged, which loads the list.
        cboFilter.SelectedIndex = 0
        ' Covers the case where RefreshItems returned early without updating the counts.
        StatusBarUpdate(lvwContacts, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub cboFilter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFilter.SelectedIndexChanged
        ' Text that matches no case keeps the previous filter, and the list is still reloaded with
        ' it.
        Select Case cboFilter.Text
            Case "My Contacts"
                ' Example: user id 5 gives " and contacts.assignedto=5". The leading "and" lets it
                ' be appended to an existing condition.
                strContactsFilter = " and contacts.assignedto=" & frmMain.intCurrentUserID
            Case "All Contacts"
                strContactsFilter = ""
        End Select
        RefreshItems()
    End Sub

    Private Sub RefreshItems()
        ' Without this permission the rows already shown are left as they are, and the counts are
        ' not updated.
        If frmMain.ItemPermission(43) <> 1 Then Exit Sub
        ContactsListRefresh(lvwContacts, strContactsGroupBy, strContactsFilter)
        StatusBarUpdate(lvwContacts, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub AddItem()
        If frmMain.ItemPermission(14) <> 1 Then Exit Sub
        ' The user's options decide whether the edit form opens inside the main window and whether
        ' it opens maximized.
        If frmMain.intEditViewMDI = 1 Then frmContactsEdit.MdiParent = frmMain
        If frmMain.intEditViewMAX = 1 Then frmContactsEdit.WindowState = FormWindowState.Maximized
        ' The shared edit form keeps this list, filter and grouping so a save can reload the same
        ' view.
        frmContactsEdit.objContactsListView = lvwContacts
        frmContactsEdit.strContactsEditFilter = strContactsFilter
        frmContactsEdit.strContactsEditGroupBy = strContactsGroupBy
        ' These ids are reset so that values set by an earlier caller of the same shared form
        ' don't carry over into a new contact. Tag 0 marks it as new.
        frmContactsEdit.intConAccountID = 0
        frmContactsEdit.intConOppID = 0
        frmContactsEdit.intConCaseID = 0
        frmContactsEdit.intConLeadID = 0
        frmContactsEdit.Tag = 0
        frmContactsEdit.Show()
        frmContactsEdit.Focus()
    End Sub

    Private Sub EditItem()
        If frmMain.ItemPermission(15) <> 1 Or lvwContacts.SelectedItems.Count = 0 Then Exit Sub
        ' Only the first selected row is opened. The list, filter and grouping go along for the
        ' reload after a save.
        LoadContactForEdit(lvwContacts.SelectedItems(0).Text, lvwContacts, strContactsFilter, strContactsGroupBy, 0, 0, 0, 0)
    End Sub

    Private Sub DeleteItems()
        If frmMain.ItemPermission(16) <> 1 Or lvwContacts.SelectedItems.Count = 0 Then Exit Sub
        If MsgBox("Do you really want to delete the selected item(s)..?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Delete Item(s)") <> MsgBoxResult.Yes Then Exit Sub
        ' Several ids go as a list with 0 as the single id; one id goes with an empty list.
        If lvwContacts.SelectedItems.Count > 1 Then
            ' Example: two rows selected gives DeleteContact(0, list of both ids). One row gives
            ' its id with an empty list.
            frmMain.Contacts.DeleteContact(0, SelectedItemsIDList(lvwContacts))
        Else
            frmMain.Contacts.DeleteContact(lvwContacts.SelectedItems(0).Text, "")
        End If
        ' Reloads with the current filter and grouping so the deleted rows disappear.
        RefreshItems()
    End Sub

    Private Sub mnuGroupAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupAccount.Click
        ' Changing the grouping keeps the current filter.
        strContactsGroupBy = "Account"
        RefreshItems()
    End Sub

    Private Sub mnuGroupActive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupActive.Click
        strContactsGroupBy = "Active"
        RefreshItems()
    End Sub

    Private Sub mnuGroupNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupNone.Click
        strContactsGroupBy = ""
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
        ' ShowAssignTo receives the list with its grouping and filter, so it can reload the same
        ' view after assigning.
        If frmMain.ItemPermission(15) <> 1 Then Exit Sub
        ShowAssignTo("Contacts", lvwContacts, strContactsGroupBy, strContactsFilter, 0)
    End Sub

    Private Sub lvwContacts_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwContacts.ColumnClick
        ' Sorts by the clicked column index, hidden ID column included.
        SortListViewColumn(lvwContacts, e.Column)
    End Sub

    Private Sub lvwContacts_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwContacts.DoubleClick
        EditItem()
    End Sub

    Private Sub lvwContacts_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwContacts.SelectedIndexChanged
        ' Updates the total and selected counts on every selection change.
        StatusBarUpdate(lvwContacts, lblTotalItems, lblTotalSelected)
    End Sub

End Class
