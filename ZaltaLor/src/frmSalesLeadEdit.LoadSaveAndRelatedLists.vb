' Drives the sales lead edit form, where Me.Tag holds the ID of the lead being edited and 0 or
' Nothing means the lead has not been saved yet. The Load handler builds the list headings, fills
' the combos and applies permissions and defaults from frmMain. Next and Prev step through the
' caller's lead list view and reload the form through LoadLeadForEdit. Update validates the
' fields, adds or updates the lead through frmMain.Sales, refreshes the caller's list and closes.
' The activity and contact buttons open child forms or delete links, and they only work once the
' lead has an ID.
Partial Public Class frmSalesLeadEdit
    Inherits System.Windows.Forms.Form

    Private Sub frmSalesLeadEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form and its fill panel share one colour so the panel does not stand out from the
        ' form behind it.
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        Me.frmSalesLeadEdit_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark

        ' Headings must exist before any refresh adds rows, because each row's sub-items map to
        ' these columns by position.
        LoadActivitiesHeading()
        LoadContactsHeading()
        ListCountries(cboCountry)
        ListUsernames(cboAssign)
        'Current User
        cboAssign.SelectedValue = frmMain.intCurrentUserID.ToString
        ' Permission entries 7, 8 and 9 each gate a group of activity buttons, and a value of 0
        ' disables them. View is disabled with Edit because View goes through the edit handler.
        If frmMain.ItemPermission(7) = 0 Then
            cmdAddAct.Enabled = False
            cmdLinkAct.Enabled = False
        End If
        If frmMain.ItemPermission(8) = 0 Then
            cmdEditAct.Enabled = False
            cmdViewAct.Enabled = False
        End If
        If frmMain.ItemPermission(9) = 0 Then
            cmdDeleteAct.Enabled = False
        End If
        ' New leads start active only when the global default flag is exactly 1.
        If frmMain.intDEFLEDActive = 1 Then
            chkActive.Checked = True
        Else
            chkActive.Checked = False
        End If
        cboCountry.Text = frmMain.strDEFLEDCountry
    End Sub

    Private Sub LoadContactsHeading()
        lvwContacts.View = View.Details
        ' The zero-width first column hides the contact ID in the item Text, which the edit and
        ' delete handlers read from SelectedItems(0).Text.
        lvwContacts.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("Account", 200, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("Title", 50, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("First Name", 150, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("Last Name", 150, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("Phone", 150, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("E-Mail", 200, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("Date Created", 150, HorizontalAlignment.Left)
    End Sub

    Private Sub LoadActivitiesHeading()
        lvwActivities.View = View.Details
        ' The hidden zero-width ID column makes each item's Text the activity ID used by edit and
        ' delete.
        lvwActivities.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Type", 150, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Reference", 150, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Description", 400, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Due Date", 100, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Completed", 80, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Assigned To", 80, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Date Created", 100, HorizontalAlignment.Left)
    End Sub

    ''' <summary>
    ''' Moves to the next lead in the caller's list view and reloads this form with it, then
    ''' refreshes whichever detail tab is open.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        Try
            Dim intCounter As Integer

            ' With nothing selected, the current lead is found by matching item Text (the ID)
            ' against Me.Tag, and the following row is selected.
            If objLeadListView.SelectedItems.Count = 0 Then

                For intCounter = 0 To objLeadListView.Items.Count - 1
                    If objLeadListView.Items(intCounter).Text = Me.Tag Then
                        objLeadListView.Items(intCounter + 1).Selected = True
                        Exit For
                    End If
                Next
            Else

                ' Otherwise the selection itself moves down one row. Moving past the last row
                ' raises an exception, which the empty Catch ignores.
                For intCounter = 0 To objLeadListView.Items.Count - 1
                    If objLeadListView.Items(intCounter).Selected = True Then
                        objLeadListView.Items(intCounter).Selected = False
                        objLeadListView.Items(intCounter + 1).Selected = True
                        Exit For
                    End If
                Next
            End If

            ' SelectedItems(0) is the row chosen above. The group-by, filter, opportunity and
            ' folder values are passed on so the reloaded form can refresh the same list later.
            LoadLeadForEdit(objLeadListView.SelectedItems(0).Text, objLeadListView, strLeadEditGroupBy, strLeadEditFilter, intLeadOppID, intLeadEditFolderID)

            ' Only the visible tab is refreshed, since the tab Tag names the detail list that is
            ' shown.
            Select Case tabDetail.SelectedTab.Tag
                Case "Activities"

                    ' A lead that has not been saved has no linked rows to show, so the refresh is
                    ' skipped.
                    If Me.Tag = 0 Or Me.Tag Is Nothing Then
                        Exit Sub
                    End If

                    LeadActivitiesListRefresh(lvwActivities, Me.Tag)
                Case "Contacts"

                    If Me.Tag = 0 Or Me.Tag Is Nothing Then
                        Exit Sub
                    End If

                    LeadContactsListRefresh(lvwContacts, Me.Tag)
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mirror of cmdNext_Click that moves one row up. Stepping before the first row also ends in
    ''' the ignored exception.
    ''' </summary>
    Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
        Try
            Dim intCounter As Integer

            If objLeadListView.SelectedItems.Count = 0 Then

                ' Finds the current lead by ID when no row is selected and selects the row above
                ' it.
                For intCounter = 0 To objLeadListView.Items.Count - 1
                    If objLeadListView.Items(intCounter).Text = Me.Tag Then
                        objLeadListView.Items(intCounter - 1).Selected = True
                        Exit For
                    End If
                Next
            Else

                For intCounter = 0 To objLeadListView.Items.Count - 1
                    If objLeadListView.Items(intCounter).Selected = True Then
                        objLeadListView.Items(intCounter).Selected = False
                        objLeadListView.Items(intCounter - 1).Selected = True
                        Exit For
                    End If
                Next
            End If

            ' Reloads the form for the newly selected lead with the same list context as
            ' cmdNext_Click.
            LoadLeadForEdit(objLeadListView.SelectedItems(0).Text, objLeadListView, strLeadEditGroupBy, strLeadEditFilter, intLeadOppID, intLeadEditFolderID)

            ' Refreshes only the detail list on the visible tab, and only for a lead that has been
            ' saved.
            Select Case tabDetail.SelectedTab.Tag
                Case "Activities"

                    If Me.Tag = 0 Or Me.Tag Is Nothing Then
                        Exit Sub
                    End If

                    LeadActivitiesListRefresh(lvwActivities, Me.Tag)
                Case "Contacts"

                    If Me.Tag = 0 Or Me.Tag Is Nothing Then
                        Exit Sub
                    End If

                    LeadContactsListRefresh(lvwContacts, Me.Tag)
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Saves the lead. It adds the lead when Me.Tag is 0 or Nothing and updates it otherwise, then
    ''' refreshes the caller's list and closes the form.
    ''' </summary>
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim intAct As Integer
        Dim intAddLeadResult As Integer
        Dim intLost As Integer
        Dim intSusp As Integer
        Dim strDuplicateDataFields As String
        Dim strReq As String = ""
        Dim strDate As String
        Dim intWon As Integer

        'Sales - edit lead screen
        '------------------------
        If txtLeadName.Text = "" Or txtLeadName.Text = " " Then
            ' Only an empty name or a single space counts as missing, so two spaces would pass
            ' this check.
            strReq = "Lead Name; "
        End If

        If cboAssign.Text = "" Or cboAssign.Text = " " Then
            strReq = strReq & "Assigned To; "
        End If

        ' A string comparison against "" is true for any non-empty string, so any missing field
        ' stops the save and shows the list in the status label.
        If strReq > "" Then
            strReq = "Required fields: " & strReq
            lblStatusMain.Text = strReq
            Exit Sub
        End If

        If chkActive.Checked = True Then
            intAct = 1
        Else
            intAct = 0
        End If

        If optWon.Checked = True Then
            ' Builds a status date as day/month/year with no zero padding. For example, the 7th of
            ' March gives "7/3/" followed by the year.
            strDate = Date.Now.Day & "/" & Month(Date.Now) & "/" & Year(Date.Now)
            intWon = 1
        Else
            strDate = ""
            intWon = 0
        End If

        ' The three status checks run in order, and each one that is checked writes strDate. Only
        ' the Won branch clears it, so the date is non-empty whenever any status is set.
        If optLost.Checked = True Then
            strDate = Date.Now.Day & "/" & Month(Date.Now) & "/" & Year(Date.Now)
            intLost = 1
        Else
            intLost = 0
        End If

        If optSusp.Checked = True Then
            strDate = Date.Now.Day & "/" & Month(Date.Now) & "/" & Year(Date.Now)
            intSusp = 1
        Else
            intSusp = 0
        End If


        ' A new lead is first checked for duplicates in its name, contact and communication
        ' fields, and the user can cancel when any are found.
        If Me.Tag = 0 Or Me.Tag Is Nothing Then

            strDuplicateDataFields = frmMain.Sales.CheckLeadsDuplicateData(txtLeadName.Text, txtEMail.Text, txtPhone.Text, txtFax.Text, txtMobile.Text, txtLeadReq.Text, txtContactName.Text)

            If strDuplicateDataFields > "" Then
                If MsgBox("Duplicate values have been found in the following field(s): " & vbCrLf & vbCrLf & strDuplicateDataFields & vbCrLf & vbCrLf & "Would you like to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Duplicate Values") = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            ' AddLead returns the new lead's ID, or 0 on failure. The 0 passed before intLeadOppID
            ' is sent unchanged, and intLeadOppID links a new lead to an opportunity when it is
            ' set.
            intAddLeadResult = frmMain.Sales.AddLead(cboAssign.SelectedValue, txtLeadName.Text, txtAddress.Text, cboCountry.Text, txtPhone.Text, txtFax.Text, txtMobile.Text, txtContactName.Text, txtEMail.Text, txtLeadReq.Text, txtLeadNotes.Text, intAct, intWon, intLost, intSusp, strDate, txtReason.Text, frmMain.intCurrentUserID, 0, intLeadOppID, txtZIPCode.Text, txtState.Text)

            If intAddLeadResult = 0 Then
                MsgBox("Item creation error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
            Else
                ' Storing the new ID makes the form treat later saves as updates and enables the
                ' activity and contact buttons.
                Me.Tag = intAddLeadResult
            End If
        Else
            ' UpdateLead also returns 0 on failure. Its argument order differs from AddLead: the
            ' ID comes first and there is no opportunity ID.
            intAddLeadResult = frmMain.Sales.UpdateLead(Me.Tag, cboAssign.SelectedValue, txtLeadName.Text, txtAddress.Text, cboCountry.Text, txtPhone.Text, txtFax.Text, txtMobile.Text, txtContactName.Text, txtEMail.Text, txtLeadReq.Text, txtLeadNotes.Text, intAct, intWon, intLost, intSusp, strDate, txtReason.Text, frmMain.intCurrentUserID, 0, txtZIPCode.Text, txtState.Text)

            If intAddLeadResult = 0 Then
                MsgBox("Item update error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
            End If
        End If

        ' The form closes even after an error message. A form opened without a list view has
        ' nothing to refresh.
        If objLeadListView Is Nothing Then
            Me.Close()
        Else
            ' A positive opportunity ID means the form was opened from an opportunity's lead list,
            ' so that list is reloaded instead of the main leads list with its group-by, filter
            ' and folder.
            If intLeadOppID > 0 Then
                OppLeadsListRefresh(objLeadListView, intLeadOppID)
                Me.Close()
            Else
                LeadsListRefresh(objLeadListView, strLeadEditGroupBy, strLeadEditFilter, intLeadEditFolderID)
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the reason box while this status is checked. Switching between statuses raises the
    ''' event on both buttons, so the final visibility comes from whichever handler runs last.
    ''' </summary>
    Private Sub optWon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optWon.CheckedChanged
        If optWon.Checked = True Then
            lblStatusReason.Visible = True
            txtReason.Visible = True
        Else
            lblStatusReason.Visible = False
            txtReason.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same visibility rule as optWon_CheckedChanged, applied to the Lost status.
    ''' </summary>
    Private Sub optLost_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLost.CheckedChanged
        If optLost.Checked = True Then
            lblStatusReason.Visible = True
            txtReason.Visible = True
        Else
            lblStatusReason.Visible = False
            txtReason.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same visibility rule as optWon_CheckedChanged, applied to the Suspended status.
    ''' </summary>
    Private Sub optSusp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSusp.CheckedChanged
        If optSusp.Checked = True Then
            lblStatusReason.Visible = True
            txtReason.Visible = True
        Else
            lblStatusReason.Visible = False
            txtReason.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the activity edit form for a new activity on this lead. It needs a saved lead because
    ''' the activity is tied to Me.Tag.
    ''' </summary>
    Private Sub cmdAddAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddAct.Click
        Dim strDesc As String

        'Sales - lead edit screen
        '----------------------------------------
        If Me.Tag = 0 Or Me.Tag Is Nothing Then
            Exit Sub
        End If

        ' The global view settings decide whether the child form opens inside the main MDI window
        ' and whether it opens maximised.
        If frmMain.intEditViewMDI = 1 Then
            frmActivitiesEdit.MdiParent = frmMain
        End If
        If frmMain.intEditViewMAX = 1 Then
            frmActivitiesEdit.WindowState = FormWindowState.Maximized
        End If
        ' Handing over this list view and a filter for incomplete activities lets the child form
        ' refresh the list here after it saves.
        frmActivitiesEdit.objActivitiesListView = lvwActivities
        frmActivitiesEdit.strActivitiesEditFilter = "and activities.completed=0"
        frmActivitiesEdit.intActLeadID = Me.Tag

        ' The description starts with three blank lines and then the lead's details, which leaves
        ' room to type above them.
        strDesc = vbCrLf & vbCrLf & vbCrLf & "Lead: " & txtLeadName.Text & vbCrLf & "Contact: " & txtContactName.Text & vbCrLf & "Phone: " & txtPhone.Text & vbCrLf & "Fax: " & txtFax.Text & vbCrLf & "Mobile: " & txtMobile.Text & vbCrLf
        frmActivitiesEdit.txtDescription.Text = strDesc
        'End of description text
        frmActivitiesEdit.txtReference.Text = txtLeadName.Text
        'End of reference text
        frmActivitiesEdit.Show()
        frmActivitiesEdit.Focus()

    End Sub

    ''' <summary>
    ''' Opens the selected activity. The arguments pass this list, the incomplete-activities filter
    ''' and the lead ID in the lead position, with zeros and "" for the other owners.
    ''' </summary>
    Private Sub cmdEditAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditAct.Click
        'Sales - lead edit screen
        '------------------------
        If Me.Tag = 0 Or Me.Tag Is Nothing Then
            Exit Sub
        End If

        If lvwActivities.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        ' SelectedItems(0).Text is the activity ID from the hidden first column.
        LoadActivityForEdit(lvwActivities.SelectedItems(0).Text, lvwActivities, " and activities.completed=0", 0, Me.Tag, 0, 0, "", 0)
    End Sub

    ''' <summary>
    ''' Calls DeleteActivityLink with the selected activity ID and this lead's ID, then reloads the
    ''' list so the row disappears.
    ''' </summary>
    Private Sub cmdDeleteAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteAct.Click
        'Sales - lead edit screen
        '------------------------
        If Me.Tag = 0 Or Me.Tag Is Nothing Then
            Exit Sub
        End If

        If lvwActivities.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        frmMain.Activities.DeleteActivityLink(lvwActivities.SelectedItems(0).Text, 0, Me.Tag, 0, 0)

        LeadActivitiesListRefresh(lvwActivities, Me.Tag)
    End Sub

    ''' <summary>
    ''' Reuses the edit handler, so View has the same saved-lead and selection guards.
    ''' </summary>
    Private Sub cmdViewAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewAct.Click
        'Sales - lead edit screen
        '------------------------
        Call Me.cmdEditAct_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Double-clicking a row opens it through the edit handler.
    ''' </summary>
    Private Sub lvwActivities_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwActivities.DoubleClick
        'Sales - lead edit screen
        '------------------------
        Call Me.cmdEditAct_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opens the activity link form for this lead and gives it this list to refresh after linking.
    ''' </summary>
    Private Sub cmdLinkAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLinkAct.Click
        'Sales - lead edit screen
        '------------------------
        If Me.Tag = 0 Or Me.Tag Is Nothing Then
            Exit Sub
        End If

        If frmMain.intEditViewMDI = 1 Then
            frmActivitiesLink.MdiParent = frmMain
        End If
        If frmMain.intEditViewMAX = 1 Then
            frmActivitiesLink.WindowState = FormWindowState.Maximized
        End If
        frmActivitiesLink.objActLinkRefreshListView = lvwActivities
        frmActivitiesLink.intLeadID = Me.Tag
        frmActivitiesLink.Show()
        frmActivitiesLink.Focus()
    End Sub

    ''' <summary>
    ''' Clears all three statuses, and the CheckedChanged handlers then hide the reason box.
    ''' </summary>
    Private Sub lblClearStatus_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblClearStatus.LinkClicked
        optWon.Checked = False
        optLost.Checked = False
        optSusp.Checked = False
    End Sub

    ''' <summary>
    ''' Opens the contact edit form for a new contact on this lead, with an empty filter and
    ''' group-by and with this list to refresh.
    ''' </summary>
    Private Sub cmdAddContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddContact.Click
        'Sales - lead edit screen
        '----------------------------------
        If Me.Tag = 0 Or Me.Tag Is Nothing Then
            Exit Sub
        End If

        If frmMain.intEditViewMDI = 1 Then
            frmContactsEdit.MdiParent = frmMain
        End If
        If frmMain.intEditViewMAX = 1 Then
            frmContactsEdit.WindowState = FormWindowState.Maximized
        End If
        frmContactsEdit.objContactsListView = lvwContacts
        frmContactsEdit.strContactsEditFilter = ""
        frmContactsEdit.strContactsEditGroupBy = ""
        frmContactsEdit.intConLeadID = Me.Tag
        frmContactsEdit.Show()
        frmContactsEdit.Focus()
    End Sub

    ''' <summary>
    ''' Opens the selected contact by its hidden ID, passing this lead's ID as the last argument so
    ''' the contact refreshes this lead's list.
    ''' </summary>
    Private Sub cmdEditContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditContact.Click
        'Sales - lead edit screen
        '------------------------
        If Me.Tag = 0 Or Me.Tag Is Nothing Then
            Exit Sub
        End If

        If lvwContacts.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        LoadContactForEdit(lvwContacts.SelectedItems(0).Text, lvwContacts, "", "", 0, 0, 0, Me.Tag)
    End Sub

    ''' <summary>
    ''' Calls DeleteLeadLink with this lead's ID and the selected contact ID, then reloads the
    ''' contact list.
    ''' </summary>
    Private Sub cmdDeleteContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteContact.Click
        'Sales - lead edit screen
        '------------------------
        If Me.Tag = 0 Or Me.Tag Is Nothing Then
            Exit Sub
        End If

        If lvwContacts.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        frmMain.Sales.DeleteLeadLink(Me.Tag, 0, lvwContacts.SelectedItems(0).Text)

        LeadContactsListRefresh(lvwContacts, Me.Tag)
    End Sub

    ''' <summary>
    ''' Double-clicking a contact row opens it through the edit handler, with the same guards.
    ''' </summary>
    Private Sub lvwContacts_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwContacts.DoubleClick
        'Sales - lead edit screen
        '------------------------
        Call Me.cmdEditContact_Click(sender, e)
    End Sub

    ''' <summary>
    ''' View shares the edit handler and its guards.
    ''' </summary>
    Private Sub cmdViewContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewContact.Click
        'Sales - lead edit screen
        '------------------------
        Call Me.cmdEditContact_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opens the contact link form for this saved lead and hands over this list to refresh.
    ''' </summary>
    Private Sub cmdLinkContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLinkContact.Click
        'Sales - lead edit screen
        '------------------------
        If Me.Tag = 0 Or Me.Tag Is Nothing Then
            Exit Sub
        End If

        If frmMain.intEditViewMDI = 1 Then
            frmContactsLink.MdiParent = frmMain
        End If
        If frmMain.intEditViewMAX = 1 Then
            frmContactsLink.WindowState = FormWindowState.Maximized
        End If
        frmContactsLink.objConLinkRefreshListView = lvwContacts
        frmContactsLink.intLeadID = Me.Tag
        frmContactsLink.Show()
        frmContactsLink.Focus()
    End Sub

End Class
