''' <summary>
''' Adds or edits an activity. Tag is the activity id, 0 for a new one. The record it is linked
''' to (account, contact, lead or opportunity) and the list or calendar it was opened from are
''' set by the caller, and are refreshed after a save.
''' </summary>
Public Class frmActivitiesEdit
    Public objActivitiesListView As ListView
    Public strActivitiesEditFilter As String
    Public strActivitiesEditGroupBy As String
    Public intActUpdateCalendar As Integer
    Public intActAccountID As Integer
    Public intActContactID As Integer
    Public intActLeadID As Integer
    Public intActOppID As Integer

    ''' <summary>
    ''' Fills the pickers and, for a new activity, the user's defaults. LoadActivityForEdit shows
    ''' the form first and then sets the record's values over these.
    ''' </summary>
    Private Sub frmActivitiesEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        ListActivityTypes(cboType)
        ListUsernames(cboAssign)
        lvwLinks.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwLinks.Columns.Add("Type", 100, HorizontalAlignment.Left)
        lvwLinks.Columns.Add("Name", 250, HorizontalAlignment.Left)
        lvwLinks.Columns.Add("Active", 60, HorizontalAlignment.Left)
        lvwLinks.Columns.Add("Date Created", 100, HorizontalAlignment.Left)
        If Me.Tag = 0 Or Me.Tag Is Nothing Then
            cboType.SelectedValue = frmMain.intDEFACTTypeID.ToString
            cboAssign.SelectedValue = frmMain.intCurrentUserID.ToString
            chkPrivate.Checked = (frmMain.intDEFACTPrivate = 1)
            txtDuration.Text = "30"
            LoadTimeDropDown(cboHourFrom, cboMinFrom, cboAMPMFrom)
        End If
    End Sub

    Private Sub tabDetail_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabDetail.SelectedIndexChanged
        If tabDetail.SelectedTab Is tabLinks And Me.Tag > 0 Then
            ListActivityLinks(Me.Tag, lvwLinks)
        End If
    End Sub

    Private Sub lvwLinks_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwLinks.DoubleClick
        If lvwLinks.SelectedItems.Count = 0 Then Exit Sub
        LoadActivityLinkForEdit(lvwLinks.SelectedItems(0).Text, lvwLinks.SelectedItems(0).SubItems(1).Text)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim intResult As Integer
        Dim intDuration As Integer
        Dim strErrStatus As String = ""
        Dim strDate As String
        Dim strTime As String

        If cboType.Text = "" Or cboType.Text = " " Then strErrStatus = "Type; "
        If txtReference.Text = "" Or txtReference.Text = " " Then strErrStatus &= "Reference; "
        If cboAssign.Text = "" Or cboAssign.Text = " " Then strErrStatus &= "Assigned To; "
        If strErrStatus > "" Then
            lblStatus.Text = "Required Fields: " & strErrStatus
            Exit Sub
        End If

        If IsNumeric(txtDuration.Text) Then intDuration = txtDuration.Text
        ' Dates are day/month/year and times hour:minute:second AM/PM, as the calendar writes them.
        strDate = dtpDate.Value.Day & "/" & dtpDate.Value.Month & "/" & dtpDate.Value.Year
        strTime = cboHourFrom.Text & ":" & cboMinFrom.Text & ":00 " & cboAMPMFrom.Text

        If Me.Tag = 0 Or Me.Tag Is Nothing Then
            Dim strDupData As String = frmMain.Activities.CheckActivitiesDuplicateData(txtReference.Text, txtDescription.Text)
            If strDupData > "" Then
                If MsgBox("Duplicate values have been found in the following field(s): " & vbCrLf & vbCrLf & strDupData & vbCrLf & vbCrLf & "Would you like to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Duplicate Values") = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            intResult = frmMain.Activities.AddActivity(cboType.SelectedValue, cboAssign.SelectedValue, intActContactID, intActAccountID, txtReference.Text, txtDescription.Text, strDate, strTime, intDuration, IIf(chkPrivate.Checked, 1, 0), IIf(chkCompleted.Checked, 1, 0), 0, intActOppID, intActLeadID, intActAccountID, intActContactID)
            If intResult = 0 Then
                MsgBox("Item creation error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
                Exit Sub
            End If
            Me.Tag = intResult
        Else
            intResult = frmMain.Activities.UpdateActivity(Me.Tag, cboType.SelectedValue, cboAssign.SelectedValue, intActContactID, intActAccountID, txtReference.Text, txtDescription.Text, strDate, strTime, intDuration, IIf(chkPrivate.Checked, 1, 0), IIf(chkCompleted.Checked, 1, 0), 0)
            If intResult = 0 Then
                MsgBox("Item update error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
                Exit Sub
            End If
        End If

        ' The list refreshed is the one the form was opened from: the activities of the linked
        ' record, else the activities list with its filter and grouping.
        If objActivitiesListView IsNot Nothing Then
            If intActAccountID > 0 Then
                AccountActivitiesListRefresh(objActivitiesListView, intActAccountID)
            ElseIf intActContactID > 0 Then
                ContactActivitiesListRefresh(objActivitiesListView, intActContactID)
            ElseIf intActLeadID > 0 Then
                LeadActivitiesListRefresh(objActivitiesListView, intActLeadID)
            ElseIf intActOppID > 0 Then
                OppActivitiesListRefresh(objActivitiesListView, intActOppID)
            Else
                ActivitiesListRefresh(objActivitiesListView, strActivitiesEditGroupBy, strActivitiesEditFilter)
            End If
        End If
        If intActUpdateCalendar = 1 Then
            RefreshCalendar()
        End If
        Me.Close()
    End Sub

    ''' <summary>Reloads the calendar screen's appointments for the calendar it shows.</summary>
    Friend Shared Sub RefreshCalendar()
        If frmActivitiesCalendar.intActCalendarShared = 1 Then
            ListCalendarData(frmActivitiesCalendar.CalendarInfoShare, 0, 0)
        Else
            ListCalendarData(frmActivitiesCalendar.CalendarInfoShare, frmMain.intCurrentUserID, frmMain.intCurrentUserID)
        End If
    End Sub

End Class
