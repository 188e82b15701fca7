Public Class frmStartup

    Private Sub frmStartup_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The first tick comes 1.6 seconds after load, so the form can appear before any data is
        ' fetched.
        Timer1.Interval = 1600
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Cursor.Current = Cursors.WaitCursor
        ' The timer stays enabled, so after the first tick the calendar and counts reload every 22
        ' seconds.
        Timer1.Interval = 22000
        ' The current user's id is passed for both user arguments.
        ListCalendarData(CalendarInfoShare, frmMain.intCurrentUserID, frmMain.intCurrentUserID)
        RefreshMetrics()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fills the four count labels from one comma-separated string, in the order leads,
    ''' opportunities, accounts, contacts. For example, "12,3,40,85" shows 12 leads, 3
    ''' opportunities, 40 accounts and 85 contacts.
    ''' </summary>
    Private Sub RefreshMetrics()
        Dim strKeyMetrics As String
        Dim arrLeadCount As String()
        Try
            strKeyMetrics = frmMain.AdminCustom.StartupKeyMetrics(frmMain.intCurrentUserID)
            arrLeadCount = strKeyMetrics.Split(","c)
            lblLeads.Text = arrLeadCount(0).ToString
            lblOpps.Text = arrLeadCount(1).ToString
            lblAccounts.Text = arrLeadCount(2).ToString
            lblContacts.Text = arrLeadCount(3).ToString
            strKeyMetrics = Nothing
            arrLeadCount = Nothing
        Catch ex As Exception
            strKeyMetrics = Nothing
            arrLeadCount = Nothing
        End Try
    End Sub

    Private Sub CalendarInfoShare_BeforeDisplayAppointmentDialog(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinSchedule.DisplayAppointmentDialogEventArgs) Handles CalendarInfoShare.BeforeDisplayAppointmentDialog
        ' Cancelling the built-in appointment dialog routes the edit to this application's own
        ' editor forms instead.
        e.Cancel = True
        EditItem()
    End Sub

    ''' <summary>
    ''' Opens the editor for the selected appointment, parsing its Tag into a type prefix and a
    ''' numeric id. For example, "TOD17" gives "TOD" and 17. Prefixes other than ACT and TOD do
    ''' nothing.
    ''' </summary>
    Private Sub EditItem()
        Dim strResult As String = Nothing
        Dim strKeyID As String = ""
        Try
            ' Every appointment is checked and later selected ones overwrite earlier ones, so with
            ' several selected the last in collection order is edited.
            For intSearchCode As Integer = 0 To CalendarInfoShare.Appointments.Count - 1
                If CalendarInfoShare.Appointments(intSearchCode).Selected Then
                    strKeyID = CStr(CalendarInfoShare.Appointments(intSearchCode).Tag)
                    strResult = CStr(CalendarInfoShare.Appointments(intSearchCode).Tag)
                End If
            Next
        Catch ex As Exception
            ' If reading or converting a Tag throws, the edit is abandoned without a message.
            Exit Sub
        End Try
        ' An empty key means no appointment was selected.
        If strKeyID = "" Then Exit Sub
        strKeyID = strKeyID.Substring(0, 3)
        strResult = strResult.Substring(3)
        Select Case strKeyID
            Case "ACT"
                ' Activity editing needs permission entry 8. The filter limits the editor to the
                ' current user's incomplete activities.
                If frmMain.ItemPermission(8) = 1 Then LoadActivityForEdit(CInt(strResult), Nothing, "and activities.completed=0 and activities.userid=" & frmMain.intCurrentUserID, 0, 0, 0, 0, "", 0)
            Case "TOD"
                ' To-do editing needs permission entry 5. The filter limits it to undeleted,
                ' incomplete items assigned to the current user.
                If frmMain.ItemPermission(5) = 1 Then LoadToDoForEdit(CInt(strResult), Nothing, "", " where todo_list.deleted=0 and todo_list.completed=0 and todo_list.assignedto=" & frmMain.intCurrentUserID, 0)
        End Select
        strKeyID = Nothing
        strResult = Nothing
    End Sub

    ''' <summary>
    ''' Opens a new-account editor when permission entry 10 is 1. The user's MDI and maximize
    ''' preferences decide how it is hosted.
    ''' </summary>
    Private Sub cmdAddAccount_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAddAccount.LinkClicked
        If frmMain.ItemPermission(10) = 1 Then
            ' Settings on the default form instance are assigned before Show, so they are in place
            ' when the form opens.
            If frmMain.intEditViewMDI = 1 Then frmAccountsEdit.MdiParent = frmMain
            If frmMain.intEditViewMAX = 1 Then frmAccountsEdit.WindowState = FormWindowState.Maximized
            frmAccountsEdit.objAccountsListView = Nothing
            frmAccountsEdit.strAccountEditGroupBy = ""
            ' The filter restricts the editor to accounts assigned to the current user. It is
            ' cleared of any list view link and grouping first.
            frmAccountsEdit.strAccountsEditFilter = " and customers.assignedto=" & frmMain.intCurrentUserID
            frmAccountsEdit.Tag = 0
            frmAccountsEdit.Show()
            frmAccountsEdit.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the account link, gated by permission entry 14 and filtered to the user's
    ''' contacts.
    ''' </summary>
    Private Sub cmdAddContacts_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAddContacts.LinkClicked
        If frmMain.ItemPermission(14) = 1 Then
            If frmMain.intEditViewMDI = 1 Then frmContactsEdit.MdiParent = frmMain
            If frmMain.intEditViewMAX = 1 Then frmContactsEdit.WindowState = FormWindowState.Maximized
            frmContactsEdit.objContactsListView = Nothing
            frmContactsEdit.strContactsEditFilter = " and contacts.assignedto=" & frmMain.intCurrentUserID
            frmContactsEdit.strContactsEditGroupBy = ""
            frmContactsEdit.Tag = 0
            frmContactsEdit.Show()
            frmContactsEdit.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, gated by permission entry 25. The filter keeps active leads assigned to the
    ''' user, and the folder id is reset to 0.
    ''' </summary>
    Private Sub cmdAddLead_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAddLead.LinkClicked
        If frmMain.ItemPermission(25) = 1 Then
            If frmMain.intEditViewMDI = 1 Then frmSalesLeadEdit.MdiParent = frmMain
            If frmMain.intEditViewMAX = 1 Then frmSalesLeadEdit.WindowState = FormWindowState.Maximized
            frmSalesLeadEdit.objLeadListView = Nothing
            frmSalesLeadEdit.strLeadEditFilter = "leads.isactive=1 and leads.assignedto=" & frmMain.intCurrentUserID
            frmSalesLeadEdit.strLeadEditGroupBy = ""
            frmSalesLeadEdit.intLeadEditFolderID = 0
            frmSalesLeadEdit.Tag = 0
            frmSalesLeadEdit.Show()
            frmSalesLeadEdit.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, gated by permission entry 7. The filter keeps the user's incomplete
    ''' activities.
    ''' </summary>
    Private Sub cmdAddActivity_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAddActivity.LinkClicked
        If frmMain.ItemPermission(7) = 1 Then
            If frmMain.intEditViewMDI = 1 Then frmActivitiesEdit.MdiParent = frmMain
            If frmMain.intEditViewMAX = 1 Then frmActivitiesEdit.WindowState = FormWindowState.Maximized
            frmActivitiesEdit.objActivitiesListView = Nothing
            frmActivitiesEdit.strActivitiesEditFilter = "and activities.completed=0 and activities.userid=" & frmMain.intCurrentUserID
            frmActivitiesEdit.strActivitiesEditGroupBy = ""
            frmActivitiesEdit.Tag = 0
            frmActivitiesEdit.Show()
            frmActivitiesEdit.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the add links, the list links check no permission and follow the list-view hosting
    ''' preferences.
    ''' </summary>
    Private Sub lblmyLeads_LinkClicked(sender As Object, e As Infragistics.Win.FormattedLinkLabel.LinkClickedEventArgs) Handles lblmyLeads.LinkClicked
        If frmMain.intListViewMDI = 1 Then frmSalesView.MdiParent = frmMain
        If frmMain.intListViewMAX = 1 Then frmSalesView.WindowState = FormWindowState.Maximized
        frmSalesView.Show()
        frmSalesView.Focus()
    End Sub

    ''' <summary>
    ''' Opportunities open the same sales view form as leads.
    ''' </summary>
    Private Sub lblmyOpps_LinkClicked(sender As Object, e As Infragistics.Win.FormattedLinkLabel.LinkClickedEventArgs) Handles lblmyOpps.LinkClicked
        If frmMain.intListViewMDI = 1 Then frmSalesView.MdiParent = frmMain
        If frmMain.intListViewMAX = 1 Then frmSalesView.WindowState = FormWindowState.Maximized
        frmSalesView.Show()
        frmSalesView.Focus()
    End Sub

    Private Sub lblmyAccounts_LinkClicked(sender As Object, e As Infragistics.Win.FormattedLinkLabel.LinkClickedEventArgs) Handles lblmyAccounts.LinkClicked
        If frmMain.intListViewMDI = 1 Then frmAccounts.MdiParent = frmMain
        If frmMain.intListViewMAX = 1 Then frmAccounts.WindowState = FormWindowState.Maximized
        frmAccounts.Show()
        frmAccounts.Focus()
    End Sub

    Private Sub lblmyContacts_LinkClicked(sender As Object, e As Infragistics.Win.FormattedLinkLabel.LinkClickedEventArgs) Handles lblmyContacts.LinkClicked
        If frmMain.intListViewMDI = 1 Then frmContacts.MdiParent = frmMain
        If frmMain.intListViewMAX = 1 Then frmContacts.WindowState = FormWindowState.Maximized
        frmContacts.Show()
        frmContacts.Focus()
    End Sub

    ''' <summary>
    ''' Runs a quick search: it picks the search form tab and field checkboxes for the chosen
    ''' category, copies the text, then triggers the search.
    ''' </summary>
    Private Sub lblSearch_LinkClicked(sender As Object, e As Infragistics.Win.FormattedLinkLabel.LinkClickedEventArgs) Handles lblSearch.LinkClicked
        ' Both a category and search text are required before anything opens.
        If cboSearch.Text = "" Then Exit Sub
        If txtSearch.Text = "" Then Exit Sub
        ' The search form is always hosted in frmMain here, regardless of the MDI preference used
        ' elsewhere.
        frmSearch.MdiParent = frmMain
        frmSearch.Show()
        ' Each category selects its own tab index and fields. Unmatched category text still copies
        ' the text and runs the search with whatever options are already set.
        Select Case cboSearch.Text
            Case "Accounts"
                frmSearch.tabSearchOptions.Tabs(4).Selected = True
                frmSearch.chkACCName.Checked = True
                frmSearch.chkACCEMail.Checked = True
                frmSearch.chkACCAddress.Checked = True
            Case "Contacts"
                frmSearch.tabSearchOptions.Tabs(5).Selected = True
                frmSearch.chkCONFirstname.Checked = True
                frmSearch.chkCONLastname.Checked = True
                frmSearch.chkCONEMail.Checked = True
                frmSearch.chkCONAddress.Checked = True
            Case "Leads"
                frmSearch.tabSearchOptions.Tabs(2).Selected = True
                frmSearch.chkLEADName.Checked = True
                frmSearch.chkLEADEMail.Checked = True
                frmSearch.chkLEADAddress.Checked = True
            Case "Opportunities"
                frmSearch.tabSearchOptions.Tabs(3).Selected = True
                frmSearch.chkOPPName.Checked = True
                frmSearch.chkOPPEMail.Checked = True
                frmSearch.chkOPPAddress.Checked = True
            Case "Activities"
                frmSearch.tabSearchOptions.Tabs(1).Selected = True
                frmSearch.chkACTRef.Checked = True
                frmSearch.chkACTDesc.Checked = True
        End Select
        frmSearch.txtSearch.Text = txtSearch.Text
        ' The search is triggered only after the tab, checkboxes and text are set, so it runs with
        ' these options.
        frmSearch.cmdQLSearch.PerformClick()
        frmSearch.Focus()
    End Sub

    Private Sub CalendarInfoShare_AfterAppointmentAdded(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinSchedule.AppointmentEventArgs) Handles CalendarInfoShare.AfterAppointmentAdded
        ' Each newly added appointment gets the change handler, so drag or resize edits in the
        ' calendar are saved.
        AddHandler e.Appointment.SubObjectPropChanged, AddressOf AppointmentChanged
    End Sub

    Private Sub CalendarInfoShare_BeforeAppointmentRemoved(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.CancelableAppointmentEventArgs) Handles CalendarInfoShare.BeforeAppointmentRemoved
        ' Detaching before removal stops a removed appointment from calling the save handler.
        RemoveHandler e.Appointment.SubObjectPropChanged, AddressOf AppointmentChanged
    End Sub

    ''' <summary>
    ''' Attaches the change handler to every appointment already in the collection when this runs.
    ''' </summary>
    Private Sub SetUpAppointmentChangedHandlers()
        For Each appt As Infragistics.Win.UltraWinSchedule.Appointment In CalendarInfoShare.Appointments
            AddHandler appt.SubObjectPropChanged, AddressOf AppointmentChanged
        Next appt
    End Sub

    ''' <summary>
    ''' Writes an appointment's current subject and start back to its source record. It runs on
    ''' every sub-object property change notification, whichever property changed.
    ''' </summary>
    Private Sub AppointmentChanged(ByVal PropChangeInfo As Infragistics.Shared.PropChangeInfo)
        Dim appt As Infragistics.Win.UltraWinSchedule.Appointment
        Dim strStartDate As String
        Dim strKeyID As String
        Dim strTempID As String
        Dim strSubject As String
        Dim strStartTime As String
        Try
            ' The change source is cast to Appointment, so a source of another type throws and
            ' reaches the warning below.
            appt = CType(PropChangeInfo.Source, Infragistics.Win.UltraWinSchedule.Appointment)
            strKeyID = ""
            strTempID = ""
            strSubject = ""
            strStartDate = ""
            strStartTime = ""
            strKeyID = CStr(appt.Tag)
            strTempID = CStr(appt.Tag)
            ' The Tag is split the same way as in EditItem: a three-letter prefix, then the record
            ' id.
            strKeyID = strKeyID.Substring(0, 3)
            strTempID = strTempID.Substring(3)
            Select Case strKeyID
                Case "ACT"
                    strSubject = appt.Subject
                    ' The date is built as day/month/year without zero padding. For example, day 5
                    ' of month 3 becomes "5/3/" followed by the year.
                    strStartDate = appt.StartDateTime.Date.Day & "/" & appt.StartDateTime.Date.Month & "/" & appt.StartDateTime.Date.Year
                    ' The long time string follows the current culture's format.
                    strStartTime = appt.StartDateTime.ToLongTimeString
                    frmMain.Activities.UpdateActivityDateTime(CInt(strTempID), strSubject, strStartDate, strStartTime, 0)
                Case "TOD"
                    strSubject = appt.Subject
                    strStartDate = appt.StartDateTime.Day & "/" & appt.StartDateTime.Month & "/" & appt.StartDateTime.Year
                    strStartTime = appt.StartDateTime.ToLongTimeString
                    frmMain.ToDo.UpdateToDoDateTime(CInt(strTempID), strSubject, strStartDate, strStartTime)
            End Select
        Catch ex As Exception
            ' Save failures are reported to the user, but the calendar keeps the changed position.
            MessageBox.Show("The appointment change could not be saved: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

End Class
