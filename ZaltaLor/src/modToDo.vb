Module modToDo


    ''' <summary>
    ''' Rebuilds the list from nothing on every call. The sorter is removed before adding so rows
    ''' keep the order of the data set. The list is hidden and updates are suspended while rows are
    ''' added, so it does not repaint after each row.
    ''' </summary>
    Public Sub ToDoListRefresh(ByVal objListView As ListView, ByVal strGroupBy As String, ByVal strFilter As String)
        Dim ds As DataSet
        ds = frmMain.ToDo.ListToDo(strFilter)

        Dim objItem As ListViewItem
        Dim dr As DataRow

        objListView.Items.Clear()
        objListView.ListViewItemSorter = Nothing
        objListView.BeginUpdate()
        objListView.Visible = False

        For Each dr In ds.Tables("todo").Rows
            ' Sub-item order is id (0), summary (1), importance name (2), public (3), due date
            ' (4), completed (5), user names (6), description (7).
            objItem = objListView.Items.Add(dr("id").ToString)
            objItem.SubItems.Add(dr("summary").ToString)
            objItem.SubItems.Add(dr("importancename").ToString)
            ' A value of 1 shows "Yes" and any other number shows "No". The same rule applies to
            ' the completed column below.
            If dr("ispublic").ToString = 1 Then
                objItem.SubItems.Add("Yes")
            Else
                objItem.SubItems.Add("No")
            End If
            If dr("datedue").ToString = "" Then
                objItem.SubItems.Add(dr("datedue").ToString)
            Else
                objItem.SubItems.Add(dr("datedue").ToString)
            End If
            If dr("completed").ToString = 1 Then
                objItem.SubItems.Add("Yes")
            Else
                objItem.SubItems.Add("No")
            End If
            objItem.SubItems.Add(dr("usernames").ToString)
            objItem.SubItems.Add(dr("description").ToString)
        Next

        objListView.EndUpdate()
        objListView.Visible = True

        'Set memory references to nothing
        ds = Nothing
        dr = Nothing

        ' Grouping runs last because it compares groups against the items that are already in the
        ' list.
        CreateToDoListViewGroups(objListView, strGroupBy)

    End Sub

    ''' <summary>
    ''' Binds the combo box to a two-column table whose first row is a blank entry with id 0. That
    ''' row lets the box show no importance. The columns are added without a type, so ids are held
    ''' as strings.
    ''' </summary>
    Public Sub ListToDoImportance(ByVal cboBox As ComboBox)
        Dim dt As DataTable
        Dim dr As DataRow
        Dim drLoad As DataRow
        Dim ds As DataSet

        'Ensure It is Empty
        dt = New DataTable

        'Set Columns So DataSet can be added to Source
        dt.Columns.Add("id")
        dt.Columns.Add("value")

        'Get DataSet
        ds = frmMain.ToDo.ListToDoImportance("")

        'Clear ComboBox
        cboBox.Items.Clear()
        cboBox.Visible = False

        'Add Blank Row To Begining of DataTable
        drLoad = dt.NewRow
        drLoad("id") = 0
        drLoad("value") = " "
        dt.Rows.Add(drLoad)

        'Load DataTable With Values From DataSet
        For Each dr In ds.Tables("todoimportance").Rows
            drLoad = dt.NewRow
            drLoad("id") = dr("id").ToString
            drLoad("value") = dr("importancename").ToString
            dt.Rows.Add(drLoad)
        Next

        'Load DataTable into ComboBox
        cboBox.DataSource = dt
        'Display Value
        cboBox.DisplayMember = "value"
        'Hidden Value
        cboBox.ValueMember = "id"
        'Enable ComboBox
        cboBox.Visible = True

        'Set memory to nothing
        ds = Nothing
        dt = Nothing
        drLoad = Nothing
    End Sub

    ''' <summary>
    ''' Shows frmToDoEdit and stores the caller's list view, filter, grouping and calendar-refresh
    ''' code on it. It then copies the record's fields into the form's controls.
    ''' </summary>
    Public Sub LoadToDoForEdit(ByVal intToDoID As Integer, ByVal objListView As ListView, ByVal strGroupBy As String, ByVal strFilter As String, ByVal intActCalendarRefresh As Integer)
        Dim ds As DataSet
        Dim dr As DataRow

        If frmMain.intEditViewMDI = 1 Then
            'Set ToDo Edit Form to MDI Child Form
            frmToDoEdit.MdiParent = frmMain
        End If

        If frmMain.intEditViewMAX = 1 Then
            frmToDoEdit.WindowState = FormWindowState.Maximized
        End If

        'Display the ToDo Edit Form
        frmToDoEdit.Show()
        frmToDoEdit.Focus()

        'Pass the Current ListView Object
        frmToDoEdit.objToDoListView = objListView

        'Pass the Current ListView Filter
        frmToDoEdit.strToDoEditFilter = strFilter

        'Pass the Current ListView GroupBy
        frmToDoEdit.strToDoEditGroupBy = strGroupBy

        'Pass the Calendar Refresh Type Code
        frmToDoEdit.intToDoUpdateCalendar = intActCalendarRefresh

        'Load the Selected Form Data
        ds = frmMain.ToDo.GetToDoForEdit(intToDoID)
        ' The loop runs once for each row returned, so with several rows the last row's values are
        ' the ones left in the controls.
        For Each dr In ds.Tables("todo").Rows
            frmToDoEdit.Tag = dr("id").ToString
            ' The id is passed as a string, which matches the string ids bound by
            ' ListToDoImportance.
            frmToDoEdit.cboImportance.SelectedValue = dr("importanceid").ToString
            If dr("ispublic").ToString = 1 Then
                frmToDoEdit.chkPrivate.Checked = True
            Else
                frmToDoEdit.chkPrivate.Checked = False
            End If
            If dr("completed").ToString = 1 Then
                frmToDoEdit.chkCompleted.Checked = True
            Else
                frmToDoEdit.chkCompleted.Checked = False
            End If
            frmToDoEdit.txtSummary.Text = dr("summary").ToString
            frmToDoEdit.txtDescription.Text = dr("description").ToString
            frmToDoEdit.cboAssign.SelectedValue = dr("assignedto").ToString
            Try
                ' If the due date cannot be converted, the exception is swallowed and the date
                ' picker keeps its current value.
                frmToDoEdit.dtpDate.Value = CDate(dr("datedue").ToString)
            Catch ex As Exception
                'Date Defaults Correctly
            End Try
            Try
                'Get Time
                Dim strReminderTime As String
                'Break Reminder Time Into an Array
                strReminderTime = dr("timedue").ToString
                Dim aryReminderTime() As String
                ' Example: "10:30 PM" splits into "10" and "30 PM". That gives hour "10", minutes
                ' "30" (the first two characters after trimming) and "PM" (the last two characters
                ' of the whole value). A value with no colon fails at index 1 and leaves the
                ' combos as they were.
                aryReminderTime = Split(strReminderTime, ":")

                'If Hour is 2 Digits then get last 2 digits
                If aryReminderTime(0).Length > 2 Then
                    frmToDoEdit.cboHour.Text = Microsoft.VisualBasic.Right(aryReminderTime(0), 2)
                Else
                    frmToDoEdit.cboHour.Text = aryReminderTime(0)
                End If

                'Minutes
                frmToDoEdit.cboMin.Text = Microsoft.VisualBasic.Left(Trim(aryReminderTime(1)), 2)

                'AM / PM
                frmToDoEdit.cboAMPM.Text = Microsoft.VisualBasic.Right(dr("timedue").ToString, 2)

            Catch ex As Exception
                'Time Combos Default Correctly to Reflect Modified Reminder Time
            End Try

        Next

        'Set memory to nothing
        ds = Nothing
        dr = Nothing
    End Sub

    ''' <summary>
    ''' An empty strGroupBy removes all groups. Any other value clears the groups and rebuilds them
    ''' only for "Importance" or "Assigned". Each header comes from the second column of the lookup
    ''' table. Items whose text matches no header stay ungrouped.
    ''' </summary>
    Public Sub CreateToDoListViewGroups(ByVal objListView As ListView, ByVal strGroupBy As String)
        Dim ds As DataSet
        Dim dr As DataRow
        Dim intX As Integer
        Dim intY As Integer

        If strGroupBy = "" Then
            objListView.Groups.Clear()
        Else
            objListView.Visible = False
            objListView.Groups.Clear()

            'Group By Type
            Select Case strGroupBy
                Case "Importance"
                    ds = frmMain.ToDo.ListToDoImportance("")

                    'Create ListView Groups
                    For Each dr In ds.Tables("todoimportance").Rows
                        objListView.Groups.Add(New ListViewGroup(dr.Item(1).ToString))
                    Next

                    'Assign ListView Items To Groups
                    For intY = 0 To objListView.Items.Count - 1
                        For intX = 0 To objListView.Groups.Count - 1
                            ' ListViewGroup.ToString returns the header, so this compares the
                            ' importance sub-item with each group name. If two headers are equal,
                            ' the later group wins because the inner loop keeps going.
                            If objListView.Items.Item(intY).SubItems(2).Text = objListView.Groups.Item(intX).ToString Then
                                objListView.Items(intY).Group = objListView.Groups.Item(intX)
                            End If
                        Next
                    Next

                    'Set memory to nothing
                    ds = Nothing
                    dr = Nothing

                Case "Assigned"
                    ds = frmMain.Users.ListUserNames("")

                    'Create ListView Groups
                    For Each dr In ds.Tables("usernames").Rows
                        objListView.Groups.Add(New ListViewGroup(dr.Item(1).ToString))
                    Next

                    'Assign ListView Items To Groups
                    For intY = 0 To objListView.Items.Count - 1
                        For intX = 0 To objListView.Groups.Count - 1
                            ' Sub-item 6 holds the user names column, which is matched against
                            ' each user's name header.
                            If objListView.Items.Item(intY).SubItems(6).Text = objListView.Groups.Item(intX).ToString Then
                                objListView.Items(intY).Group = objListView.Groups.Item(intX)
                            End If
                        Next
                    Next

                    'Set memory to nothing
                    ds = Nothing
                    dr = Nothing


            End Select
            objListView.Visible = True
        End If
    End Sub


End Module
