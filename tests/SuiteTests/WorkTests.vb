Imports ZaltaLor
Imports SuiteTests.SalesTests

''' <summary>Jobs C8 and C9: activities, their calendar and links, and to-dos.</summary>
Public Class WorkTests
    ''' <summary>
    ''' xUnit builds a fresh instance for each test, so this login runs before every test method in
    ''' the class.
    ''' </summary>
    Public Sub New()
        LoginClient()
    End Sub

    <Fact>
    Public Sub ActivityIsAddedEditedLinkedMovedOnTheCalendarCompletedAndDeleted()
        ' Adds the account that the activity is linked to later, when OpenAccount finds it by this
        ' name.
        Exec("insert into customers (customername, catid, isactive, ispartner, deleted, assignedto) values ('Linkwell Ltd', 0, 1, 0, 0, 1)")
        ClickTool("Activities")
        OnUI(Sub()
                 Click(Forms.frmActivities.cmdAdd)
                 Dim frmEdit As frmActivitiesEdit = Forms.frmActivitiesEdit
                 ' Saving the empty form must fail, and the status label must name Reference as a
                 ' missing field.
                 Click(frmEdit.cmdUpdate)
                 Assert.Contains("Reference; ", frmEdit.lblStatus.Text)
                 frmEdit.cboType.SelectedIndex = 1
                 frmEdit.txtReference.Text = "Quarterly review"
                 ' The start time 10, 30, AM is checked on the calendar below as
                 ' Today.AddHours(10.5), which is 10:30 today.
                 frmEdit.cboHourFrom.Text = "10"
                 frmEdit.cboMinFrom.Text = "30"
                 frmEdit.cboAMPMFrom.Text = "AM"
                 Click(frmEdit.cmdUpdate)
                 Assert.Contains(Rows(Forms.frmActivities.lvwActivities), Function(r) r.Contains("Quarterly review"))
                 SelectRow(Forms.frmActivities.lvwActivities, "Quarterly review")
                 ' Raising the list's double-click opens the selected activity in the edit form
                 ' again, which is the path for editing it.
                 Raise(Forms.frmActivities.lvwActivities, "OnDoubleClick", EventArgs.Empty)
                 Assert.Equal("Quarterly review", Forms.frmActivitiesEdit.txtReference.Text)
                 Forms.frmActivitiesEdit.txtDescription.Text = "Figures for the quarter"
                 Click(Forms.frmActivitiesEdit.cmdUpdate)
             End Sub)
        ' The database id drives the later checks: the calendar tag is "ACT" followed by it, and
        ' each query filters on it.
        Dim strID As String = Query("select id from activities where reference='Quarterly review'").Rows(0)(0).ToString()
        Assert.Equal("Figures for the quarter", Query("select description from activities where id=" & strID).Rows(0)(0))

        OpenAccount("Linkwell Ltd")
        OnUI(Sub()
                 ' Linking from the account's side should then list the activity on that account's
                 ' own Activities list.
                 Click(Forms.frmAccountsEdit.cmdLinkAct)
                 SelectRow(Forms.frmActivitiesLink.lvwActivities, "Quarterly review")
                 Click(Forms.frmActivitiesLink.cmdLink)
                 Assert.Contains(Rows(Forms.frmAccountsEdit.lvwActivities), Function(r) r.Contains("Quarterly review"))
                 Forms.frmAccountsEdit.Close()
             End Sub)

        ClickTool("Calendar")
        OnUI(Sub()
                 ' Refreshing makes the calendar reload appointments, so the new activity is among
                 ' them.
                 Forms.frmActivitiesCalendar.mnuRefresh.PerformClick()
                 Dim calendar = Forms.frmActivitiesCalendar.CalendarInfoShare
                 ' Appointments is reached only by index, so Enumerable.Range over its Count turns
                 ' it into a sequence; an id of 7 would be found by the tag "ACT7".
                 Dim appt = Enumerable.Range(0, calendar.Appointments.Count).Select(Function(i) calendar.Appointments(i)).First(Function(a) CStr(a.Tag) = "ACT" & strID)
                 Assert.Equal(Today.AddHours(10.5), appt.StartDateTime)
                 ' Moving the appointment to 9:00 tomorrow must write the new date back to the
                 ' activity's datedue.
                 appt.StartDateTime = Today.AddDays(1).AddHours(9)
             End Sub)
        Dim tomorrow As Date = Today.AddDays(1)
        ' The stored date is day/month/year without leading zeros, so day 5 of month 3 gives
        ' "5/3/" followed by the year.
        Assert.Equal(tomorrow.Day & "/" & tomorrow.Month & "/" & tomorrow.Year, Query("select datedue from activities where id=" & strID).Rows(0)(0))

        ClickTool("Activities")
        OnUI(Sub()
                 Dim lvw As ListView = Forms.frmActivities.lvwActivities
                 ' The filter is switched before the activity is completed, so the later SelectRow
                 ' and delete search the full list.
                 Forms.frmActivities.cboFilter.Text = "All Activities"
                 SelectRow(lvw, "Quarterly review")
                 Raise(lvw, "OnDoubleClick", EventArgs.Empty)
                 Forms.frmActivitiesEdit.chkCompleted.Checked = True
                 Click(Forms.frmActivitiesEdit.cmdUpdate)
                 Click(Forms.frmActivities.cmdRefresh)
                 SelectRow(lvw, "Quarterly review")
                 Click(Forms.frmActivities.cmdDelete)
                 Assert.DoesNotContain(Rows(lvw), Function(r) r.Contains("Quarterly review"))
             End Sub)
        ' Deletion keeps the row and sets its flags: both completed and deleted read 1.
        Dim row As DataRow = Query("select completed, deleted from activities where id=" & strID).Rows(0)
        Assert.Equal(1, CInt(row("completed")))
        Assert.Equal(1, CInt(row("deleted")))
    End Sub

    <Fact>
    Public Sub ToDoIsAddedEditedShownOnTheCalendarCompletedAndDeleted()
        ClickTool("To Do")
        OnUI(Sub()
                 Click(Forms.frmToDo.cmdAdd)
                 Click(Forms.frmToDoEdit.cmdUpdate)
                 ' The exact status text is matched here, unlike the Contains check on the
                 ' activity form.
                 Assert.Equal("Required Fields: Summary; ", Forms.frmToDoEdit.lblStatus.Text)
                 Forms.frmToDoEdit.txtSummary.Text = "Renew certificates"
                 Forms.frmToDoEdit.cboImportance.SelectedIndex = 1
                 Click(Forms.frmToDoEdit.cmdUpdate)
                 Assert.Contains(Rows(Forms.frmToDo.lvwToDo), Function(r) r.Contains("Renew certificates"))
                 SelectRow(Forms.frmToDo.lvwToDo, "Renew certificates")
                 Raise(Forms.frmToDo.lvwToDo, "OnDoubleClick", EventArgs.Empty)
                 Forms.frmToDoEdit.txtDescription.Text = "Web and mail"
                 Click(Forms.frmToDoEdit.cmdUpdate)
             End Sub)
        ' Filtering on both summary and description shows that the second edit reached the
        ' database.
        Dim strID As String = Query("select id from todo_list where summary='Renew certificates' and description='Web and mail'").Rows(0)(0).ToString()
        ClickTool("Calendar")
        OnUI(Sub()
                 Forms.frmActivitiesCalendar.mnuRefresh.PerformClick()
                 Dim calendar = Forms.frmActivitiesCalendar.CalendarInfoShare
                 ' To-dos appear on the calendar with the tag "TOD" followed by their id.
                 Assert.Contains(Enumerable.Range(0, calendar.Appointments.Count).Select(Function(i) CStr(calendar.Appointments(i).Tag)), Function(t) t = "TOD" & strID)
                 ' The calendar's to-do Delete needs the delete right (6), not the edit right (5).
                 Main.dtsSecurity.Tables("usersecurity").Select("itemid=6")(0)("itempermission") = 0
                 ' The tab at index 1 holds the calendar's to-do list, so it is selected before
                 ' picking a row there.
                 Forms.frmActivitiesCalendar.tabDetails.Tabs(1).Selected = True
                 SelectRow(Forms.frmActivitiesCalendar.lvwToDo, "Renew certificates")
                 ' Without the delete right this delete must not go through, which the deleted
                 ' flag below checks.
                 Forms.frmActivitiesCalendar.mnuToDoDelete.PerformClick()
                 ' Drops the security data set so the zeroed permission is not left in place.
                 Main.dtsSecurity = Nothing
             End Sub)
        ' A deleted value of 0 shows that the calendar refused the delete.
        Assert.Equal(0, CInt(Query("select deleted from todo_list where id=" & strID).Rows(0)(0)))
        ClickTool("To Do")
        OnUI(Sub()
                 Dim lvw As ListView = Forms.frmToDo.lvwToDo
                 Forms.frmToDo.cboFilter.Text = "All To Do"
                 SelectRow(lvw, "Renew certificates")
                 Raise(lvw, "OnDoubleClick", EventArgs.Empty)
                 Forms.frmToDoEdit.chkCompleted.Checked = True
                 Click(Forms.frmToDoEdit.cmdUpdate)
                 ' The row is selected again after saving, because the delete acts on the list's
                 ' current selection.
                 SelectRow(lvw, "Renew certificates")
                 Click(Forms.frmToDo.cmdDelete)
                 Assert.DoesNotContain(Rows(lvw), Function(r) r.Contains("Renew certificates"))
             End Sub)
        ' As with activities, the delete keeps the to-do row and sets its completed and deleted
        ' flags to 1.
        Dim row As DataRow = Query("select completed, deleted from todo_list where id=" & strID).Rows(0)
        Assert.Equal(1, CInt(row("completed")))
        Assert.Equal(1, CInt(row("deleted")))
    End Sub
End Class
