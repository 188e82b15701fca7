Module modActivities

    ''' <summary>
    ''' Rebuilds the combo as a bound list of activity types. Column 0 of each activitytypes row
    ''' becomes the hidden id and column 1 the shown text. A blank entry with id 0 comes first, so
    ''' the combo can show no type.
    ''' </summary>
    Public Sub ListActivityTypes(ByVal cboBox As System.Windows.Forms.ComboBox)

        Dim objRow As DataRow
        Dim objTable As DataTable
        Dim objSet As DataSet

        Dim objActivitiesRow As DataRow

        objTable = New DataTable
        objTable.Columns.Add("id")
        objTable.Columns.Add("value")

        objSet = frmMain.Activities.ListActivityTypes("")

        cboBox.Items.Clear()
        ' The combo stays hidden while its data source is rebuilt, and is shown again once
        ' DataSource, DisplayMember and ValueMember are all set.
        cboBox.Visible = False

        ' add blank line
        objRow = objTable.NewRow
        ' The columns were added without a type, so they hold text, and picking the blank entry
        ' gives a SelectedValue of "0" rather than a number.
        objRow.Item("id") = 0
        objRow.Item("value") = " "
        objTable.Rows.Add(objRow)

        For Each objActivitiesRow In objSet.Tables("activitytypes").Rows
            objRow = objTable.NewRow
            ' Both columns are copied as strings, so a caller that selects by SelectedValue must
            ' pass the id as text for a match.
            objRow.Item("id") = objActivitiesRow.Item(0).ToString
            objRow.Item("value") = objActivitiesRow.Item(1).ToString
            objTable.Rows.Add(objRow)
        Next

        cboBox.DataSource = objTable
        cboBox.DisplayMember = "value"
        cboBox.ValueMember = "id"
        cboBox.Visible = True

        objSet = Nothing
        objTable = Nothing
        objRow = Nothing

    End Sub

    ''' <summary>
    ''' Opens the shared frmActivitiesEdit form and fills it from the activity with the given id.
    ''' The list view, filter, group-by text and calendar-refresh flag are handed to the form
    ''' unchanged, together with the four link ids.
    ''' </summary>
    Public Sub LoadActivityForEdit(ByVal intActivityID As Integer, ByVal objListView As System.Windows.Forms.ListView, _
        ByVal strFilter As String, ByVal intOppID As Integer, ByVal intLeadID As Integer, ByVal intContactID As Integer, ByVal intAccountID As Integer, _
        ByVal strGroupBy As String, ByVal intActCalendarRefresh As Integer)

        Dim objSet As DataSet

        ' A setting of 1 makes the editor an MDI child of frmMain or opens it maximized. Any other
        ' value leaves the form's own setting in place.
        If frmMain.intEditViewMDI = 1 Then
            frmActivitiesEdit.MdiParent = frmMain
        End If

        If frmMain.intEditViewMAX = 1 Then
            frmActivitiesEdit.WindowState = FormWindowState.Maximized
        End If

        ' The form is shown and focused before any field is filled, so the controls below are
        ' written on a form that is already visible.
        frmActivitiesEdit.Show()
        frmActivitiesEdit.Focus()

        frmActivitiesEdit.objActivitiesListView = objListView
        frmActivitiesEdit.strActivitiesEditFilter = strFilter
        frmActivitiesEdit.strActivitiesEditGroupBy = strGroupBy
        frmActivitiesEdit.intActUpdateCalendar = intActCalendarRefresh

        ' this is the reference function for the activity window with the lead/opportunity/account/contact set from before
        frmActivitiesEdit.intActOppID = intOppID
        frmActivitiesEdit.intActLeadID = intLeadID
        frmActivitiesEdit.intActAccountID = intAccountID
        frmActivitiesEdit.intActContactID = intContactID


        ' Each row of the activity table is copied in turn, so with several rows the last one's
        ' values stay in the controls. With no rows the form keeps whatever it already held.
        objSet = frmMain.Activities.GetActivityForEdit(intActivityID)
        Dim objActivitiesRow As DataRow

        For Each objActivitiesRow In objSet.Tables("activity").Rows

            ' The record id is kept in the form's Tag as text.
            frmActivitiesEdit.Tag = objActivitiesRow.Item("id").ToString

            ' SelectedValue is given the type id as text, and an entry is selected only if the
            ' combo's bound values hold the same text.
            frmActivitiesEdit.cboType.SelectedValue = objActivitiesRow.Item("typeid").ToString

            ' The text is compared with the number 1 by Visual Basic's loose comparison, so "1"
            ' ticks the box and any other number clears it. The completed flag below works the
            ' same way.
            If objActivitiesRow.Item("isprivate").ToString = 1 Then
                frmActivitiesEdit.chkPrivate.Checked = True
            Else
                frmActivitiesEdit.chkPrivate.Checked = False
            End If

            If objActivitiesRow.Item("completed").ToString = 1 Then
                frmActivitiesEdit.chkCompleted.Checked = True
            Else
                frmActivitiesEdit.chkCompleted.Checked = False
            End If

            frmActivitiesEdit.txtReference.Text = objActivitiesRow.Item("reference").ToString
            frmActivitiesEdit.txtDescription.Text = objActivitiesRow.Item("description").ToString
            frmActivitiesEdit.txtDuration.Text = objActivitiesRow.Item("duration").ToString

            frmActivitiesEdit.cboAssign.SelectedValue = objActivitiesRow.Item("userid").ToString

            ' A datedue value that CDate cannot read leaves the date picker unchanged instead of
            ' stopping the load.
            Try
                frmActivitiesEdit.dtpDate.Value = CDate(objActivitiesRow.Item("datedue").ToString)
            Catch ex As Exception

            End Try

            Try
                Dim strTime() As String
                ' For "10:30:00 AM" the split gives "10", "30" and "00 AM". The hour is used as
                ' is, the minute is "30", and the last two characters "AM" fill the AM/PM combo.
                ' If the text before the first colon is longer than two characters, only its last
                ' two become the hour. With no colon, strTime(1) fails after the hour is set, so
                ' the minute and AM/PM combos are left unchanged.
                strTime = Split(objActivitiesRow.Item("timedue").ToString, ":")
                If strTime(0).Length > 2 Then
                    frmActivitiesEdit.cboHourFrom.Text = Microsoft.VisualBasic.Right(strTime(0), 2)
                Else
                    frmActivitiesEdit.cboHourFrom.Text = strTime(0)
                End If
                frmActivitiesEdit.cboMinFrom.Text = strTime(1)
                frmActivitiesEdit.cboAMPMFrom.Text = Microsoft.VisualBasic.Right(objActivitiesRow.Item("timedue").ToString, 2)

            Catch ex As Exception

            End Try

        Next


        objSet = Nothing
        objActivitiesRow = Nothing

    End Sub


    ''' <summary>
    ''' Shows the items linked to one activity, one row per link. The id is the item text, followed
    ''' by type, name, Yes or No from isactive, and the creation date. The data call here returns a
    ''' DataTable directly, not a DataSet.
    ''' </summary>
    Public Sub ListActivityLinks(ByVal intActivityID As Integer, ByVal objListView As System.Windows.Forms.ListView)

        Dim objSet As DataTable
        Dim objActivityRow As DataRow

        Dim objListItem As ListViewItem

        objSet = frmMain.Activities.ListActivityLinks(intActivityID)

        objListView.Items.Clear()
        objListView.Visible = False

        For Each objActivityRow In objSet.Rows

            objListItem = objListView.Items.Add(objActivityRow.Item("id").ToString)
            objListItem.SubItems.Add(objActivityRow.Item("type").ToString)
            objListItem.SubItems.Add(objActivityRow.Item("name").ToString)

            ' An isactive value of 1 shows Yes, and any other number shows No.
            If objActivityRow.Item("isactive").ToString = 1 Then
                objListItem.SubItems.Add("Yes")
            Else
                objListItem.SubItems.Add("No")
            End If

            ' An empty creation date still adds a subitem, so each row keeps the same number of
            ' columns.
            If objActivityRow.Item("datecreated").ToString = "" Then
                objListItem.SubItems.Add(objActivityRow.Item("datecreated").ToString)
            Else
                objListItem.SubItems.Add(objActivityRow.Item("datecreated").ToString)
            End If

        Next

        objListView.Visible = True

        objSet = Nothing
        objActivityRow = Nothing

    End Sub

    ''' <summary>
    ''' Rebuilds the activities list from ListActivities(strfilter) and then regroups it. Subitem
    ''' order is fixed: 0 id, 1 type name, 2 reference, 3 description, 4 due date, 5 completed
    ''' Yes/No, 6 user names, 7 creation date. CreateActivitiesListViewGroups reads subitems 1, 4
    ''' and 6 by position, so adding or moving a column here changes which text it matches.
    ''' </summary>
    Public Sub ActivitiesListRefresh(ByVal objListView As System.Windows.Forms.ListView, ByVal strGroupBy As String, ByVal strfilter As String)

        Dim objSet As DataSet

        Dim objActivitiesRow As DataRow
        Dim objListItem As ListViewItem

        objSet = frmMain.Activities.ListActivities(strfilter)

        objListView.Items.Clear()
        ' With the sorter removed, no comparer runs while rows are added, and the rows keep the
        ' order in which the DataSet returns them.
        objListView.ListViewItemSorter = Nothing
        ' BeginUpdate and EndUpdate stop the list from repainting while the rows are added.
        objListView.BeginUpdate()
        objListView.Visible = False

        For Each objActivitiesRow In objSet.Tables("activities").Rows

            objListItem = objListView.Items.Add(objActivitiesRow.Item("id").ToString)

            objListItem.SubItems.Add(objActivitiesRow.Item("typename").ToString)
            objListItem.SubItems.Add(objActivitiesRow.Item("reference").ToString)
            objListItem.SubItems.Add(objActivitiesRow.Item("description").ToString)

            ' An empty due date still adds a subitem, so the later columns keep the positions that
            ' grouping relies on.
            If objActivitiesRow.Item("datedue").ToString = "" Then
                objListItem.SubItems.Add(objActivitiesRow.Item("datedue").ToString)
            Else
                objListItem.SubItems.Add(objActivitiesRow.Item("datedue").ToString)
            End If

            ' A completed value of 1 shows Yes and any other number shows No, in subitem 5.
            If objActivitiesRow.Item("completed").ToString = 1 Then
                objListItem.SubItems.Add("Yes")
            Else
                objListItem.SubItems.Add("No")
            End If

            objListItem.SubItems.Add(objActivitiesRow.Item("usernames").ToString)

            If objActivitiesRow.Item("datecreated").ToString = "" Then
                objListItem.SubItems.Add(objActivitiesRow.Item("datecreated").ToString)
            Else
                objListItem.SubItems.Add(objActivitiesRow.Item("datecreated").ToString)
            End If

        Next

        objListView.EndUpdate()
        objListView.Visible = True

        objSet = Nothing
        objActivitiesRow = Nothing

        ' Grouping runs after the list is filled, because it assigns groups to the items just
        ' added. An empty strGroupBy only clears the groups.
        CreateActivitiesListViewGroups(objListView, strGroupBy)

    End Sub

    ''' <summary>
    ''' Opens the edit form that matches a link's type text. An id of 0 or an empty type returns at
    ''' once. A type other than the four named falls through the Select and does nothing. Each
    ''' loader gets Nothing, two empty strings and zeros for its other arguments.
    ''' </summary>
    Public Sub LoadActivityLinkForEdit(ByVal intItemID As Integer, ByVal strItemType As String)

        If intItemID = 0 Then Exit Sub

        If strItemType = "" Then Exit Sub

        Select Case strItemType

            Case Is = "Lead"
                LoadLeadForEdit(intItemID, Nothing, "", "", 0, 0)
            Case Is = "Opportunity"
                LoadOppForEdit(intItemID, Nothing, "", "", 0, 0, 0)
            Case Is = "Account"
                LoadAccountForEdit(intItemID, Nothing, "", "", 0, 0)
            Case Is = "Contact"
                LoadContactForEdit(intItemID, Nothing, "", "", 0, 0, 0, 0)

        End Select

    End Sub

    ''' <summary>
    ''' Creates one group per value from a lookup list, then puts each item in the group whose
    ''' header equals its subitem text. Type matches subitem 1 with type names, Assigned matches
    ''' subitem 6 with user names, and DueDate matches subitem 4 with due dates. An item with no
    ''' matching header stays ungrouped. If two groups share a header, the later one wins, because
    ''' the inner loop keeps going after a match.
    ''' </summary>
    Public Sub CreateActivitiesListViewGroups(ByVal objListView As System.Windows.Forms.ListView, ByVal strGroupBy As String)

        ' An empty value clears the groups and returns without hiding the list, so existing items
        ' simply lose their grouping.
        If strGroupBy = "" Then
            objListView.Groups.Clear()
            Exit Sub
        End If

        objListView.Visible = False
        ' Old groups are cleared before new ones are built, so a value that matches no Case leaves
        ' the list with no groups.
        objListView.Groups.Clear()

        Select Case strGroupBy

            Case Is = "Type"
                Dim objSet As DataSet
                Dim objRow As DataRow
                objSet = frmMain.Activities.ListActivityTypes("")
                For Each objRow In objSet.Tables("activitytypes").Rows
                    objListView.Groups.Add(New System.Windows.Forms.ListViewGroup(objRow.Item(1).ToString))
                Next
                Dim intRow, intColumn As Integer
                For intRow = 0 To objListView.Items.Count - 1
                    For intColumn = 0 To objListView.Groups.Count - 1
                        ' ListViewGroup.ToString returns the header, so this is an exact text
                        ' comparison. The work grows as items times groups: 200 items and 10 types
                        ' make 2000 comparisons.
                        If objListView.Items(intRow).SubItems(1).Text = objListView.Groups(intColumn).ToString Then
                            objListView.Items(intRow).Group = objListView.Groups(intColumn)
                        End If
                    Next
                Next
                objSet = Nothing
                objRow = Nothing
            Case Is = "Assigned"
                Dim objSet As DataSet
                Dim objRow As DataRow
                objSet = frmMain.Users.ListUserNames("")
                For Each objRow In objSet.Tables("usernames").Rows
                    objListView.Groups.Add(New System.Windows.Forms.ListViewGroup(objRow.Item(1).ToString))
                Next
                Dim intRow, intColumn As Integer
                For intRow = 0 To objListView.Items.Count - 1
                    For intColumn = 0 To objListView.Groups.Count - 1
                        ' Subitem 6 is the usernames column, and it must read exactly like a name
                        ' in column 1 of ListUserNames for the item to join a group.
                        If objListView.Items(intRow).SubItems(6).Text = objListView.Groups(intColumn).ToString Then
                            objListView.Items(intRow).Group = objListView.Groups(intColumn)
                        End If
                    Next
                Next
                objSet = Nothing
                objRow = Nothing
            Case Is = "DueDate"
                Dim objSet As DataSet
                Dim objRow As DataRow
                ' Groups come only from due dates that pass the filter given here, deleted=0 and
                ' completed=0. A list item whose due-date text has no such group stays ungrouped.
                objSet = frmMain.Activities.ListActivityDueDates("where deleted=0 and completed=0")
                For Each objRow In objSet.Tables("activityduedates").Rows
                    objListView.Groups.Add(New System.Windows.Forms.ListViewGroup(objRow.Item(0).ToString))
                Next
                Dim intRow, intColumn As Integer
                For intRow = 0 To objListView.Items.Count - 1
                    For intColumn = 0 To objListView.Groups.Count - 1
                        ' Subitem 4 holds the due date as ToString text, so ListActivityDueDates
                        ' must return its dates as the same text for the item to join a group.
                        If objListView.Items(intRow).SubItems(4).Text = objListView.Groups(intColumn).ToString Then
                            objListView.Items(intRow).Group = objListView.Groups(intColumn)
                        End If
                    Next
                Next
                objSet = Nothing
                objRow = Nothing

        End Select

        objListView.Visible = True

    End Sub

    ''' <summary>
    ''' Clears every appointment on the calendar, then reloads activities and to-dos. Each kind is
    ''' loaded only when frmMain.ItemPermission for its index returns 1. A user id of 0 loads all
    ''' open records of that kind, and any other id loads only that user's records.
    ''' </summary>
    Public Sub ListCalendarData(ByVal UltraCalendarInfo As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo, ByVal intActUserID As Integer, ByVal intToDoUserID As Integer)

        UltraCalendarInfo.Appointments.Clear()

        'list activities
        If frmMain.ItemPermission(41) = 1 Then
            CalendarActivitiesListRefresh(UltraCalendarInfo, intActUserID)
        End If
        'list todos
        If frmMain.ItemPermission(40) = 1 Then
            CalendarToDoListRefresh(UltraCalendarInfo, intToDoUserID)
        End If

    End Sub

    ''' <summary>
    ''' Adds an appointment for each open activity whose date and time convert. Start and end are
    ''' the same moment. It is built from the day part of datedue in short-date form and the time of
    ''' timedue in short-time form, joined by a space and parsed again with CDate. Any time stored
    ''' in datedue or date stored in timedue is dropped, and ShortTime drops seconds.
    ''' </summary>
    Private Sub CalendarActivitiesListRefresh(ByVal UltraCalendarInfo As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo, ByVal intUserID As Integer)

        Dim objSet As DataSet
        If intUserID = 0 Then
            objSet = frmMain.Activities.ListActivities("and activities.completed=0")
        Else
            ' The user id is joined onto the filter text as a number.
            objSet = frmMain.Activities.ListActivities("and activities.completed=0 and activities.userid=" & intUserID)
        End If

        Dim objActivitiesRow As DataRow
        ' A row whose date or time does not convert is skipped, the other rows are still added,
        ' and no error reaches the caller.
        Try

            For Each objActivitiesRow In objSet.Tables("activities").Rows
                ' The Try inside the loop skips only the row whose date or time fails to convert,
                ' so the rows after it are still added.
                Try

                Dim objApppointement As New Infragistics.Win.UltraWinSchedule.Appointment(CDate(FormatDateTime(CDate(objActivitiesRow.Item("datedue").ToString), DateFormat.ShortDate) & " " & FormatDateTime(CDate(objActivitiesRow.Item("timedue").ToString), DateFormat.ShortTime)), CDate(FormatDateTime(CDate(objActivitiesRow.Item("datedue").ToString), DateFormat.ShortDate) & " " & FormatDateTime(CDate(objActivitiesRow.Item("timedue").ToString), DateFormat.ShortTime)))
                With objApppointement
                    ' The ACT prefix here and TOD on to-dos keep the two kinds apart in one
                    ' appointment collection while still carrying the record id.
                    .Tag = "ACT" & objActivitiesRow.Item("id").ToString
                    .Subject = objActivitiesRow.Item("typename").ToString & ": " & objActivitiesRow.Item("reference").ToString
                    .StartDateTime = CDate(FormatDateTime(CDate(objActivitiesRow.Item("datedue").ToString), DateFormat.ShortDate) & " " & FormatDateTime(CDate(objActivitiesRow.Item("timedue").ToString), DateFormat.ShortTime))
                    .EndDateTime = CDate(FormatDateTime(CDate(objActivitiesRow.Item("datedue").ToString), DateFormat.ShortDate) & " " & FormatDateTime(CDate(objActivitiesRow.Item("timedue").ToString), DateFormat.ShortTime))
                    .AllDayEvent = False
                End With
                UltraCalendarInfo.Appointments.Add(objApppointement)
                objApppointement = Nothing
                Catch ex As Exception
                End Try

            Next

            objSet = Nothing
            objActivitiesRow = Nothing

        Catch ex As Exception
            objSet = Nothing
            objActivitiesRow = Nothing
        End Try


    End Sub

    Private Sub CalendarToDoListRefresh(ByVal UltraCalendarInfo As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo, ByVal intUserID As Integer)

        Dim objSet As DataSet

        If intUserID = 0 Then
            objSet = frmMain.ToDo.ListToDo(" where todo_list.deleted=0 and todo_list.completed=0")
        Else
            objSet = frmMain.ToDo.ListToDo(" where todo_list.deleted=0 and todo_list.completed=0 and todo_list.assignedto=" & intUserID)
        End If

        Dim objTodoRow As DataRow
        Try

            For Each objTodoRow In objSet.Tables("todo").Rows
                Try

                Dim objApppointement As New Infragistics.Win.UltraWinSchedule.Appointment(CDate(FormatDateTime(CDate(objTodoRow.Item("datedue").ToString), DateFormat.ShortDate) & " " & FormatDateTime(CDate(objTodoRow.Item("timedue").ToString), DateFormat.ShortTime)), CDate(FormatDateTime(CDate(objTodoRow.Item("datedue").ToString), DateFormat.ShortDate) & " " & FormatDateTime(CDate(objTodoRow.Item("timedue").ToString), DateFormat.ShortTime)))
                With objApppointement
                    .Tag = "TOD" & objTodoRow.Item("id").ToString
                    .Subject = "To Do: " & objTodoRow.Item("summary").ToString
                    .StartDateTime = CDate(FormatDateTime(CDate(objTodoRow.Item("datedue").ToString), DateFormat.ShortDate) & " " & FormatDateTime(CDate(objTodoRow.Item("timedue").ToString), DateFormat.ShortTime))
                    .EndDateTime = CDate(FormatDateTime(CDate(objTodoRow.Item("datedue").ToString), DateFormat.ShortDate) & " " & FormatDateTime(CDate(objTodoRow.Item("timedue").ToString), DateFormat.ShortTime))
                    .AllDayEvent = False
                End With
                UltraCalendarInfo.Appointments.Add(objApppointement)
                objApppointement = Nothing
                Catch ex As Exception
                End Try

            Next

            objSet = Nothing
            objTodoRow = Nothing

        Catch ex As Exception
            objSet = Nothing
            objTodoRow = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Fills the list with one row per action plan from the filtered query: id, name, description,
    ''' and Yes or No from isactive, in DataSet order.
    ''' </summary>
    Public Sub ActionPlanListRefresh(ByVal objListView As System.Windows.Forms.ListView, ByVal strFilter As String)

        Dim objSet As DataSet

        Dim objActivityPlanRow As DataRow
        Dim objListItem As ListViewItem

        objSet = frmMain.Activities.ListActionPlans(strFilter)

        objListView.Items.Clear()
        objListView.ListViewItemSorter = Nothing
        objListView.BeginUpdate()
        objListView.Visible = False

        For Each objActivityPlanRow In objSet.Tables("actionplans").Rows

            objListItem = objListView.Items.Add(objActivityPlanRow.Item("id").ToString)
            objListItem.SubItems.Add(objActivityPlanRow.Item("name").ToString)
            objListItem.SubItems.Add(objActivityPlanRow.Item("description").ToString)

            If objActivityPlanRow.Item("isactive").ToString = 1 Then
                objListItem.SubItems.Add("Yes")
            Else
                objListItem.SubItems.Add("No")
            End If

        Next

        objListView.EndUpdate()
        objListView.Visible = True

        objSet = Nothing
        objActivityPlanRow = Nothing

    End Sub

    ''' <summary>
    ''' Opens frmAdminActionPlansEdit for the given plan, fills its fields from the actionplan row,
    ''' then refreshes the plan's item list for the same id. The item list is filled even when no
    ''' plan row is returned.
    ''' </summary>
    Public Sub LoadActionPlanForEdit(ByVal intActionPlanID As Integer, ByVal objListView As System.Windows.Forms.ListView, ByVal strFilter As String)

        If frmMain.intEditViewMDI = 1 Then
            frmAdminActionPlansEdit.MdiParent = frmMain
        End If

        If frmMain.intEditViewMAX = 1 Then
            frmAdminActionPlansEdit.WindowState = FormWindowState.Maximized
        End If

        frmAdminActionPlansEdit.Show()
        frmAdminActionPlansEdit.Focus()

        frmAdminActionPlansEdit.objActionPlansListView = objListView
        frmAdminActionPlansEdit.strActionPlanEditFilter = strFilter

        Dim objSet As DataSet
        Dim objRow As DataRow

        objSet = frmMain.Activities.GetActionPlanForEdit(intActionPlanID)

        For Each objRow In objSet.Tables("actionplan").Rows

            frmAdminActionPlansEdit.Tag = objRow.Item("id").ToString
            frmAdminActionPlansEdit.txtName.Text = objRow.Item("name").ToString
            frmAdminActionPlansEdit.txtDescription.Text = objRow.Item("description").ToString

            ' The active flag and skipweekends below both tick their box only when the text equals
            ' the number 1.
            If objRow.Item("isactive").ToString = 1 Then
                frmAdminActionPlansEdit.chkActive.Checked = True
            Else
                frmAdminActionPlansEdit.chkActive.Checked = False
            End If

            frmAdminActionPlansEdit.cboPlanUser.SelectedValue = objRow.Item("userid").ToString

            If objRow.Item("skipweekends").ToString = 1 Then
                frmAdminActionPlansEdit.chkSkipWeekends.Checked = True
            Else
                frmAdminActionPlansEdit.chkSkipWeekends.Checked = False
            End If

            ' An empty startdate ticks start-when-executed and disables the date picker. Otherwise
            ' the box is cleared first, so a date that CDate cannot read leaves it cleared and the
            ' picker unchanged.
            Try
                If objRow.Item("startdate").ToString = "" Then
                    frmAdminActionPlansEdit.chkStartWhenExecuted.Checked = True
                    frmAdminActionPlansEdit.dtpStartDate.Enabled = False
                Else
                    frmAdminActionPlansEdit.chkStartWhenExecuted.Checked = False
                    frmAdminActionPlansEdit.dtpStartDate.Value = CDate(objRow.Item("startdate").ToString)
                End If

            Catch ex As Exception

            End Try

        Next

        objSet = Nothing
        objRow = Nothing

        ' Runs after the plan fields are set and fills the form's own lvwPlanItems list.
        ActionPlanItemsListRefresh(frmAdminActionPlansEdit.lvwPlanItems, intActionPlanID)

    End Sub

    ''' <summary>
    ''' Lists the items of one action plan: id, type name, reference, datedue and timedue as stored
    ''' text, and user names. Nothing is reformatted, so the due columns show the raw stored values.
    ''' </summary>
    Public Sub ActionPlanItemsListRefresh(ByVal objListView As System.Windows.Forms.ListView, ByVal intActionPlanID As Integer)

        Dim objSet As DataSet
        Dim objRow As DataRow
        Dim objListItem As ListViewItem

        objSet = frmMain.Activities.ListActionPlanItems(intActionPlanID)

        objListView.Items.Clear()
        objListView.ListViewItemSorter = Nothing
        objListView.BeginUpdate()
        objListView.Visible = False

        For Each objRow In objSet.Tables("actionitems").Rows

            objListItem = objListView.Items.Add(objRow.Item("id").ToString)
            objListItem.SubItems.Add(objRow.Item("typename").ToString)
            objListItem.SubItems.Add(objRow.Item("reference").ToString)
            objListItem.SubItems.Add(objRow.Item("datedue").ToString)
            objListItem.SubItems.Add(objRow.Item("timedue").ToString)
            objListItem.SubItems.Add(objRow.Item("usernames").ToString)

        Next

        objListView.EndUpdate()
        objListView.Visible = True

        objSet = Nothing
        objRow = Nothing

    End Sub

    ''' <summary>
    ''' Opens frmAdminActionPlansItemsEdit for one plan item and hands it the owning plan id and the
    ''' list view before filling the fields.
    ''' </summary>
    Public Sub LoadActionPlanItemForEdit(ByVal intPlanItemID As Integer, ByVal intActionPlanID As Integer, ByVal objListView As System.Windows.Forms.ListView, ByVal strFilter As String)

        If frmMain.intEditViewMDI = 1 Then
            frmAdminActionPlansItemsEdit.MdiParent = frmMain
        End If

        If frmMain.intEditViewMAX = 1 Then
            frmAdminActionPlansItemsEdit.WindowState = FormWindowState.Maximized
        End If

        frmAdminActionPlansItemsEdit.Show()
        frmAdminActionPlansItemsEdit.Focus()

        frmAdminActionPlansItemsEdit.objActionPlanItems = objListView
        frmAdminActionPlansItemsEdit.intActionPlanID = intActionPlanID

        Dim objSet As DataSet
        Dim objRow As DataRow

        objSet = frmMain.Activities.GetActionPlanItemForEdit(intPlanItemID)

        For Each objRow In objSet.Tables("actionitem").Rows

            frmAdminActionPlansItemsEdit.Tag = objRow.Item("id").ToString
            frmAdminActionPlansItemsEdit.cboType.SelectedValue = objRow.Item("typeid").ToString
            frmAdminActionPlansItemsEdit.cboAssignedTo.SelectedValue = objRow.Item("assignedto").ToString
            frmAdminActionPlansItemsEdit.txtReference.Text = objRow.Item("reference").ToString

            Try
                Dim strDueDate() As String
                ' An item's datedue is split at its colon into two parts. For text "a:b", the
                ' count combo gets a and the date-type combo gets b. Text with no colon sets the
                ' count, then fails on the missing second part and leaves the type combo
                ' unchanged.
                strDueDate = Split(objRow.Item("datedue").ToString, ":")
                frmAdminActionPlansItemsEdit.cboDateCount.Text = strDueDate(0)
                frmAdminActionPlansItemsEdit.cboDateType.Text = strDueDate(1)
            Catch ex As Exception

            End Try

            Try
                Dim strTime() As String
                ' This uses the same hour and minute split as LoadActivityForEdit: a long first
                ' part keeps only its last two characters, and the last two characters of the
                ' whole text become AM or PM.
                strTime = Split(objRow.Item("timedue").ToString, ":")
                If strTime(0).Length > 2 Then
                    frmAdminActionPlansItemsEdit.cboHourFrom.Text = Microsoft.VisualBasic.Right(strTime(0), 2)
                Else
                    frmAdminActionPlansItemsEdit.cboHourFrom.Text = strTime(0)
                End If
                frmAdminActionPlansItemsEdit.cboMinFrom.Text = strTime(1)
                frmAdminActionPlansItemsEdit.cboAMPMFrom.Text = Microsoft.VisualBasic.Right(objRow.Item("timedue").ToString, 2)

            Catch ex As Exception

            End Try

        Next

        objSet = Nothing
        objRow = Nothing

    End Sub

    ''' <summary>
    ''' Binds the combo to action plans with a blank id-0 entry first, like ListActivityTypes, but
    ''' reads the id and name columns by name instead of by position.
    ''' </summary>
    Public Sub ListActionPlans(ByVal cboBox As System.Windows.Forms.ComboBox)

        Dim objRow As DataRow
        Dim objTable As DataTable
        Dim objSet As DataSet

        Dim objActivitiesRow As DataRow

        objTable = New DataTable
        objTable.Columns.Add("id")
        objTable.Columns.Add("value")

        ' The filter text names userid 0 and the current user taken from frmMain.intCurrentUserID,
        ' joined as a number.
        objSet = frmMain.Activities.ListActionPlans(" and userid=0 or deleted=0 and userid=" & frmMain.intCurrentUserID)

        cboBox.Items.Clear()
        cboBox.Visible = False

        ' add blank line
        objRow = objTable.NewRow
        objRow.Item("id") = 0
        objRow.Item("value") = " "
        objTable.Rows.Add(objRow)

        For Each objActivitiesRow In objSet.Tables("actionplans").Rows
            objRow = objTable.NewRow
            objRow.Item("id") = objActivitiesRow.Item("id").ToString
            objRow.Item("value") = objActivitiesRow.Item("name").ToString
            objTable.Rows.Add(objRow)
        Next

        cboBox.DataSource = objTable
        cboBox.DisplayMember = "value"
        cboBox.ValueMember = "id"
        cboBox.Visible = True

        objSet = Nothing
        objTable = Nothing
        objRow = Nothing

    End Sub

End Module
