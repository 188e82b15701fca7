''' <summary>
''' The to-do list: the user's or all to-dos, open or all, grouped as chosen, with add, edit,
''' delete and assign; modToDo fills it and loads a row into frmToDoEdit.
''' </summary>
Public Class frmToDo
    ''' <summary>
    ''' The group-by key and the where-clause fragment for the list; AddItem, EditItem and
    ''' AssignItems pass both on so the other form can reload the list the same way.
    ''' </summary>
    Public strToDoGroupBy As String
    Public strToDoFilter As String

    Private Sub frmToDo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Color.White
        lvwToDo.View = View.Details
        ' The ID column has width 0: each row's Text is the record id that edit and delete read.
        lvwToDo.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwToDo.Columns.Add("Summary", 300, HorizontalAlignment.Left)
        lvwToDo.Columns.Add("Importance", 100, HorizontalAlignment.Left)
        lvwToDo.Columns.Add("Public", 60, HorizontalAlignment.Left)
        lvwToDo.Columns.Add("Due Date", 100, HorizontalAlignment.Left)
        lvwToDo.Columns.Add("Completed", 80, HorizontalAlignment.Left)
        lvwToDo.Columns.Add("Assigned To", 100, HorizontalAlignment.Left)
        lvwToDo.Columns.Add("Description", 0, HorizontalAlignment.Left)
        strToDoGroupBy = ""
        strToDoFilter = ""
        ' The buttons follow the same ItemPermission indices that AddItem, EditItem, DeleteItems,
        ' AssignItems and RefreshItems check again. The methods repeat the check because menu
        ' items and double-click reach them without going through the buttons.
        cmdAdd.Enabled = (frmMain.ItemPermission(4) = 1)
        cmdEdit.Enabled = (frmMain.ItemPermission(5) = 1)
        cmdDelete.Enabled = (frmMain.ItemPermission(6) = 1)
        cmdRefresh.Enabled = (frmMain.ItemPermission(40) = 1)
        cmdAssign.Enabled = (frmMain.ItemPermission(5) = 1)
        ' Setting the index raises SelectedIndexChanged, which loads the list.
        cboFilter.SelectedIndex = 0
        ' If RefreshItems was stopped by its permission check, this still updates the counts for
        ' the unfilled list.
        StatusBarUpdate(lvwToDo, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub cboFilter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFilter.SelectedIndexChanged
        Select Case cboFilter.Text
            Case "My Open To Do"
                strToDoFilter = " where todo_list.deleted=0 and todo_list.completed=0 and todo_list.assignedto=" & frmMain.intCurrentUserID
            Case "My To Do"
                strToDoFilter = " where todo_list.deleted=0 and todo_list.assignedto=" & frmMain.intCurrentUserID
            Case "All Open To Do"
                strToDoFilter = " where todo_list.deleted=0 and todo_list.completed=0"
            Case "All To Do"
                strToDoFilter = " where todo_list.deleted=0"
        End Select
        RefreshItems()
    End Sub

    Private Sub RefreshItems()
        ' Without this permission the list is left as it was.
        If frmMain.ItemPermission(40) <> 1 Then Exit Sub
        ToDoListRefresh(lvwToDo, strToDoGroupBy, strToDoFilter)
        StatusBarUpdate(lvwToDo, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub AddItem()
        If frmMain.ItemPermission(4) <> 1 Then Exit Sub
        ' The edit form is shown as an MDI child, maximised, or both, according to the user's
        ' settings. It gets this list, filter and group-by so it can reload the list, and Tag 0
        ' marks a new item.
        If frmMain.intEditViewMDI = 1 Then frmToDoEdit.MdiParent = frmMain
        If frmMain.intEditViewMAX = 1 Then frmToDoEdit.WindowState = FormWindowState.Maximized
        frmToDoEdit.objToDoListView = lvwToDo
        frmToDoEdit.strToDoEditFilter = strToDoFilter
        frmToDoEdit.strToDoEditGroupBy = strToDoGroupBy
        frmToDoEdit.intToDoUpdateCalendar = 0
        frmToDoEdit.Tag = 0
        frmToDoEdit.Show()
        frmToDoEdit.Focus()
    End Sub

    Private Sub EditItem()
        ' The first selected row's Text is its hidden ID, which LoadToDoForEdit uses to open that
        ' to-do; with several rows selected, only the first is edited.
        If frmMain.ItemPermission(5) <> 1 Or lvwToDo.SelectedItems.Count = 0 Then Exit Sub
        LoadToDoForEdit(lvwToDo.SelectedItems(0).Text, lvwToDo, strToDoGroupBy, strToDoFilter, 0)
    End Sub

    Private Sub DeleteItems()
        If frmMain.ItemPermission(6) <> 1 Or lvwToDo.SelectedItems.Count = 0 Then Exit Sub
        If MsgBox("Do you really want to delete the selected item(s)..?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Delete Item(s)") <> MsgBoxResult.Yes Then Exit Sub
        ' Several ids go as a list with 0 as the single id; one id goes with an empty list.
        If lvwToDo.SelectedItems.Count > 1 Then
            frmMain.ToDo.DeleteToDo(0, SelectedItemsIDList(lvwToDo))
        Else
            frmMain.ToDo.DeleteToDo(lvwToDo.SelectedItems(0).Text, "")
        End If
        ' Reloads with the same filter and grouping so the deleted rows drop out.
        RefreshItems()
    End Sub

    Private Sub mnuGroupImportance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupImportance.Click
        strToDoGroupBy = "Importance"
        RefreshItems()
    End Sub

    Private Sub mnuGroupAssigned_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupAssigned.Click
        strToDoGroupBy = "Assigned"
        RefreshItems()
    End Sub

    Private Sub mnuGroupNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupNone.Click
        strToDoGroupBy = ""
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
        If frmMain.ItemPermission(5) <> 1 Then Exit Sub
        ' ShowAssignTo receives the To Do item type along with this list, its filter and its
        ' group-by.
        ShowAssignTo("To Do", lvwToDo, strToDoGroupBy, strToDoFilter, 0)
    End Sub

    ''' <summary>
    ''' Sorting is left to SortListViewColumn, which is given the index of the clicked column.
    ''' </summary>
    Private Sub lvwToDo_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwToDo.ColumnClick
        SortListViewColumn(lvwToDo, e.Column)
    End Sub

    Private Sub lvwToDo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwToDo.DoubleClick
        EditItem()
    End Sub

    ''' <summary>
    ''' Keeps the selected count in lblTotalSelected current as the selection changes.
    ''' </summary>
    Private Sub lvwToDo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwToDo.SelectedIndexChanged
        StatusBarUpdate(lvwToDo, lblTotalItems, lblTotalSelected)
    End Sub

End Class
