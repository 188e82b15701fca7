''' <summary>
''' The activities list: the user's or all activities, open or all, grouped as chosen, with add,
''' edit, delete and assign; modActivities fills it and loads a row into frmActivitiesEdit.
''' </summary>
Public Class frmActivities
    ''' <summary>
    ''' Group key passed to ActivitiesListRefresh and on to the edit and assign forms; the group
    ''' menu items set it to "Type", "Assigned" or "DueDate", and an empty string means no grouping.
    ''' </summary>
    Public strActivitiesGroupBy As String
    ''' <summary>
    ''' Extra condition text that starts with "and" so it can be appended to the list query. It is
    ''' built in cboFilter_SelectedIndexChanged and handed to frmActivitiesEdit, so that form can
    ''' reload the list with the same filter.
    ''' </summary>
    Public strActivitiesFilter As String

    Private Sub frmActivities_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Color.White
        lvwActivities.View = View.Details
        ' The ID column has width 0: each row's Text is the record id that edit and delete read.
        lvwActivities.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Type", 120, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Reference", 200, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Description", 300, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Due Date", 100, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Completed", 80, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Assigned To", 100, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Date Created", 100, HorizontalAlignment.Left)
        ' Both are reset before cboFilter.SelectedIndex is set below, because the refresh that
        ' setting triggers reads them.
        strActivitiesGroupBy = ""
        strActivitiesFilter = ""
        ' A button is enabled only when its ItemPermission entry equals 1. The helper methods
        ' check the same entries again, so the context-menu items are gated too. Entry 8 controls
        ' both edit and assign.
        cmdAdd.Enabled = (frmMain.ItemPermission(7) = 1)
        cmdEdit.Enabled = (frmMain.ItemPermission(8) = 1)
        cmdDelete.Enabled = (frmMain.ItemPermission(9) = 1)
        cmdRefresh.Enabled = (frmMain.ItemPermission(41) = 1)
        cmdAssign.Enabled = (frmMain.ItemPermission(8) = 1)
        ' Setting the index raises SelectedIndexChanged, which loads the list.
        cboFilter.SelectedIndex = 0
        StatusBarUpdate(lvwActivities, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub cboFilter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFilter.SelectedIndexChanged
        ' The combo text must match a case exactly; any other text keeps the previous filter. For
        ' example, with a current user ID of 5, "My Open Activities" gives "and
        ' activities.completed=0 and activities.userid=5".
        Select Case cboFilter.Text
            Case "My Open Activities"
                strActivitiesFilter = "and activities.completed=0 and activities.userid=" & frmMain.intCurrentUserID
            Case "My Activities"
                strActivitiesFilter = "and activities.userid=" & frmMain.intCurrentUserID
            Case "All Open Activities"
                strActivitiesFilter = "and activities.completed=0"
            Case "All Activities"
                strActivitiesFilter = ""
        End Select
        RefreshItems()
    End Sub

    Private Sub RefreshItems()
        ' Without permission 41 neither the list nor the status bar changes, so the rows shown
        ' stay as they were.
        If frmMain.ItemPermission(41) <> 1 Then Exit Sub
        ActivitiesListRefresh(lvwActivities, strActivitiesGroupBy, strActivitiesFilter)
        StatusBarUpdate(lvwActivities, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub AddItem()
        If frmMain.ItemPermission(7) <> 1 Then Exit Sub
        ' MdiParent is set before Show so the form opens as a child of the main window.
        If frmMain.intEditViewMDI = 1 Then frmActivitiesEdit.MdiParent = frmMain
        If frmMain.intEditViewMAX = 1 Then frmActivitiesEdit.WindowState = FormWindowState.Maximized
        frmActivitiesEdit.objActivitiesListView = lvwActivities
        frmActivitiesEdit.strActivitiesEditFilter = strActivitiesFilter
        frmActivitiesEdit.strActivitiesEditGroupBy = strActivitiesGroupBy
        ' The edit form is used through its default instance, so every link ID and Tag is reset to
        ' 0 here. Otherwise values left over from an earlier use, such as an account opened from
        ' frmAccountsEdit, would carry into a new activity.
        frmActivitiesEdit.intActUpdateCalendar = 0
        frmActivitiesEdit.intActAccountID = 0
        frmActivitiesEdit.intActContactID = 0
        frmActivitiesEdit.intActLeadID = 0
        frmActivitiesEdit.intActOppID = 0
        frmActivitiesEdit.Tag = 0
        frmActivitiesEdit.Show()
        frmActivitiesEdit.Focus()
    End Sub

    Private Sub EditItem()
        ' Or does not short-circuit, but both tests are harmless. Only the first selected row is
        ' opened, even when several are selected.
        If frmMain.ItemPermission(8) <> 1 Or lvwActivities.SelectedItems.Count = 0 Then Exit Sub
        ' The four zeros are the linked-record IDs. frmAccountsEdit passes its account ID in the
        ' seventh position, so here the activity is loaded with no account link.
        LoadActivityForEdit(lvwActivities.SelectedItems(0).Text, lvwActivities, strActivitiesFilter, 0, 0, 0, 0, strActivitiesGroupBy, 0)
    End Sub

    Private Sub DeleteItems()
        If frmMain.ItemPermission(9) <> 1 Or lvwActivities.SelectedItems.Count = 0 Then Exit Sub
        ' Any answer other than Yes leaves every selected row untouched.
        If MsgBox("Do you really want to delete the selected item(s)..?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Delete Item(s)") <> MsgBoxResult.Yes Then Exit Sub
        ' Several ids go as a list with 0 as the single id; one id goes with an empty list.
        If lvwActivities.SelectedItems.Count > 1 Then
            frmMain.Activities.DeleteActivity(0, SelectedItemsIDList(lvwActivities))
        Else
            frmMain.Activities.DeleteActivity(lvwActivities.SelectedItems(0).Text, "")
        End If
        ' The list is reloaded so deleted rows disappear, but only when permission 41 is granted.
        RefreshItems()
    End Sub

    ''' <summary>
    ''' Each group menu item stores its key and reloads at once; the current filter is kept.
    ''' </summary>
    Private Sub mnuGroupType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupType.Click
        strActivitiesGroupBy = "Type"
        RefreshItems()
    End Sub

    Private Sub mnuGroupAssigned_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupAssigned.Click
        strActivitiesGroupBy = "Assigned"
        RefreshItems()
    End Sub

    Private Sub mnuGroupDueDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupDueDate.Click
        strActivitiesGroupBy = "DueDate"
        RefreshItems()
    End Sub

    Private Sub mnuGroupNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupNone.Click
        strActivitiesGroupBy = ""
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
        If frmMain.ItemPermission(8) <> 1 Then Exit Sub
        ' The current grouping and filter go along with the list, so the assign step receives the
        ' same view settings.
        ShowAssignTo("Activities", lvwActivities, strActivitiesGroupBy, strActivitiesFilter, 0)
    End Sub

    Private Sub lvwActivities_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwActivities.ColumnClick
        ' e.Column is the index of the clicked column.
        SortListViewColumn(lvwActivities, e.Column)
    End Sub

    Private Sub lvwActivities_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwActivities.DoubleClick
        EditItem()
    End Sub

    Private Sub lvwActivities_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwActivities.SelectedIndexChanged
        ' The selected-item count shown in the status bar changes with every selection change, so
        ' it is refreshed here.
        StatusBarUpdate(lvwActivities, lblTotalItems, lblTotalSelected)
    End Sub

End Class
