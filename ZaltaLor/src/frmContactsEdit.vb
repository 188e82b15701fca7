''' <summary>
''' Edits one contact whose ID lives in the form's Tag, where 0 or Nothing marks a contact not yet
''' saved; every tab refresh and every attachment, activity, opportunity and account action returns
''' early until a saved ID exists. Before showing the form, the caller fills the public fields: the
''' list view to refresh after saving, its filter and grouping, and an optional linked account,
''' opportunity, case or lead. Load builds the detail list headings, fills the combos and disables
''' buttons by permission. Detail tabs load their lists only when selected, Next/Prev step through
''' the caller's list, and Save writes through frmMain.Contacts, refreshes the caller's list and
''' closes.
''' </summary>
Public Class frmContactsEdit
    ''' <summary>
    ''' Filter passed back to ContactsListRefresh and LoadContactForEdit, so the caller's list keeps
    ''' the rows it showed before the edit.
    ''' </summary>
    Public strContactsEditFilter As String
    ''' <summary>
    ''' The caller's list view; Next/Prev move its selection, and Save refreshes it. If it is
    ''' Nothing, Save just closes the form.
    ''' </summary>
    Public objContactsListView As ListView
    Public strContactsEditGroupBy As String
    ''' <summary>
    ''' Linked account ID, used when above zero. Load preselects it in the company combo, AddContact
    ''' receives it, and after saving it takes the account-specific refresh branch ahead of the
    ''' other three links.
    ''' </summary>
    Public intConAccountID As Integer
    ''' <summary>
    ''' Linked opportunity ID; above zero it picks the opportunity refresh after saving, unless an
    ''' account ID is also set.
    ''' </summary>
    Public intConOppID As Integer
    ''' <summary>
    ''' Linked support case ID; it is checked third when choosing the post-save refresh.
    ''' </summary>
    Public intConCaseID As Integer
    ''' <summary>
    ''' Linked lead ID; it is checked last, so it drives the refresh only when the other three IDs
    ''' are 0.
    ''' </summary>
    Public intConLeadID As Integer

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Dim intMsgBox As Integer

        ' Choosing Yes hands over to cmdUpdate_Click, which closes the form itself after saving.
        ' If its first-name check fails, the form stays open with the message in the status label.
        ' Choosing No closes at once and discards edits.
        intMsgBox = MsgBox("Would you like to save any changes?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Save Changes")

        If intMsgBox = MsgBoxResult.Yes Then
            cmdUpdate_Click(sender, e)
        Else
            Me.Close()
        End If
    End Sub

    Private Sub frmContactsEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both the form and the fill panel take the same Office 2007 tab colour so the background
        ' looks seamless.
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        frmContactsEdit_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark

        ' Headings must exist before any refresh routine adds rows, because each list's column
        ' indexes are fixed by the order of these Columns.Add calls.
        LoadAttachHeading()
        LoadActivitiesHeading()
        LoadOppHeading()
        LoadAccountsHeading()

        ListAccountsCombo(txtCompany)
        ListUsernames(cboAssign)
        ' The current user becomes the default assignee. For an existing contact, that value is
        ' kept unless other code sets the combo again.
        cboAssign.SelectedValue = frmMain.intCurrentUserID.ToString
        LoadContactsCustomFields()


        ' SelectedValue is set as a string to match the combo's value type; if the ID is not in
        ' the list, the exception is swallowed and the company stays unselected.
        If intConAccountID > 0 Then
            Try
                txtCompany.SelectedValue = intConAccountID.ToString
            Catch ex As Exception

            End Try
        End If

        'Items security
        'Account
        If frmMain.ItemPermission(10) = 0 Then cmdAddAcc.Enabled = False
        ' Each permission flag equal to 0 disables its buttons, grouped by area as the comments
        ' above show; any other value leaves them enabled.
        If frmMain.ItemPermission(11) = 0 Then
            cmdEditAcc.Enabled = False
            cmdViewAcc.Enabled = False
        End If
        If frmMain.ItemPermission(73) = 0 Then
            cmdLinkAcc.Enabled = False
            cmdDeleteAcc.Enabled = False
        End If
        'Opportunity
        If frmMain.ItemPermission(28) = 0 Then cmdAddOpp.Enabled = False
        If frmMain.ItemPermission(29) = 0 Then
            cmdEditOpp.Enabled = False
            cmdViewOpp.Enabled = False
        End If
        If frmMain.ItemPermission(77) = 0 Then
            cmdLinkOpp.Enabled = False
            cmdDeleteOpp.Enabled = False
        End If
        'Activities
        If frmMain.ItemPermission(7) = 0 Then
            cmdAddAct.Enabled = False
            cmdLinkAct.Enabled = False
        End If
        If frmMain.ItemPermission(8) = 0 Then
            cmdEditAct.Enabled = False
            cmdViewAct.Enabled = False
        End If
        If frmMain.ItemPermission(9) = 0 Then cmdDeleteAct.Enabled = False

        ' The Active checkbox follows the global intDEFCONActive setting: 1 checks it and anything
        ' else clears it.
        If frmMain.intDEFCONActive = 1 Then
            chkActive.Checked = True
        Else
            chkActive.Checked = False

        End If

    End Sub

    Private Sub LoadAccountsHeading()

        lvwAccounts.View = View.Details

        ' The ID column has width 0, so it is hidden, yet it is item Text, which the edit and
        ' delete handlers read as the record ID.
        lvwAccounts.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwAccounts.Columns.Add("Account", 300, HorizontalAlignment.Left)
        lvwAccounts.Columns.Add("Phone", 150, HorizontalAlignment.Left)
        lvwAccounts.Columns.Add("Fax", 150, HorizontalAlignment.Left)
        lvwAccounts.Columns.Add("E-Mail", 250, HorizontalAlignment.Left)
        lvwAccounts.Columns.Add("Country", 250, HorizontalAlignment.Left)
        lvwAccounts.Columns.Add("Type", 80, HorizontalAlignment.Left)
        lvwAccounts.Columns.Add("Date Created", 180, HorizontalAlignment.Left)

    End Sub

    Private Sub LoadOppHeading()

        lvwOpp.View = View.Details

        ' Column 0 holds the hidden opportunity ID that cmdEditOpp, cmdViewOpp and cmdDeleteOpp
        ' read from SelectedItems(0).Text.
        lvwOpp.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwOpp.Columns.Add("Status", 150, HorizontalAlignment.Left)
        lvwOpp.Columns.Add("Name", 150, HorizontalAlignment.Left)
        lvwOpp.Columns.Add("Assigned To", 150, HorizontalAlignment.Left)
        lvwOpp.Columns.Add("Value", 100, HorizontalAlignment.Left)
        lvwOpp.Columns.Add("Ranking", 80, HorizontalAlignment.Left)
        lvwOpp.Columns.Add("% Close", 80, HorizontalAlignment.Left)
        lvwOpp.Columns.Add("E-Mail", 200, HorizontalAlignment.Left)
        lvwOpp.Columns.Add("Country", 100, HorizontalAlignment.Left)
        lvwOpp.Columns.Add("Date Created", 100, HorizontalAlignment.Left)

    End Sub

    Private Sub LoadActivitiesHeading()

        lvwActivities.View = View.Details

        ' The hidden ID column is the activity ID passed to LoadActivityForEdit and
        ' DeleteActivityLink.
        lvwActivities.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Type", 150, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Reference", 150, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Description", 400, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Due Date", 100, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Completed", 80, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Assigned To", 80, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Date Created", 100, HorizontalAlignment.Left)

    End Sub

    Private Sub LoadAttachHeading()

        lvwAttach.View = View.Details

        ' SubItems(3) and SubItems(4) in the attachment handlers are the File Name and File Size
        ' columns defined here. Reordering these columns would send the wrong values to the
        ' viewer.
        lvwAttach.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwAttach.Columns.Add("Description", 150, HorizontalAlignment.Left)
        lvwAttach.Columns.Add("Category", 120, HorizontalAlignment.Left)
        lvwAttach.Columns.Add("File Name", 150, HorizontalAlignment.Left)
        lvwAttach.Columns.Add("File Size", 100, HorizontalAlignment.Left)

    End Sub

    Private Sub cmdAttachView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAttachView.Click

        ' The attachment handlers need a saved contact, because attachments are keyed by the
        ' contact ID in Tag.
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub

        If lvwAttach.SelectedItems.Count = 0 Then Exit Sub

        frmAttachProgressViewer.strProgressTable = "contacts_attach"
        ' The hidden ID column gives the attachment ID, and its string is converted implicitly to
        ' the Integer field.
        frmAttachProgressViewer.intProgressItemID = lvwAttach.SelectedItems(0).Text
        frmAttachProgressViewer.strAttachPath = frmMain.strTempFilePath
        frmAttachProgressViewer.strAttachName = lvwAttach.SelectedItems(0).SubItems(3).Text
        frmAttachProgressViewer.intAttachSize = lvwAttach.SelectedItems(0).SubItems(4).Text

        ' The attachment data is fetched here on the UI thread before the background worker
        ' starts. This call leaves intSaveOnly untouched, whereas the extract button sets it to 1.
        frmAttachProgressViewer.dsAttach = frmMain.AdminCustom.ExtractAttachment("contacts_attach", lvwAttach.SelectedItems(0).Text)

        frmAttachProgressViewer.BackgroundWorkerDownload.RunWorkerAsync()

    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click

        Dim intCounter As Integer

        Try
            ' With nothing selected in the caller's list, the row whose Text equals the current
            ' contact ID is found and the row after it is selected. Otherwise, the selected row is
            ' cleared and the next one is selected.
            If objContactsListView.SelectedItems.Count = 0 Then
                For intCounter = 0 To objContactsListView.Items.Count - 1
                    If objContactsListView.Items(intCounter).Text = Me.Tag Then
                        ' On the last row, intCounter + 1 is past the end and throws; the empty
                        ' Catch swallows it, so the form stays on the current contact. The same
                        ' happens when the caller's list is Nothing or no row matches.
                        objContactsListView.Items(intCounter + 1).Selected = True
                        Exit For
                    End If
                Next
            Else
                For intCounter = 0 To objContactsListView.Items.Count - 1
                    If objContactsListView.Items(intCounter).Selected Then
                        objContactsListView.Items(intCounter).Selected = False
                        ' Worked example: with row 4 selected, row 4 is cleared, row 5 is
                        ' selected, and row 5's ID is loaded below. Only the first selected row
                        ' found is moved.
                        objContactsListView.Items(intCounter + 1).Selected = True
                        Exit For
                    End If
                Next
            End If

            ' The contact is reloaded with the same list, filter, grouping and link IDs, so a
            ' later save still refreshes the caller in the same way.
            LoadContactForEdit(objContactsListView.SelectedItems(0).Text, objContactsListView, strContactsEditFilter, strContactsEditGroupBy, intConAccountID, intConOppID, intConCaseID, intConLeadID)

            ' Only the currently visible tab is refreshed, chosen by the tab's Tag here but by its
            ' Text in tabDetail_SelectedTabChanged, so both must hold these names. An Exit Sub
            ' inside a Case leaves the whole handler.
            Select Case tabDetail.SelectedTab.Tag
                Case "Activities"
                    If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
                    ContactActivitiesListRefresh(lvwActivities, Me.Tag)

                Case "Attachments"
                    If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
                    ListAttachments("contacts_attach", Me.Tag, lvwAttach)

                Case "Opportunities"
                    If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
                    ContactOppListRefresh(lvwOpp, "", Me.Tag)

                Case "Accounts"
                    If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
                    ContactAccountsListRefresh(lvwAccounts, "", Me.Tag)

                Case "Custom Fields"
                    If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
                    LoadContactsCustomFieldsData(Me.Tag)

            End Select
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
        Dim intCounter As Integer

        Try
            ' Mirror of cmdNext_Click, moving up one row instead of down.
            If objContactsListView.SelectedItems.Count = 0 Then
                For intCounter = 0 To objContactsListView.Items.Count - 1
                    If objContactsListView.Items(intCounter).Text = Me.Tag Then
                        ' On the first row, intCounter - 1 is -1 and throws; the empty Catch keeps
                        ' the form on the current contact.
                        objContactsListView.Items(intCounter - 1).Selected = True
                        Exit For
                    End If
                Next
            Else
                For intCounter = 0 To objContactsListView.Items.Count - 1
                    If objContactsListView.Items(intCounter).Selected Then
                        objContactsListView.Items(intCounter).Selected = False
                        objContactsListView.Items(intCounter - 1).Selected = True
                        Exit For
                    End If
                Next
            End If

            LoadContactForEdit(objContactsListView.SelectedItems(0).Text, objContactsListView, strContactsEditFilter, strContactsEditGroupBy, intConAccountID, intConOppID, intConCaseID, intConLeadID)

            Select Case tabDetail.SelectedTab.Tag
                Case "Activities"
                    If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
                    ContactActivitiesListRefresh(lvwActivities, Me.Tag)

                Case "Attachments"
                    If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
                    ListAttachments("contacts_attach", Me.Tag, lvwAttach)

                Case "Opportunities"
                    If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
                    ContactOppListRefresh(lvwOpp, "", Me.Tag)

                Case "Accounts"
                    If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
                    ContactAccountsListRefresh(lvwAccounts, "", Me.Tag)

                Case "Custom Fields"
                    If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
                    LoadContactsCustomFieldsData(Me.Tag)

            End Select
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim intActive As Integer
        Dim intContactID As Integer
        Dim intAssignTo As Integer
        Dim strCustomFields As String
        Dim strCheck As String
        strCheck = ""

        ' First name is the only required field, and a name of a single space also counts as
        ' empty. The semicolon-separated list lets further required fields be appended in the same
        ' way.
        If txtFirstName.Text = "" Or txtFirstName.Text = " " Then
            strCheck = "First Name; "
        End If

        ' The string comparison is true only for non-empty text; a failed check shows the message
        ' in the status label and saves nothing.
        If strCheck > "" Then
            strCheck = "Required fields: " & strCheck
            lblStatusMain.Text = strCheck
            Exit Sub
        End If

        If chkActive.Checked = True Then
            intActive = 1
        Else
            intActive = 0
        End If

        ' A combo bound to a DataRowView shows "System.Data.DataRowView" as its text when no item
        ' resolves; that text and empty text are both replaced with three spaces before the
        ' company is sent to the contact calls.
        If txtCompany.Text = "" Or txtCompany.Text = "System.Data.DataRowView" Then
            txtCompany.Text = "   "
        End If

        If cboAssign.Text = "" Or cboAssign.Text = " " Then
            intAssignTo = 0
        Else
            ' SelectedValue is converted implicitly to Integer, so the assignee combo must hold
            ' numeric user IDs as values.
            intAssignTo = cboAssign.SelectedValue
        End If

        ' A contact without an ID goes through the add path. Any other contact is updated in
        ' place.
        If Me.Tag = 0 Or Me.Tag = Nothing Then
            Dim strDuplicate As String

            ' A non-empty result lists the fields whose values already exist; the user can cancel
            ' here, and nothing is written.
            strDuplicate = frmMain.Contacts.CheckContactsDuplicateData(txtFirstName.Text, txtLastName.Text, txtEMail.Text, txtAddress.Text, txtPhone.Text, txtFax.Text, txtMobile.Text, txtCompany.Text)
            If strDuplicate > "" Then
                If MsgBox("Duplicate values have been found in the following field(s): " & vbNewLine & vbNewLine & strDuplicate & vbNewLine & vbNewLine & "Would you like to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Duplicate Values") = MsgBoxResult.No Then Exit Sub
            End If

            ' New contacts receive the four link IDs from the public fields but no custom field
            ' data, which only the update path sends.
            intContactID = frmMain.Contacts.AddContact(0, frmMain.intCurrentUserID, txtTitle.Text, txtFirstName.Text, txtLastName.Text, txtPhone.Text, txtFax.Text, txtMobile.Text, txtEMail.Text, txtCompany.Text, txtAddress.Text, txtNotes.Text, intActive, 0, 0, intConAccountID, intConOppID, txtZIPCode.Text, intConCaseID, intAssignTo, txtState.Text, intConLeadID)

            ' A returned ID of 0 is treated as failure. On success, Tag takes the new ID; in both
            ' cases execution continues to the refresh below.
            If intContactID = 0 Then
                MsgBox("Item creation error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
            Else
                Me.Tag = intContactID
            End If

        Else
            ' Custom field values are collected into one string before the update call, which
            ' receives them in place of the link IDs used when adding.
            strCustomFields = UpdateContactsCustomFieldsData(Me.Tag)

            intContactID = frmMain.Contacts.UpdateContact(Me.Tag, 0, frmMain.intCurrentUserID, txtTitle.Text, txtFirstName.Text, txtLastName.Text, txtPhone.Text, txtFax.Text, txtMobile.Text, txtEMail.Text, txtCompany.Text, txtAddress.Text, txtNotes.Text, intActive, 0, 0, strCustomFields, txtZIPCode.Text, intAssignTo, txtState.Text)

            ' A result of 0 only shows an error box; the caller's list is still refreshed and the
            ' form still closes.
            If intContactID = 0 Then
                MsgBox("Item update error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
            End If

        End If


        'Refresh caller listview
        If objContactsListView Is Nothing Then
            Me.Close()
            Exit Sub
        Else
            ' The refresh branch follows the link IDs in order: account, opportunity, case, lead,
            ' then the general list. Example: with account 12 and opportunity 7 both set, only
            ' AccountContactsListRefresh runs. Every branch closes the form afterwards.
            If intConAccountID > 0 Then
                AccountContactsListRefresh(objContactsListView, "", intConAccountID)
                Me.Close()
            ElseIf intConOppID > 0 Then
                OppContactsListRefresh(objContactsListView, intConOppID)
                Me.Close()
            ElseIf intConCaseID > 0 Then
                SupportCaseContactsListRefresh(objContactsListView, "", intConCaseID)
                Me.Close()
            ElseIf intConLeadID > 0 Then
                LeadContactsListRefresh(objContactsListView, intConLeadID)
                Me.Close()
            Else
                ContactsListRefresh(objContactsListView, strContactsEditGroupBy, strContactsEditFilter)
                Me.Close()
            End If
        End If

    End Sub

    Private Sub lvwAttach_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwAttach.DoubleClick

        cmdAttachView_Click(sender, e)

    End Sub

    Private Sub cmdAddAttach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddAttach.Click
        ' Attachments cannot be added before the contact is saved, because the new attachment is
        ' stored under this contact's ID.
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub

        ' The edit form is handed this form's attachment list so it can refresh it after saving.
        frmAttachEdit.objAttachEditListView = lvwAttach
        frmAttachEdit.strAttachDBTable = "contacts_attach"
        frmAttachEdit.intAttachItemID = Me.Tag

        frmAttachEdit.Show()

    End Sub

    Private Sub cmdEditAttach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditAttach.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
        If lvwAttach.SelectedItems.Count = 0 Then Exit Sub

        ' The attachment ID comes from the hidden first column, and the contact ID from Tag.
        LoadAttachmentForEdit(lvwAttach.SelectedItems(0).Text, Me.Tag, "contacts_attach", lvwAttach, "")

    End Sub

    Private Sub cmdDeleteAttach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteAttach.Click
        Dim intMsgBox As Integer

        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
        If lvwAttach.SelectedItems.Count = 0 Then Exit Sub


        ' Although the prompt mentions several items, only the first selected attachment's ID is
        ' passed to DeleteAttachment.
        intMsgBox = MsgBox("Do you really want to delete the selected item(s)..?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete Item(s)")

        If intMsgBox = MsgBoxResult.Yes Then
            frmMain.AdminCustom.DeleteAttachment("contacts_attach", lvwAttach.SelectedItems(0).Text)
            ' The list is reloaded from the server so it matches the table after the delete.
            ListAttachments("contacts_attach", Me.Tag, lvwAttach)
        End If

    End Sub

    Private Sub cmdAddAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddAct.Click
        Dim strText As String

        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub

        ' Child forms are opened as MDI children of frmMain and maximized according to the two
        ' display settings on frmMain.
        If frmMain.intEditViewMDI = 1 Then
            frmActivitiesEdit.MdiParent = frmMain
        End If

        If frmMain.intEditViewMAX = 1 Then
            frmActivitiesEdit.WindowState = FormWindowState.Maximized
        End If

        frmActivitiesEdit.objActivitiesListView = lvwActivities
        ' The filter keeps the activity list limited to uncompleted activities when the activity
        ' form refreshes it.
        frmActivitiesEdit.strActivitiesEditFilter = "and activities.completed=0"
        frmActivitiesEdit.intActContactID = Me.Tag

        ' Three leading blank lines leave room for the user's text above the contact block. The
        ' block lists name, phone, fax and mobile from the fields as currently typed, even if
        ' unsaved.
        strText = vbNewLine & vbNewLine & vbNewLine & _
        "Contact: " & txtFirstName.Text & ", " & txtLastName.Text & vbNewLine & _
        "Phone: " & txtPhone.Text & vbNewLine & _
        "Fax: " & txtFax.Text & vbNewLine & _
        "Mobile: " & txtMobile.Text & vbNewLine
        frmActivitiesEdit.txtDescription.Text = strText
        frmActivitiesEdit.txtReference.Text = txtFirstName.Text & ", " & txtLastName.Text
        frmActivitiesEdit.Show()
        frmActivitiesEdit.Focus()
    End Sub

    Private Sub cmdEditAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditAct.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
        If lvwActivities.SelectedItems.Count = 0 Then Exit Sub

        ' Passing the contact ID in the sixth argument, with zeros for the other links, ties the
        ' edited activity back to this contact and to the uncompleted-activity filter.
        LoadActivityForEdit(lvwActivities.SelectedItems(0).Text, lvwActivities, " and activities.completed=0", 0, 0, Me.Tag, 0, "", 0)

    End Sub

    Private Sub cmdViewAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewAct.Click

        ' View and double-click both open the same edit form, so viewing depends on the edit path;
        ' only the buttons differ by permission.
        cmdEditAct_Click(sender, e)

    End Sub

    Private Sub lvwActivities_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwActivities.DoubleClick

        cmdEditAct_Click(sender, e)

    End Sub

    Private Sub cmdDeleteAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteAct.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub

        If lvwActivities.SelectedItems.Count = 0 Then Exit Sub

        ' The activity ID and the contact ID (fifth argument, other links 0) are passed to
        ' DeleteActivityLink, and the list is reloaded afterwards.
        frmMain.Activities.DeleteActivityLink(lvwActivities.SelectedItems(0).Text, 0, 0, 0, Me.Tag)

        ContactActivitiesListRefresh(lvwActivities, Me.Tag)

    End Sub

    Private Sub cmdLinkAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLinkAct.Click

        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub

        If frmMain.intEditViewMDI = 1 Then
            frmActivitiesLink.MdiParent = frmMain
        End If

        If frmMain.intEditViewMAX = 1 Then
            frmActivitiesLink.WindowState = FormWindowState.Maximized
        End If

        ' The link form gets this list view so it can refresh it once an activity is linked to the
        ' contact.
        frmActivitiesLink.objActLinkRefreshListView = lvwActivities
        frmActivitiesLink.intContactID = Me.Tag
        frmActivitiesLink.Show()
        frmActivitiesLink.Focus()
    End Sub

    Private Sub cmdEditOpp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditOpp.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
        If lvwOpp.SelectedItems.Count = 0 Then Exit Sub

        ' The filter string uses the table name exactly as spelled in the code, and it limits
        ' refreshes to active opportunities.
        LoadOppForEdit(lvwOpp.SelectedItems(0).Text, lvwOpp, "", " and oppertunities.isactive=1", Me.Tag, 0, 0)

    End Sub

    Private Sub cmdAddOpp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddOpp.Click

        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub

        If frmMain.intEditViewMDI = 1 Then
            frmSalesOppEdit.MdiParent = frmMain
        End If

        If frmMain.intEditViewMAX = 1 Then
            frmSalesOppEdit.WindowState = FormWindowState.Maximized
        End If

        frmSalesOppEdit.objOppListView = lvwOpp
        ' These settings match the ones cmdEditOpp passes, so both paths refresh lvwOpp with the
        ' same filter and contact ID.
        frmSalesOppEdit.strOppEditFilter = " and oppertunities.isactive=1"
        frmSalesOppEdit.strOppEditGroupBy = ""
        frmSalesOppEdit.intOppContactID = Me.Tag
        frmSalesOppEdit.intOppAccountID = 0

        frmSalesOppEdit.Show()
        frmSalesOppEdit.Focus()
    End Sub

    Private Sub cmdDeleteOpp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteOpp.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub

        If lvwOpp.SelectedItems.Count = 0 Then Exit Sub

        ' The opportunity ID and the contact ID (fourth argument, other links 0) go to
        ' DeleteOpportunityLink before the list is reloaded.
        frmMain.Sales.DeleteOpportunityLink(lvwOpp.SelectedItems(0).Text, 0, 0, Me.Tag)

        ContactOppListRefresh(lvwOpp, "", Me.Tag)
    End Sub

    Private Sub cmdLinkOpp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLinkOpp.Click

        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub

        If frmMain.intEditViewMDI = 1 Then
            frmSalesOppLink.MdiParent = frmMain
        End If

        If frmMain.intEditViewMAX = 1 Then
            frmSalesOppLink.WindowState = FormWindowState.Maximized
        End If

        frmSalesOppLink.objOppLinkRefreshListView = lvwOpp
        frmSalesOppLink.intContactID = Me.Tag
        frmSalesOppLink.Show()
        frmSalesOppLink.Focus()
    End Sub

    Private Sub cmdViewOpp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewOpp.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub

        If lvwOpp.SelectedItems.Count = 0 Then Exit Sub

        ' Viewing is the same call as editing; only the permission flag that enables each button
        ' differs.
        LoadOppForEdit(lvwOpp.SelectedItems(0).Text, lvwOpp, "", " and oppertunities.isactive=1", Me.Tag, 0, 0)
    End Sub

    Private Sub lvwOpp_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwOpp.DoubleClick
        cmdEditOpp_Click(sender, e)
    End Sub

    Private Sub cmdAddAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddAcc.Click

        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub

        If frmMain.intEditViewMDI = 1 Then
            frmAccountsEdit.MdiParent = frmMain
        End If

        If frmMain.intEditViewMAX = 1 Then
            frmAccountsEdit.WindowState = FormWindowState.Maximized
        End If

        frmAccountsEdit.objAccountsListView = lvwAccounts
        ' An empty filter and the contact ID are passed so the account form refreshes lvwAccounts
        ' as a list of this contact's accounts.
        frmAccountsEdit.strAccountsEditFilter = ""
        frmAccountsEdit.intAccContactID = Me.Tag
        frmAccountsEdit.Show()
        frmAccountsEdit.Focus()

    End Sub

    Private Sub cmdEditAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditAcc.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub

        If lvwAccounts.SelectedItems.Count = 0 Then Exit Sub

        LoadAccountForEdit(lvwAccounts.SelectedItems(0).Text, lvwAccounts, "", "", Me.Tag, 0)
    End Sub

    Private Sub cmdDeleteAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteAcc.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub

        If lvwAccounts.SelectedItems.Count = 0 Then Exit Sub

        ' The argument order is contact ID first, then account ID from the hidden column.
        frmMain.Contacts.DeleteContactLink(Me.Tag, lvwAccounts.SelectedItems(0).Text)
        ContactAccountsListRefresh(lvwAccounts, "", Me.Tag)
    End Sub

    Private Sub cmdLinkAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLinkAcc.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub

        If frmMain.intEditViewMDI = 1 Then
            frmAccountsLink.MdiParent = frmMain
        End If

        If frmMain.intEditViewMAX = 1 Then
            frmAccountsLink.WindowState = FormWindowState.Maximized
        End If

        frmAccountsLink.objAccLinkRefreshListView = lvwAccounts
        frmAccountsLink.intContactID = Me.Tag
        frmAccountsLink.Show()
        frmAccountsLink.Focus()
    End Sub

    Private Sub cmdViewAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewAcc.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub

        If lvwAccounts.SelectedItems.Count = 0 Then Exit Sub

        ' Same call as cmdEditAcc_Click.
        LoadAccountForEdit(lvwAccounts.SelectedItems(0).Text, lvwAccounts, "", "", Me.Tag, 0)
    End Sub

    Private Sub lvwAccounts_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwAccounts.DoubleClick
        cmdEditAcc_Click(sender, e)
    End Sub

    Private Sub cmdAttachExtract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAttachExtract.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub

        If lvwAttach.SelectedItems.Count = 0 Then Exit Sub

        frmAttachProgressViewer.strProgressTable = "contacts_attach"
        frmAttachProgressViewer.intProgressItemID = lvwAttach.SelectedItems(0).Text
        frmAttachProgressViewer.strAttachPath = frmMain.strTempFilePath
        frmAttachProgressViewer.strAttachName = lvwAttach.SelectedItems(0).SubItems(3).Text
        frmAttachProgressViewer.intAttachSize = lvwAttach.SelectedItems(0).SubItems(4).Text
        ' Setting intSaveOnly to 1 is the only difference from cmdAttachView_Click. Because the
        ' viewer is a shared default instance, the value stays set on that form afterwards.
        frmAttachProgressViewer.intSaveOnly = 1
        frmAttachProgressViewer.dsAttach = frmMain.AdminCustom.ExtractAttachment("contacts_attach", lvwAttach.SelectedItems(0).Text)

        frmAttachProgressViewer.BackgroundWorkerDownload.RunWorkerAsync()
    End Sub

    Private Sub editToolbar_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles editToolbar.ToolClick
        Dim strToolName As String

        '
        ' Get the key for the tool that was clicked.
        '
        strToolName = e.Tool.Key
        '
        ' Perform a task, depending upon which tool was clicked.
        '
        Select Case strToolName
            Case "Close"
                cmdClose_Click(sender, e)

            Case "Save"
                cmdUpdate_Click(sender, e)

            Case "Send E-Mail"
                ' E-mail needs a saved contact ID. The To field is pre-filled from the e-mail box
                ' as typed, even if unsaved.
                If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub

                frmEMailSend.intMailContactID = Me.Tag
                frmEMailSend.txtTo.Text = txtEMail.Text
                frmEMailSend.Show()

            Case "Spelling"
                'Do nothing as the popup menu tool has a child

            Case "Activity Report"
                If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub

                ' The report title uses first and last name separated by a space, unlike the comma
                ' used in the activity reference.
                GenerateContactActivityReport(Me.Tag, txtFirstName.Text & " " & txtLastName.Text)

            Case "Check Address"
                ' Spell checking works on the text boxes directly and needs no saved contact.
                frmMain.spellCheck.ShowSpellCheckDialog(txtAddress)

            Case "Check Note"
                frmMain.spellCheck.ShowSpellCheckDialog(txtNotes)

            Case "Set Action Plan"
                If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
                'Check permission
                If frmMain.ItemPermission(95) = 1 Then
                    frmActionPlanGenerate.Show()
                    frmActionPlanGenerate.Focus()

                    frmActionPlanGenerate.strItemType = "Contacts"
                    frmActionPlanGenerate.objItemsListView = objContactsListView
                    frmActionPlanGenerate.strItemListID = Me.Tag
                End If

        End Select
    End Sub

    Private Sub tabDetail_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles tabDetail.SelectedTabChanged
        Dim strTabName As String

        ' The tab's Text picks the case here, while Next/Prev use its Tag. Each selection reloads
        ' that tab's list from the server, so switching tabs always shows fresh data.
        strTabName = e.Tab.Text

        Select Case strTabName
            Case "Activities"
                If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
                ContactActivitiesListRefresh(lvwActivities, Me.Tag)

            Case "Attachments"
                If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
                ListAttachments("contacts_attach", Me.Tag, lvwAttach)

            Case "Opportunities"
                If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
                ContactOppListRefresh(lvwOpp, "", Me.Tag)

            Case "Accounts"
                If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
                ContactAccountsListRefresh(lvwAccounts, "", Me.Tag)

            Case "Custom Fields"
                If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
                LoadContactsCustomFieldsData(Me.Tag)

        End Select
    End Sub
End Class
