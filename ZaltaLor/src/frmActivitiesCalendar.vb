Imports Infragistics.Win.UltraWinSchedule
Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Shared

Public Class frmActivitiesCalendar
    Dim strCalendarStartDate As Date
    ''' <summary>
    ''' Index of the last clicked To Do column, with -1 meaning none. A second click on the same
    ''' column asks for reverse order and resets this to -1, so a third click sorts forward again.
    ''' </summary>
    Private mIntToDoSelectedCol As Integer = -1
    ''' <summary>
    ''' Grouping key passed to every activity refresh and edit call. It is "" for no grouping, or
    ''' "Type", "Assigned" or "DueDate" as set by the group menu handlers.
    ''' </summary>
    Public strActivitiesGroupBy As String
    ''' <summary>
    ''' Grouping key for the To Do list. It is "" for no grouping, or "Importance" or "Assigned" as
    ''' set by the group menu handlers.
    ''' </summary>
    Public strToDoGroupBy As String
    ''' <summary>
    ''' 1 shows everyone's items and 0 shows only the current user's. Only
    ''' cboFilter_SelectedValueChanged changes it, and every handler reads it to choose between the
    ''' unfiltered and the per-user filter fragments.
    ''' </summary>
    Public intActCalendarShared As Integer

    Private Sub frmActivitiesCalendar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Color.White
        ' The group keys and the shared flag are reset before the filter combo is set below,
        ' because its change handler reads them when it reloads the lists.
        Me.strActivitiesGroupBy = ""
        Me.strToDoGroupBy = ""
        Me.intActCalendarShared = 0
        ' Day view is shown by default so the form displays something even when the stored default
        ' view matches none of the names checked below.
        calDayView.Visible = True
        calDayView.Dock = DockStyle.Fill
        Me.CalendarInfoShare.ActiveDay.Selected = True
        calWeekView.Visible = False
        calMonthView.Visible = False

        lvwActivities.View = View.Details
        ' The first column has zero width, so the record ID stays hidden while it is still the
        ' item's Text. The edit and delete handlers read that Text as the record ID.
        lvwActivities.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Type", 150, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Reference", 150, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Description", 400, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Due Date", 100, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Completed", 80, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Assigned To", 80, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Date Created", 100, HorizontalAlignment.Left)

        lvwToDo.View = View.Details
        ' As in the activity list, the zero-width first column holds the hidden record ID that the
        ' edit and delete handlers read from Text.
        lvwToDo.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwToDo.Columns.Add("Summary", 350, HorizontalAlignment.Left)
        lvwToDo.Columns.Add("Importance", 100, HorizontalAlignment.Left)
        lvwToDo.Columns.Add("Public", 80, HorizontalAlignment.Left)
        lvwToDo.Columns.Add("Due Date", 150, HorizontalAlignment.Left)
        lvwToDo.Columns.Add("Completed", 80, HorizontalAlignment.Left)
        lvwToDo.Columns.Add("Assigned To", 80, HorizontalAlignment.Left)
        ' Description is kept as a zero-width column, so the text is stored on each item without
        ' being shown.
        lvwToDo.Columns.Add("Description", 0, HorizontalAlignment.Left)

        ' Selecting the first filter entry can raise cboFilter_SelectedValueChanged, which loads
        ' the calendar and both lists. Load itself makes no direct data call.
        cboFilter.SelectedIndex = 0

        ' Stored view names map onto ChangeCalendarView keys: "5 Week View" gives "Workweek" and
        ' "7 Week View" gives "Week". Any other value keeps the day view set above.
        If frmMain.strDEFCALView = "Day View" Then
            ChangeCalendarView("Day")
        ElseIf frmMain.strDEFCALView = "5 Week View" Then
            ChangeCalendarView("Workweek")
        ElseIf frmMain.strDEFCALView = "7 Week View" Then
            ChangeCalendarView("Week")
        ElseIf frmMain.strDEFCALView = "Month View" Then
            ChangeCalendarView("Month")
        End If

        ' Recurring appointments are turned off, and the recurrence dialog is also intercepted
        ' further down.
        CalendarInfoShare.AllowRecurringAppointments = False

        ' Refreshes the item and selection counts from whatever the two lists hold at this point.
        ActCalStatusBarUpdate(lvwActivities, lvwToDo, lblTotalItems, lblTotalSelected)

    End Sub
    ''' <summary>
    ''' Reloads open activities into the list, but only when permission entry 41 is 1; otherwise the
    ''' list is left as it is. The shared calendar filters on completion alone, and the personal one
    ''' also filters on the current user's ID.
    ''' </summary>
    Private Sub LoadActivities()
        If frmMain.ItemPermission(41) = 1 Then
            If Me.intActCalendarShared = 1 Then
                ActivitiesListRefresh(lvwActivities, Me.strActivitiesGroupBy, "and activities.completed=0")
            Else
                ' The activity fragment begins with "and" and the to-do fragments begin with "
                ' where". Each is handed to its helper as-is, so it must keep that form.
                ActivitiesListRefresh(lvwActivities, Me.strActivitiesGroupBy, "and activities.completed=0 and activities.userid=" & frmMain.intCurrentUserID)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reloads undeleted, uncompleted to-do items, gated by permission entry 40. In personal mode
    ''' the filter also matches assignedto against the current user.
    ''' </summary>
    Private Sub LoadToDo()
        If frmMain.ItemPermission(40) = 1 Then
            If Me.intActCalendarShared = 1 Then
                ToDoListRefresh(lvwToDo, Me.strToDoGroupBy, " where todo_list.deleted=0 and todo_list.completed=0")
            Else
                ToDoListRefresh(lvwToDo, Me.strToDoGroupBy, " where todo_list.deleted=0 and todo_list.completed=0 and todo_list.assignedto=" & frmMain.intCurrentUserID)
            End If
        End If
    End Sub
    Private Sub mnuDayView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDayView.Click
        ChangeCalendarView("Day")
    End Sub
    ''' <summary>
    ''' The "Week" menu opens the five-day work week, not the seven-day week view.
    ''' </summary>
    Private Sub mnuWeekView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWeekView.Click
        ChangeCalendarView("Workweek")
    End Sub
    Private Sub mnuMonthView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMonthView.Click
        ChangeCalendarView("Month")
    End Sub
    Private Sub mnuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click
        RefreshItems()
    End Sub
    Private Sub mnuShowBottomPane_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowBottomPane.Click
        SplitContainer1.Panel2Collapsed = False
    End Sub
    Private Sub mnuHideBottomPane_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHideBottomPane.Click
        SplitContainer1.Panel2Collapsed = True
    End Sub
    ''' <summary>
    ''' Sorts the activity list by the clicked column. The sort type comes from the first row's text
    ''' in that column: numeric text such as "12" gives 3, text that parses as a date gives 2, and
    ''' anything else, such as "Call", gives 1.
    ''' </summary>
    Private Sub lvwActivities_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwActivities.ColumnClick
        Dim blnIsNumeric As Boolean = False

        Dim SortedList As New SortClass
        ' Any exception, such as Items(0) on an empty list, is caught silently and the current
        ' sorter stays in place.
        Try
            SortedList.column = e.Column
            ' Only row 0 is tested, so every row in the column is sorted as that row's kind.
            If IsNumeric(lvwActivities.Items(0).SubItems(e.Column).Text.ToUpper.Trim) = True Then
                SortedList.SortType = 3
            Else
                If IsDate(lvwActivities.Items(0).SubItems(e.Column).Text.ToUpper.Trim) = True Then
                    SortedList.SortType = 2
                Else
                    SortedList.SortType = 1
                End If
            End If

            If mIntSelectedCol = e.Column Then ' sort in reverse order if the same column is clicekd
                SortedList.AltSort = True
                ' The column index is reset to -1 here, so clicking the same column a third time
                ' sorts forward again rather than staying reversed.
                mIntSelectedCol = -1
            Else
                mIntSelectedCol = e.Column
            End If
            ' Assigning ListViewItemSorter makes the ListView sort its items at once with the new
            ' comparer.
            lvwActivities.ListViewItemSorter = SortedList
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Opens the first selected activity for editing, gated by permission entry 8. The same filter
    ''' and group key the list uses are passed along with it.
    ''' </summary>
    Private Sub lvwActivities_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwActivities.DoubleClick
        If lvwActivities.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        If frmMain.ItemPermission(8) = 1 Then
            If Me.intActCalendarShared = 1 Then
                LoadActivityForEdit(lvwActivities.SelectedItems(0).Text, lvwActivities, " and activities.completed=0", 0, 0, 0, 0, Me.strActivitiesGroupBy, 1)
            Else
                LoadActivityForEdit(lvwActivities.SelectedItems(0).Text, lvwActivities, "and activities.completed=0 and activities.userid=" & frmMain.intCurrentUserID, 0, 0, 0, 0, Me.strActivitiesGroupBy, 1)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the activity column sort but keeps its own column index in mIntToDoSelectedCol. The
    ''' two lists therefore toggle sort direction independently.
    ''' </summary>
    Private Sub lvwToDo_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwToDo.ColumnClick
        Dim blnIsNumeric As Boolean = False

        Dim SortedList As New SortClass
        Try
            SortedList.column = e.Column
            If IsNumeric(lvwToDo.Items(0).SubItems(e.Column).Text.ToUpper.Trim) = True Then
                SortedList.SortType = 3
            Else
                If IsDate(lvwToDo.Items(0).SubItems(e.Column).Text.ToUpper.Trim) = True Then
                    SortedList.SortType = 2
                Else
                    SortedList.SortType = 1
                End If
            End If

            ' Example: clicking Summary sorts forward and stores 1. Clicking Summary again sets
            ' AltSort and stores -1. Clicking Summary a third time sorts forward again.
            If mIntToDoSelectedCol = e.Column Then ' sort in reverse order if the same column is clicekd
                SortedList.AltSort = True
                mIntToDoSelectedCol = -1
            Else
                mIntToDoSelectedCol = e.Column
            End If
            lvwToDo.ListViewItemSorter = SortedList
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Opens the first selected to-do item for editing, gated by permission entry 5.
    ''' </summary>
    Private Sub lvwToDo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwToDo.DoubleClick
        If lvwToDo.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        If frmMain.ItemPermission(5) = 1 Then
            If Me.intActCalendarShared = 1 Then
                LoadToDoForEdit(lvwToDo.SelectedItems(0).Text, lvwToDo, Me.strToDoGroupBy, " where todo_list.deleted=0 and todo_list.completed=0", 1)
            Else
                LoadToDoForEdit(lvwToDo.SelectedItems(0).Text, lvwToDo, Me.strToDoGroupBy, " where todo_list.deleted=0 and todo_list.completed=0 and todo_list.assignedto=" & frmMain.intCurrentUserID, 1)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reloads the activity list when permission entry 41 allows it. The status bar counts are
    ''' refreshed either way.
    ''' </summary>
    Private Sub mnuActivityRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuActivityRefresh.Click
        If frmMain.ItemPermission(41) = 1 Then
            If Me.intActCalendarShared = 1 Then
                ActivitiesListRefresh(lvwActivities, Me.strActivitiesGroupBy, "and activities.completed=0")
            Else
                ActivitiesListRefresh(lvwActivities, Me.strActivitiesGroupBy, "and activities.completed=0 and activities.userid=" & frmMain.intCurrentUserID)
            End If
        End If
        ActCalStatusBarUpdate(lvwActivities, lvwToDo, lblTotalItems, lblTotalSelected)
    End Sub
    ''' <summary>
    ''' Reloads the To Do list when permission entry 40 allows it. The status bar counts are
    ''' refreshed either way.
    ''' </summary>
    Private Sub mnuToDoRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToDoRefresh.Click
        If frmMain.ItemPermission(40) = 1 Then
            If Me.intActCalendarShared = 1 Then
                ToDoListRefresh(lvwToDo, Me.strToDoGroupBy, " where todo_list.deleted=0 and todo_list.completed=0")
            Else
                ToDoListRefresh(lvwToDo, Me.strToDoGroupBy, " where todo_list.deleted=0 and todo_list.completed=0 and todo_list.assignedto=" & frmMain.intCurrentUserID)
            End If
        End If
        ActCalStatusBarUpdate(lvwActivities, lvwToDo, lblTotalItems, lblTotalSelected)
    End Sub
    Private Sub mnuActivityAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuActivityAdd.Click
        ' Only a value of exactly 0 blocks adding here, whereas the list refresh and edit checks
        ' require exactly 1.
        If frmMain.ItemPermission(7) = 0 Then
            Exit Sub
        End If

        ' The edit form's default instance is set up entirely before Show. The MDI parent, window
        ' state, list reference and filter are therefore all in place when it loads.
        If frmMain.intEditViewMDI = 1 Then
            frmActivitiesEdit.MdiParent = frmMain
        End If

        If frmMain.intEditViewMAX = 1 Then
            frmActivitiesEdit.WindowState = FormWindowState.Maximized
        End If

        ' The editor receives this form's activity list and the matching filter, so it can work
        ' against the list and filter this form is showing.
        frmActivitiesEdit.objActivitiesListView = Me.lvwActivities

        If Me.intActCalendarShared = 1 Then
            frmActivitiesEdit.strActivitiesEditFilter = "and activities.completed=0"
        Else
            frmActivitiesEdit.strActivitiesEditFilter = "and activities.completed=0 and activities.userid=" & frmMain.intCurrentUserID
        End If
        frmActivitiesEdit.intActUpdateCalendar = 1
        frmActivitiesEdit.Show()
        frmActivitiesEdit.Focus()
    End Sub
    Private Sub mnuActivityEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuActivityEdit.Click
        If lvwActivities.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        If frmMain.ItemPermission(8) = 1 Then
            If Me.intActCalendarShared = 1 Then
                LoadActivityForEdit(lvwActivities.SelectedItems(0).Text, lvwActivities, " and activities.completed=0", 0, 0, 0, 0, Me.strActivitiesGroupBy, 1)
            Else
                LoadActivityForEdit(lvwActivities.SelectedItems(0).Text, lvwActivities, " and activities.completed=0 and activities.userid=" & frmMain.intCurrentUserID, 0, 0, 0, 0, Me.strActivitiesGroupBy, 1)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Deletes the selected activities after a Yes/No prompt, gated by permission entry 9. It then
    ''' reloads the calendar and the list with the filter for the current mode.
    ''' </summary>
    Private Sub mnuActivityDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuActivityDelete.Click
        If frmMain.ItemPermission(9) = 0 Then
            Exit Sub
        End If
        If lvwActivities.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        Dim strRecords As String

        If MsgBox("Do you really want to delete the selected item(s)..?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Delete Item(s)") = MsgBoxResult.Yes Then
            ' With several rows selected, every selected item's ID is joined with commas. Example:
            ' IDs 4 and 9 build "4,9,", the trailing comma is removed, and DeleteActivity(0,
            ' "4,9") is called. A single selection passes its ID as the first argument and 0 as
            ' the second.
            If lvwActivities.SelectedItems.Count > 1 Then
                Dim intIndex As Integer
                For intIndex = 0 To lvwActivities.Items.Count - 1
                    If lvwActivities.Items(intIndex).Selected = True Then
                        strRecords = strRecords & lvwActivities.Items(intIndex).Text
                        strRecords = strRecords & ","
                    End If
                Next

                ' At least two items were selected to reach this branch, so the string ends in a
                ' comma and the Remove call has a character to drop.
                strRecords = strRecords.Remove(Len(strRecords) - 1, 1)
                frmMain.Activities.DeleteActivity(0, strRecords)
            Else
                frmMain.Activities.DeleteActivity(lvwActivities.SelectedItems(0).Text, 0)

            End If

            If Me.intActCalendarShared = 1 Then
                ' The calendar takes 0, 0 in shared mode and the current user ID twice in personal
                ' mode. The same pairing is used everywhere ListCalendarData is called.
                ListCalendarData(Me.CalendarInfoShare, 0, 0)
                ActivitiesListRefresh(lvwActivities, Me.strActivitiesGroupBy, "and activities.completed=0")
            Else
                ListCalendarData(Me.CalendarInfoShare, frmMain.intCurrentUserID, frmMain.intCurrentUserID)
                ActivitiesListRefresh(lvwActivities, Me.strActivitiesGroupBy, "and activities.completed=0 and activities.userid=" & frmMain.intCurrentUserID)
            End If

        End If
        ' Runs even when the prompt was answered No, so the counts are refreshed in both cases.
        ActCalStatusBarUpdate(lvwActivities, lvwToDo, lblTotalItems, lblTotalSelected)
    End Sub
    ''' <summary>
    ''' Opens the to-do editor under the same rules as adding an activity. Only a permission entry 4
    ''' value of 0 blocks it, and the list, filter and intToDoUpdateCalendar are all set before
    ''' Show.
    ''' </summary>
    Private Sub mnuToDoAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToDoAdd.Click
        If frmMain.ItemPermission(4) = 0 Then
            Exit Sub
        End If
        If frmMain.intEditViewMDI = 1 Then
            frmToDoEdit.MdiParent = frmMain
        End If

        If frmMain.intEditViewMAX = 1 Then
            frmToDoEdit.WindowState = FormWindowState.Maximized
        End If

        frmToDoEdit.objToDoListView = Me.lvwToDo

        If Me.intActCalendarShared = 1 Then
            frmToDoEdit.strToDoEditFilter = " where todo_list.deleted=0 and todo_list.completed=0"
        Else
            frmToDoEdit.strToDoEditFilter = " where todo_list.deleted=0 and todo_list.completed=0 and todo_list.assignedto=" & frmMain.intCurrentUserID
        End If

        frmToDoEdit.intToDoUpdateCalendar = 1
        frmToDoEdit.Show()
        frmToDoEdit.Focus()
    End Sub
    Private Sub mnuToDoEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToDoEdit.Click
        If lvwToDo.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        If frmMain.ItemPermission(5) = 1 Then
            If Me.intActCalendarShared = 1 Then
                LoadToDoForEdit(lvwToDo.SelectedItems(0).Text, lvwToDo, Me.strToDoGroupBy, " where todo_list.deleted=0 and todo_list.completed=0", 1)
            Else
                LoadToDoForEdit(lvwToDo.SelectedItems(0).Text, lvwToDo, Me.strToDoGroupBy, " where todo_list.deleted=0 and todo_list.completed=0 and todo_list.assignedto=" & frmMain.intCurrentUserID, 1)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Deletes the selected to-do items after a prompt, gated by permission entry 6. Several IDs
    ''' are joined as "4,9" and passed as the second argument; a single ID is passed as the first.
    ''' </summary>
    Private Sub mnuToDoDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToDoDelete.Click
        If frmMain.ItemPermission(6) = 0 Then
            Exit Sub
        End If
        If lvwToDo.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        Dim strRecords As String

        If MsgBox("Do you really want to delete the selected item(s)..?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Delete Item(s)") = MsgBoxResult.Yes Then
            If lvwToDo.SelectedItems.Count > 1 Then
                Dim intIndex As Integer
                For intIndex = 0 To lvwToDo.Items.Count - 1
                    If lvwToDo.Items(intIndex).Selected = True Then
                        strRecords = strRecords & lvwToDo.Items(intIndex).Text
                        strRecords = strRecords & ","
                    End If
                Next

                ' The trailing comma added in the loop is dropped, leaving a plain comma-separated
                ' list of IDs.
                strRecords = strRecords.Remove(Len(strRecords) - 1, 1)
                frmMain.ToDo.DeleteToDo(0, strRecords)
            Else
                frmMain.ToDo.DeleteToDo(lvwToDo.SelectedItems(0).Text, 0)
            End If

            If Me.intActCalendarShared = 1 Then
                ListCalendarData(Me.CalendarInfoShare, 0, 0)
                ToDoListRefresh(lvwToDo, Me.strToDoGroupBy, " where todo_list.deleted=0 and todo_list.completed=0")
            Else
                ListCalendarData(Me.CalendarInfoShare, frmMain.intCurrentUserID, frmMain.intCurrentUserID)
                ToDoListRefresh(lvwToDo, Me.strToDoGroupBy, " where todo_list.deleted=0 and todo_list.completed=0 and todo_list.assignedto=" & frmMain.intCurrentUserID)
            End If

        End If
        ActCalStatusBarUpdate(lvwActivities, lvwToDo, lblTotalItems, lblTotalSelected)
    End Sub
    Private Sub mnuAddCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddCal.Click
        AddItem()
    End Sub
    Private Sub mnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit.Click
        EditItem()
    End Sub
    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        DeleteItems()
    End Sub
    ''' <summary>
    ''' The key is cleared before the permission check, so it is reset even when the list cannot be
    ''' reloaded. Ungrouping reloads the list, while the grouping handlers below regroup the items
    ''' already loaded.
    ''' </summary>
    Private Sub mnuToDoGroupNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToDoGroupNone.Click
        strToDoGroupBy = ""
        If frmMain.ItemPermission(40) = 0 Then
            Exit Sub
        End If
        If Me.intActCalendarShared = 1 Then
            ToDoListRefresh(lvwToDo, Me.strToDoGroupBy, " where todo_list.deleted=0 and todo_list.completed=0")
        Else
            ToDoListRefresh(lvwToDo, Me.strToDoGroupBy, " where todo_list.deleted=0 and todo_list.completed=0 and todo_list.assignedto=" & frmMain.intCurrentUserID)
        End If
    End Sub
    Private Sub mnuToDoGroupImportance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToDoGroupImportance.Click
        If frmMain.ItemPermission(40) = 0 Then
            Exit Sub
        End If
        Me.strToDoGroupBy = "Importance"
        ' Builds groups from the rows already in the list without fetching again. The key is
        ' stored first so later refreshes keep the same grouping.
        CreateToDoListViewGroups(lvwToDo, "Importance")
    End Sub
    Private Sub mnuToDoAssigned_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToDoAssigned.Click
        If frmMain.ItemPermission(40) = 0 Then
            Exit Sub
        End If
        Me.strToDoGroupBy = "Assigned"
        CreateToDoListViewGroups(lvwToDo, "Assigned")
    End Sub
    Private Sub mnuActGroupNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuActGroupNone.Click
        ' The key is cleared before the permission check, so it is reset even when the list cannot
        ' be reloaded. The list is then refetched without grouping.
        strActivitiesGroupBy = ""
        If frmMain.ItemPermission(41) = 0 Then
            Exit Sub
        End If
        If Me.intActCalendarShared = 1 Then
            ActivitiesListRefresh(lvwActivities, Me.strActivitiesGroupBy, "and activities.completed=0")
        Else
            ActivitiesListRefresh(lvwActivities, Me.strActivitiesGroupBy, "and activities.completed=0 and activities.userid=" & frmMain.intCurrentUserID)
        End If
    End Sub
    Private Sub mnuActGroupType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuActGroupType.Click
        If frmMain.ItemPermission(41) = 0 Then
            Exit Sub
        End If
        Me.strActivitiesGroupBy = "Type"
        ' Regroups the loaded activities by type. The stored key makes every later refresh, edit
        ' and delete reload keep this grouping.
        CreateActivitiesListViewGroups(lvwActivities, "Type")
    End Sub
    Private Sub mnuActGroupAssigned_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuActGroupAssigned.Click
        If frmMain.ItemPermission(41) = 0 Then
            Exit Sub
        End If
        Me.strActivitiesGroupBy = "Assigned"
        CreateActivitiesListViewGroups(lvwActivities, "Assigned")
    End Sub
    Private Sub mnuActGroupDueDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuActGroupDueDate.Click
        If frmMain.ItemPermission(41) = 0 Then
            Exit Sub
        End If
        Me.strActivitiesGroupBy = "DueDate"
        CreateActivitiesListViewGroups(lvwActivities, "DueDate")
    End Sub
    ''' <summary>
    ''' Switches between personal and shared mode by the combo's text, then reloads the calendar and
    ''' each list the user has permission to see. Text matching neither case changes nothing but the
    ''' status bar.
    ''' </summary>
    Private Sub cboFilter_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFilter.SelectedValueChanged
        Select Case cboFilter.Text
            Case "My Calendar"
                Me.intActCalendarShared = 0
                ' The current user ID is passed twice for the personal calendar, while 0, 0 below
                ' loads the shared one.
                ListCalendarData(Me.CalendarInfoShare, frmMain.intCurrentUserID, frmMain.intCurrentUserID)
                If frmMain.ItemPermission(41) = 1 Then
                    ActivitiesListRefresh(lvwActivities, Me.strActivitiesGroupBy, "and activities.completed=0 and activities.userid=" & frmMain.intCurrentUserID)
                End If
                If frmMain.ItemPermission(40) = 1 Then
                    ToDoListRefresh(lvwToDo, Me.strToDoGroupBy, " where todo_list.deleted=0 and todo_list.completed=0 and todo_list.assignedto=" & frmMain.intCurrentUserID)
                End If
            Case "Shared Calendar"
                Me.intActCalendarShared = 1
                ListCalendarData(Me.CalendarInfoShare, 0, 0)
                If frmMain.ItemPermission(41) = 1 Then
                    ActivitiesListRefresh(lvwActivities, Me.strActivitiesGroupBy, "and activities.completed=0")
                End If
                If frmMain.ItemPermission(40) = 1 Then
                    ToDoListRefresh(lvwToDo, Me.strToDoGroupBy, " where todo_list.deleted=0 and todo_list.completed=0")
                End If
        End Select
        ActCalStatusBarUpdate(lvwActivities, lvwToDo, lblTotalItems, lblTotalSelected)
    End Sub
    Private Sub cmdDayVew_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdDayVew.LinkClicked
        ChangeCalendarView("Day")
    End Sub
    ''' <summary>
    ''' The "5" link opens the work week and the "7" link below opens the full seven-day week.
    ''' </summary>
    Private Sub cmd5WeekView_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmd5WeekView.LinkClicked
        ChangeCalendarView("Workweek")
    End Sub
    Private Sub cmd7WeekView_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmd7WeekView.LinkClicked
        ChangeCalendarView("Week")
    End Sub
    Private Sub cmdMonthView_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdMonthView.LinkClicked
        ChangeCalendarView("Month")
    End Sub
    ''' <summary>
    ''' Shows one of the three views and selects the days it should display. Selected date ranges
    ''' are cleared first so days picked by the previous view do not carry over. An unknown key only
    ''' clears the selection.
    ''' </summary>
    Private Sub ChangeCalendarView(ByVal strType As String)
        Me.CalendarInfoShare.SelectedDateRanges.Clear()
        Select Case strType
            Case "Day"
                calDayView.Visible = True
                calDayView.Dock = DockStyle.Fill
                calWeekView.Visible = False
                calMonthView.Visible = False
                Me.CalendarInfoShare.ActiveDay.Selected = True
            Case "Workweek"
                ' The work week reuses the day view, which shows the selected days side by side,
                ' rather than the week view.
                calDayView.Visible = True
                calDayView.Dock = DockStyle.Fill
                Dim firstDate As Date = CalendarInfoShare.ActiveDay.Week.FirstDate
                Dim dateToCheck As Date
                Dim currentDay As Day
                calWeekView.Visible = False
                calMonthView.Visible = False
                ' Walks the seven days starting at the active day's week's first date and selects
                ' only work days. If Saturday and Sunday are not work days, five days end up
                ' selected.
                For i As Integer = 0 To 6
                    dateToCheck = firstDate.AddDays(i)
                    currentDay = Me.CalendarInfoShare.GetDay(dateToCheck, True)
                    If currentDay.DayOfWeek.IsWorkDay Then
                        currentDay.Selected = True
                    Else
                        currentDay.Selected = False
                    End If
                Next
            Case "Week"
                calWeekView.Visible = True
                calWeekView.Dock = DockStyle.Fill
                calDayView.Visible = False
                calMonthView.Visible = False
                Dim firstDate As Date = CalendarInfoShare.ActiveDay.Week.FirstDate
                Dim dateToCheck As Date
                Dim currentDay As Day
                ' Every day of the active week is selected, and the week view is then scrolled so
                ' the active day is visible.
                For i As Integer = 0 To 6
                    dateToCheck = firstDate.AddDays(i)
                    currentDay = Me.CalendarInfoShare.GetDay(dateToCheck, True)
                    currentDay.Selected = True
                Next
                Me.calWeekView.ScrollDayIntoView(Me.CalendarInfoShare.ActiveDay.Date)
            Case "Month"
                calMonthView.Visible = True
                calMonthView.Dock = DockStyle.Fill
                calDayView.Visible = False
                calWeekView.Visible = False
                ' The month view is scrolled to the active day, and only that one day is selected.
                Me.calMonthView.ScrollDayIntoView(Me.CalendarInfoShare.ActiveDay.Date)
                Me.CalendarInfoShare.ActiveDay.Selected = True
        End Select

    End Sub
    ''' <summary>
    ''' Reloads the calendar for the current mode and refreshes the counts. The two lists are not
    ''' refetched here.
    ''' </summary>
    Private Sub RefreshItems()
        If Me.intActCalendarShared = 1 Then
            ListCalendarData(Me.CalendarInfoShare, 0, 0)
        Else
            ListCalendarData(Me.CalendarInfoShare, frmMain.intCurrentUserID, frmMain.intCurrentUserID)
        End If
        ActCalStatusBarUpdate(lvwActivities, lvwToDo, lblTotalItems, lblTotalSelected)
    End Sub
    ''' <summary>
    ''' Opens the combined add form with both the activity and the to-do filter set for the current
    ''' mode. Unlike the list add handlers, it checks no permission entry.
    ''' </summary>
    Private Sub AddItem()
        If frmMain.intEditViewMDI = 1 Then
            frmActivitiesCalendarAdd.MdiParent = frmMain
        End If

        If frmMain.intEditViewMAX = 1 Then
            frmActivitiesCalendarAdd.WindowState = FormWindowState.Maximized
        End If

        If Me.intActCalendarShared = 1 Then
            ' This shared fragment starts with a space while the personal one starts with "and".
            ' Both are passed on as-is.
            frmActivitiesCalendarAdd.strActCalendarFilter = " and activities.completed=0"
        Else
            frmActivitiesCalendarAdd.strActCalendarFilter = "and activities.completed=0 and activities.userid=" & frmMain.intCurrentUserID
        End If

        If Me.intActCalendarShared = 1 Then
            frmActivitiesCalendarAdd.strToDoCalendarFilter = " where todo_list.deleted=0 and todo_list.completed=0"
        Else
            frmActivitiesCalendarAdd.strToDoCalendarFilter = " where todo_list.deleted=0 and todo_list.completed=0 and todo_list.assignedto=" & frmMain.intCurrentUserID
        End If

        frmActivitiesCalendarAdd.Show()
        frmActivitiesCalendarAdd.Focus()
    End Sub
    ''' <summary>
    ''' Edits the selected calendar appointment. The loop keeps the Tag of the last selected
    ''' appointment, and an exception during the scan ends the method quietly.
    ''' </summary>
    Private Sub EditItem()
        Dim strType As String = ""
        Dim strID As String
        Try
            For i As Integer = 0 To Me.CalendarInfoShare.Appointments.Count - 1
                If Me.CalendarInfoShare.Appointments(i).Selected = True Then
                    strType = Me.CalendarInfoShare.Appointments(i).Tag
                    strID = Me.CalendarInfoShare.Appointments(i).Tag
                End If
            Next
        Catch ex As Exception
            Exit Sub
        End Try

        ' No selected appointment leaves strType empty, so nothing is opened.
        If strType = "" Then
            Exit Sub
        End If

        ' Example: Tag "ACT42" gives kind "ACT" and ID "42", and Tag "TOD7" gives "TOD" and "7".
        ' Any other kind matches no Case and opens nothing.
        strType = strType.Substring(0, 3)
        strID = strID.Substring(3)

        Select Case strType
            Case "ACT"
                ' An empty list stops the edit even though the ID comes from the calendar, so an
                ' item that was never loaded into the list cannot be edited from here.
                If lvwActivities.Items.Count = 0 Then
                    Exit Sub
                End If
                If frmMain.ItemPermission(8) = 1 Then
                    If Me.intActCalendarShared = 1 Then
                        LoadActivityForEdit(CInt(strID), lvwActivities, " and activities.completed=0", 0, 0, 0, 0, Me.strActivitiesGroupBy, 1)
                    Else
                        LoadActivityForEdit(CInt(strID), lvwActivities, "and activities.completed=0 and activities.userid=" & frmMain.intCurrentUserID, 0, 0, 0, 0, Me.strActivitiesGroupBy, 1)
                    End If
                End If
            Case "TOD"
                If lvwToDo.Items.Count = 0 Then
                    Exit Sub
                End If
                If frmMain.ItemPermission(5) = 1 Then
                    If Me.intActCalendarShared = 1 Then
                        LoadToDoForEdit(CInt(strID), lvwToDo, Me.strToDoGroupBy, " where todo_list.deleted=0 and todo_list.completed=0", 1)
                    Else
                        LoadToDoForEdit(CInt(strID), lvwToDo, Me.strToDoGroupBy, " where todo_list.deleted=0 and todo_list.completed=0 and todo_list.assignedto=" & frmMain.intCurrentUserID, 1)
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Never deletes anything. It finds the selected appointment's kind, and if the matching list
    ''' has a selection it shows a message pointing the user to that list's right-click menu. With
    ''' no list selection it exits silently.
    ''' </summary>
    Private Sub DeleteItems()
        Dim strType As String = ""
        Dim strID As String
        Try
            For i As Integer = 0 To Me.CalendarInfoShare.Appointments.Count - 1
                If Me.CalendarInfoShare.Appointments(i).Selected = True Then
                    strType = Me.CalendarInfoShare.Appointments(i).Tag
                    strID = Me.CalendarInfoShare.Appointments(i).Tag
                End If
            Next
        Catch ex As Exception
            Exit Sub
        End Try

        If strType = "" Then
            Exit Sub
        End If

        strType = strType.Substring(0, 3)
        strID = strID.Substring(3)

        Select Case strType
            Case "ACT"
                If lvwActivities.SelectedItems.Count = 0 Then
                    Exit Sub
                End If
                MsgBox("Select the Activity from the list and deleted the selected Activity using the right click menu.", MsgBoxStyle.Information, "Delete")
            Case "TOD"
                If lvwToDo.SelectedItems.Count = 0 Then
                    Exit Sub
                End If
                MsgBox("Select the To Do Item from the list and deleted the selected To Do Item using the right click menu.", MsgBoxStyle.Information, "Delete")
        End Select
    End Sub
    Private Sub cmdRefresh_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdRefresh.LinkClicked
        RefreshItems()
    End Sub
    Private Sub cmdAdd_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAdd.LinkClicked
        AddItem()
    End Sub
    Private Sub cmdEdit_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdEdit.LinkClicked
        EditItem()
    End Sub
    Private Sub cmdDelete_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdDelete.LinkClicked
        DeleteItems()
    End Sub
    ''' <summary>
    ''' Cancels the built-in appointment dialog and routes a double-clicked appointment through
    ''' EditItem, so edits go through this application's own forms.
    ''' </summary>
    Private Sub CalendarInfoShare_BeforeDisplayAppointmentDialog(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.DisplayAppointmentDialogEventArgs) Handles CalendarInfoShare.BeforeDisplayAppointmentDialog
        e.Cancel = True
        EditItem()
    End Sub
    ''' <summary>
    ''' The recurrence dialog is intercepted the same way, which matches recurring appointments
    ''' being turned off in Load.
    ''' </summary>
    Private Sub CalendarInfoShare_BeforeDisplayAppointmentRecurrenceDialog(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.DisplayAppointmentRecurrenceDialogEventArgs) Handles CalendarInfoShare.BeforeDisplayAppointmentRecurrenceDialog
        e.Cancel = True
        EditItem()
    End Sub
    Private Sub CalendarInfoShare_AfterAppointmentAdded(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.AppointmentEventArgs) Handles CalendarInfoShare.AfterAppointmentAdded
        ' Every appointment added to the calendar gets AppointmentChanged on its property-change
        ' event, so moving or renaming it is saved.
        AddHandler e.Appointment.SubObjectPropChanged, New SubObjectPropChangeEventHandler(AddressOf AppointmentChanged)
    End Sub
    Private Sub CalendarInfoShare_BeforeAppointmentRemoved(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.CancelableAppointmentEventArgs) Handles CalendarInfoShare.BeforeAppointmentRemoved
        ' A new delegate for the same method on this same form compares equal to the one added, so
        ' this RemoveHandler detaches the handler that was attached when the appointment was
        ' added.
        RemoveHandler e.Appointment.SubObjectPropChanged, New SubObjectPropChangeEventHandler(AddressOf AppointmentChanged)
    End Sub
    ''' <summary>
    ''' Attaches AppointmentChanged to every appointment already in the collection, since
    ''' AfterAppointmentAdded only covers later additions. Each call adds another subscription, so a
    ''' second call on the same appointments would save every change twice.
    ''' </summary>
    Private Sub SetUpAppointmentChangedHandlers()
        ' Add a handler for the SubObjectPropChanged event.
        Dim app As Appointment

        Dim apps As AppointmentEnumerator = Me.CalendarInfoShare.Appointments.GetEnumerator
        Do While apps.MoveNext
            app = apps.Current
            AddHandler app.SubObjectPropChanged, New SubObjectPropChangeEventHandler(AddressOf AppointmentChanged)
        Loop

    End Sub
    ''' <summary>
    ''' Saves a moved appointment. The Tag holds a three-letter kind followed by the record ID, so
    ''' "ACT42" updates activity 42 and "TOD7" updates to-do 7. Any other kind falls through the
    ''' Select and saves nothing. A short tag, a non-numeric ID or a failed update ends in the
    ''' Catch, which shows a message that the change was not saved.
    ''' </summary>
    Private Sub AppointmentChanged(ByVal PropChangeInfo As PropChangeInfo)
        Try
            ' Get a reference to the Appointment that has changed. 
            Dim app As Appointment = CType(PropChangeInfo.Source, Appointment)
            Dim strType As String = ""
            Dim strID As String = ""
            Dim strDate As String = ""
            Dim strTime As String = ""
            Dim strSubject As String = ""

            ' Both variables start from the same Tag and are then cut to the first three
            ' characters and to the rest.
            strType = app.Tag
            strID = app.Tag

            strType = strType.Substring(0, 3)
            strID = strID.Substring(3)

            ' The handler runs on any sub-object property change, so a subject edit also triggers
            ' a save of the subject and the start date and time together.
            Select Case strType
                Case "ACT"
                    strSubject = app.Subject
                    ' The date is built as day/month/year without padding. For example, day 5 of
                    ' month 3 gives "5/3/" followed by the year. The time comes from
                    ' ToLongTimeString, so it follows the current culture's format.
                    strDate = app.StartDateTime.Date.Day & "/" & app.StartDateTime.Date.Month & "/" & app.StartDateTime.Date.Year
                    strTime = app.StartDateTime.ToLongTimeString
                    frmMain.Activities.UpdateActivityDateTime(CInt(strID), strSubject, strDate, strTime, 0)
                Case "TOD"
                    strSubject = app.Subject
                    ' The to-do branch builds the same day/month/year text and long time string,
                    ' then passes them to UpdateToDoDateTime with the subject.
                    strDate = app.StartDateTime.Date.Day & "/" & app.StartDateTime.Date.Month & "/" & app.StartDateTime.Date.Year
                    strTime = app.StartDateTime.ToLongTimeString
                    frmMain.ToDo.UpdateToDoDateTime(CInt(strID), strSubject, strDate, strTime)
            End Select
        Catch ex As Exception
            MsgBox("The new date and time could not be saved." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Update")
        End Try
    End Sub
End Class
