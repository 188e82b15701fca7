' Adds or updates an account through frmMain.Accounts and then refreshes the list view that opened
' the form before closing it. The form's Tag holds the saved account ID, and 0 or an unset Tag
' means the account has not been saved yet. Next and Prev step through the opening list, reload
' the form with LoadAccountForEdit and refresh only the detail tab being shown. The remaining
' handlers manage the account's attachments, activities and contacts, and each does nothing until
' the account has an ID, so related items can be added only after the first save. Child forms get
' the list view to refresh and the account ID through their public fields before Show is called.
Partial Public Class frmAccountsEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the name, turns checkboxes and text boxes into integer arguments, then adds a new
    ''' account or updates the current one depending on Tag. On an add, the new ID returned is
    ''' written into Tag so that later clicks update the same record.
    ''' </summary>
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim intResult As Integer
        Dim intActive As Integer
        Dim intAssign As Integer
        Dim intBussSize As Integer
        Dim intCategory As Integer
        Dim intPartner As Integer
        Dim strDupData As String
        Dim strErrStatus As String = ""
        ' Only an empty name or a single space is rejected, so a name of two spaces still passes
        ' the check.
        If (txtName.Text = "" Or txtName.Text = " ") Then
            strErrStatus = "Name; "
        End If
        ' A string compared as greater than the empty string is true for any non-empty text, so
        ' this means "some required field is missing". The status label then reads, for example,
        ' "Required Fields: Name; " and nothing is saved.
        If strErrStatus > "" Then
            strErrStatus = "Required Fields: " & strErrStatus
            lblStatus.Text = strErrStatus
        Else
            If chkActive.Checked = True Then
                intActive = 1
            Else
                intActive = 0
            End If
            If chkPartner.Checked = True Then
                intPartner = 1
            Else
                intPartner = 0
            End If
            ' Empty or non-numeric text such as "abc" becomes 0 rather than an error. Numeric text
            ' is converted implicitly, so "25" gives 25 and a fractional value is rounded to a
            ' whole number.
            If txtBussSize.Text = "" Then
                intBussSize = 0
            Else
                If IsNumeric(txtBussSize.Text) = True Then
                    intBussSize = txtBussSize.Text
                Else
                    intBussSize = 0
                End If
            End If
            ' An empty combo text means no choice was made and gives 0. Otherwise SelectedValue
            ' supplies the ID bound to the chosen item, not its display text.
            If cboCategory.Text = "" Then
                intCategory = 0
            Else
                intCategory = cboCategory.SelectedValue
            End If
            If cboAssign.Text = "" Or cboAssign.Text = " " Then
                intAssign = 0
            Else
                intAssign = cboAssign.SelectedValue
            End If
            ' Tag is 0 or unset only while the form shows an account that has not been saved yet.
            If Me.Tag = 0 Or Me.Tag = Nothing Then
                'Adding New Account Record
                strDupData = frmMain.Accounts.CheckAccountsDuplicateData(txtName.Text, txtAccountNumber.Text, txtEMail.Text, txtBussAddress.Text, txtPhone.Text, txtFax.Text, txtMobile.Text)
                ' CheckAccountsDuplicateData returns the names of the fields whose values already
                ' exist. Any returned text shows them to the user, and the answer No leaves the
                ' form open with nothing saved.
                If strDupData > "" Then
                    If MsgBox("Duplicate values have been found in the following field(s): " & vbCrLf & vbCrLf & strDupData & vbCrLf & vbCrLf & "Would you like to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Duplicate Values") = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
                ' intAccContactID and intAccCaseID are the same values that later decide which
                ' list to refresh after the save.
                intResult = frmMain.Accounts.AddAccount(txtAccountNumber.Text, intCategory, txtName.Text, txtBussAddress.Text, txtShipAddress.Text, txtTown.Text, cboCountry.Text, txtPhone.Text, txtFax.Text, txtMobile.Text, txtEMail.Text, txtBussType.Text, intBussSize, intActive, intPartner, 0, 0, intAccContactID, txtZIPCode.Text, txtShipZipCode.Text, intAccCaseID, intAssign, txtState.Text, txtShipState.Text)
                ' A result of 0 means the add failed and the form stays open with the user's
                ' input. Any other value is the new account ID, kept in Tag.
                If intResult = 0 Then
                    MsgBox("Item creation error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
                    Exit Sub
                Else
                    Me.Tag = intResult
                End If
            Else
                ' Custom fields are written before the main record, and the string
                ' UpdateAccountsCustomFieldsData returns is passed into UpdateAccount. This order
                ' must therefore stay as it is.
                Dim strCustomFields As String
                'Updating Current Account Record
                'First, update custom fields data...
                strCustomFields = UpdateAccountsCustomFieldsData(Me.Tag)
                intResult = frmMain.Accounts.UpdateAccount(Me.Tag, txtAccountNumber.Text, intCategory, txtName.Text, txtBussAddress.Text, txtShipAddress.Text, txtTown.Text, cboCountry.Text, txtPhone.Text, txtFax.Text, txtMobile.Text, txtEMail.Text, txtBussType.Text, intBussSize, intActive, intPartner, 0, 0, strCustomFields, txtZIPCode.Text, txtShipZipCode.Text, intAssign, txtState.Text, txtShipState.Text)
                ' A result of 0 means the update failed. Exiting here skips the close, so the
                ' user's edits stay on screen.
                If intResult = 0 Then
                    MsgBox("Item update error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
                    Exit Sub
                End If
            End If
            ' The form closes after a successful save. The list refresh
            ' depends on where the form was opened from: a contact first, then a support case, and
            ' otherwise the general account list with its group-by and filter.
            If objAccountsListView Is Nothing Then
                ' Without an opening list there is nothing to refresh.
                Me.Close()
            Else
                If intAccContactID > 0 Then
                    ContactAccountsListRefresh(objAccountsListView, "", intAccContactID)
                    Me.Close()
                Else
                    If intAccCaseID > 0 Then
                        SupportCaseAccountsListRefresh(objAccountsListView, "", intAccCaseID)
                        Me.Close()
                    Else
                        AccountsListRefresh(objAccountsListView, strAccountEditGroupBy, strAccountsEditFilter)
                        Me.Close()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves to the next row of the list that opened this form. With nothing selected, it finds the
    ''' row whose first column equals the current account ID and selects the row after it. Otherwise
    ''' it moves the first selected row down by one. On the last row the index past the end throws,
    ''' and the Catch ignores it, so the click changes nothing. Other errors are shown to the user.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        Try
            Dim intCounter As Integer
            If objAccountsListView.SelectedItems.Count = 0 Then
                For intCounter = 0 To objAccountsListView.Items.Count - 1
                    'This code will set the next item in row on selected...
                    If objAccountsListView.Items(intCounter).Text = Me.Tag Then
                        ' Text is the first column and is compared with Tag, so an account ID of
                        ' 42 matches the row whose first column shows "42".
                        objAccountsListView.Items(intCounter + 1).Selected = True
                        Exit For
                    End If
                Next
            Else
                For intCounter = 0 To objAccountsListView.Items.Count - 1
                    'This code will increment selected item
                    If objAccountsListView.Items(intCounter).Selected = True Then
                        ' Selecting the next row before clearing the current one keeps the current
                        ' row selected when there is no next row. SelectedItems(0) then points at
                        ' the row just selected, which is the one loaded below.
                        objAccountsListView.Items(intCounter + 1).Selected = True
                        objAccountsListView.Items(intCounter).Selected = False
                        Exit For
                    End If
                Next
            End If
            ' The first column of the selected row holds the account ID, and LoadAccountForEdit
            ' reloads this form with it using the stored group-by value.
            LoadAccountForEdit(objAccountsListView.SelectedItems(0).Text, objAccountsListView, "", strAccountEditGroupBy, 0, 0)
            ' The tab page's Tag text picks which detail list is reloaded, and the tabs not shown
            ' are left as they are. Each case leaves early while the form has no saved account ID.
            Select Case tabDetail.SelectedTab.Tag
                Case "Activities"
                    If Me.Tag = 0 Or Me.Tag = Nothing Then
                        Exit Sub
                    End If
                    AccountActivitiesListRefresh(lvwActivities, Me.Tag)
                Case "Attachments"
                    If Me.Tag = 0 Or Me.Tag = Nothing Then
                        Exit Sub
                    End If
                    ListAttachments("customers_attach", Me.Tag, lvwAttach)
                Case "Opportunities"
                    If Me.Tag = 0 Or Me.Tag = Nothing Then
                        Exit Sub
                    End If
                    AccountOppListRefresh(lvwOpp, "", Me.Tag)
                Case "Contacts"
                    If Me.Tag = 0 Or Me.Tag = Nothing Then
                        Exit Sub
                    End If
                    AccountContactsListRefresh(lvwContacts, "", Me.Tag)
                Case "Products"
                    If Me.Tag = 0 Or Me.Tag = Nothing Then
                        Exit Sub
                    End If
                    AccountProductsListRefresh(lvwProducts, "", Me.Tag)
                Case "Custom Fields"
                    If Me.Tag = 0 Or Me.Tag = Nothing Then
                        Exit Sub
                    End If
                    LoadAccountsCustomFieldsData(Me.Tag)
            End Select
        Catch exError As Exception
            ' ArgumentOutOfRangeException is what stepping past either end of the list throws, so
            ' only that error is kept silent.
            If Not TypeOf exError Is System.ArgumentOutOfRangeException Then
                MsgBox(exError.Message, MsgBoxStyle.Critical, "DorvoTor Error")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of cmdNext_Click. On the first row the index -1 throws and is ignored by the
    ''' Catch. If no row matches the current ID, SelectedItems(0) throws and is ignored the same
    ''' way. Other errors are shown to the user.
    ''' </summary>
    Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
        Try
            Dim intCounter As Integer
            If objAccountsListView.SelectedItems.Count = 0 Then
                For intCounter = 0 To objAccountsListView.Items.Count - 1
                    'This code will set the previous item in row on selected...
                    If objAccountsListView.Items(intCounter).Text = Me.Tag Then
                        ' For the first row this index is -1, which throws before anything is
                        ' selected.
                        objAccountsListView.Items(intCounter - 1).Selected = True
                        Exit For
                    End If
                Next
            Else
                For intCounter = 0 To objAccountsListView.Items.Count - 1
                    'This code will decrement selected item
                    If objAccountsListView.Items(intCounter).Selected = True Then
                        ' As in cmdNext_Click, the new row is selected before the old one is
                        ' cleared, so a failed move leaves the current row selected.
                        objAccountsListView.Items(intCounter - 1).Selected = True
                        objAccountsListView.Items(intCounter).Selected = False
                        Exit For
                    End If
                Next
            End If
            ' SelectedItems(0) is now the row just selected, and its ID is loaded into this form.
            LoadAccountForEdit(objAccountsListView.SelectedItems(0).Text, objAccountsListView, "", strAccountEditGroupBy, 0, 0)
            Select Case tabDetail.SelectedTab.Tag
                Case "Activities"
                    If Me.Tag = 0 Or Me.Tag = Nothing Then
                        Exit Sub
                    End If
                    AccountActivitiesListRefresh(lvwActivities, Me.Tag)
                Case "Attachments"
                    If Me.Tag = 0 Or Me.Tag = Nothing Then
                        Exit Sub
                    End If
                    ListAttachments("customers_attach", Me.Tag, lvwAttach)
                Case "Opportunities"
                    If Me.Tag = 0 Or Me.Tag = Nothing Then
                        Exit Sub
                    End If
                    AccountOppListRefresh(lvwOpp, "", Me.Tag)
                Case "Contacts"
                    If Me.Tag = 0 Or Me.Tag = Nothing Then
                        Exit Sub
                    End If
                    AccountContactsListRefresh(lvwContacts, "", Me.Tag)
                Case "Products"
                    If Me.Tag = 0 Or Me.Tag = Nothing Then
                        Exit Sub
                    End If
                    AccountProductsListRefresh(lvwProducts, "", Me.Tag)
                Case "Custom Fields"
                    If Me.Tag = 0 Or Me.Tag = Nothing Then
                        Exit Sub
                    End If
                    LoadAccountsCustomFieldsData(Me.Tag)
            End Select
        Catch exError As Exception
            If Not TypeOf exError Is System.ArgumentOutOfRangeException Then
                MsgBox(exError.Message, MsgBoxStyle.Critical, "DorvoTor Error")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Fills the viewer's fields and then starts its download worker, so every field has to be set
    ''' before RunWorkerAsync. The fields are the table name, the attachment ID from the first
    ''' column, the temp folder, the file name from column 3, the size from column 4 and the dataset
    ''' from ExtractAttachment.
    ''' </summary>
    Private Sub cmdAttachView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAttachView.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then
            Exit Sub
        End If
        If lvwAttach.SelectedItems.Count = 0 Then Exit Sub
        frmAttachProgressViewer.strProgressTable = "customers_attach"
        frmAttachProgressViewer.intProgressItemID = lvwAttach.SelectedItems.Item(0).Text
        frmAttachProgressViewer.strAttachPath = frmMain.strTempFilePath
        frmAttachProgressViewer.strAttachName = lvwAttach.SelectedItems.Item(0).SubItems(3).Text
        ' The size text is converted implicitly to an Integer.
        frmAttachProgressViewer.intAttachSize = lvwAttach.SelectedItems.Item(0).SubItems(4).Text
        frmAttachProgressViewer.dsAttach = frmMain.AdminCustom.ExtractAttachment("customers_attach", lvwAttach.SelectedItems.Item(0).Text)
        frmAttachProgressViewer.BackgroundWorkerDownload.RunWorkerAsync()
    End Sub

    Private Sub lvwAttach_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwAttach.DoubleClick
        ' A double-click acts the same as the View button.
        cmdAttachView_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Attachments are stored in customers_attach under the account ID, so the form must hold a
    ''' saved account first. The editor gets lvwAttach so it can reload that list.
    ''' </summary>
    Private Sub cmdAddAttach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddAttach.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then
            Exit Sub
        End If
        frmAttachEdit.objAttachEditListView = lvwAttach
        frmAttachEdit.strAttachDBTable = "customers_attach"
        frmAttachEdit.intAttachItemID = Me.Tag
        frmAttachEdit.Show()
    End Sub

    Private Sub cmdEditAttach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditAttach.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then
            Exit Sub
        End If
        If lvwAttach.SelectedItems.Count = 0 Then Exit Sub
        ' Passes the attachment ID, the account ID, the table and the list view so the editor can
        ' reload the list after a save.
        LoadAttachmentForEdit(lvwAttach.SelectedItems(0).Text, Me.Tag, "customers_attach", lvwAttach, "")
    End Sub

    Private Sub cmdDeleteAttach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteAttach.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then
            Exit Sub
        End If
        If lvwAttach.SelectedItems.Count = 0 Then Exit Sub
        ' Only SelectedItems(0) is passed to DeleteAttachment. The list is then reloaded from the
        ' table for this account.
        If MsgBox("Do you really want to delete the selected item(s)..?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete Item(s)") = MsgBoxResult.Yes Then
            frmMain.AdminCustom.DeleteAttachment("customers_attach", lvwAttach.SelectedItems(0).Text)
            ListAttachments("customers_attach", Me.Tag, lvwAttach)
        End If
    End Sub

    ''' <summary>
    ''' Opens the activity editor already tied to this account. intEditViewMDI set to 1 makes it an
    ''' MDI child of frmMain, and intEditViewMAX set to 1 opens it maximised.
    ''' </summary>
    Private Sub cmdAddAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddAct.Click
        Dim strDescription As String
        If Me.Tag = 0 Or Me.Tag = Nothing Then
            Exit Sub
        End If
        If frmMain.intEditViewMDI = 1 Then
            frmActivitiesEdit.MdiParent = frmMain
        End If
        If frmMain.intEditViewMAX = 1 Then
            frmActivitiesEdit.WindowState = FormWindowState.Maximized
        End If
        frmActivitiesEdit.objActivitiesListView = lvwActivities
        ' This filter limits the refreshed list to activities that are not completed.
        ' cmdEditAct_Click passes the same condition.
        frmActivitiesEdit.strActivitiesEditFilter = "and activities.completed=0"
        frmActivitiesEdit.intActAccountID = Me.Tag
        ' The description starts with three blank lines, then one line each for the account name,
        ' phone, fax and mobile. This leaves room at the top for the user's own text.
        strDescription = vbCrLf & vbCrLf & vbCrLf & "Account: " & txtName.Text & vbCrLf & "Phone: " & txtPhone.Text & vbCrLf & "Fax: " & txtFax.Text & vbCrLf & "Mobile: " & txtMobile.Text & vbCrLf
        frmActivitiesEdit.txtDescription.Text = strDescription
        frmActivitiesEdit.txtReference.Text = txtName.Text
        frmActivitiesEdit.Show()
        frmActivitiesEdit.Focus()
    End Sub

    Private Sub cmdEditAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditAct.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then
            Exit Sub
        End If
        If lvwActivities.SelectedItems.Count = 0 Then Exit Sub
        ' Passes the activity ID, this list, the incomplete-only filter and the account ID so the
        ' editor can reload lvwActivities afterwards.
        LoadActivityForEdit(lvwActivities.SelectedItems(0).Text, lvwActivities, " and activities.completed=0", 0, 0, 0, Me.Tag, strAccountEditGroupBy, 0)
    End Sub

    Private Sub cmdDeleteAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteAct.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then
            Exit Sub
        End If
        If lvwActivities.SelectedItems.Count = 0 Then Exit Sub
        ' The activity ID goes first and this account's ID goes in the fourth argument, with zeros
        ' in the other slots. The list is then reloaded for this account.
        frmMain.Activities.DeleteActivityLink(lvwActivities.SelectedItems(0).Text, 0, 0, Me.Tag, 0)
        AccountActivitiesListRefresh(lvwActivities, Me.Tag)
    End Sub

    Private Sub cmdViewAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewAct.Click
        ' The View button opens the same editor as Edit.
        cmdEditAct_Click(sender, e)
    End Sub

    Private Sub lvwActivities_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwActivities.DoubleClick
        ' A double-click on an activity also opens the editor.
        cmdEditAct_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opens the activity link form with this account's ID and lvwActivities, so that form can
    ''' refresh the list after linking.
    ''' </summary>
    Private Sub cmdLinkAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLinkAct.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then
            Exit Sub
        End If
        If frmMain.intEditViewMDI = 1 Then
            frmActivitiesLink.MdiParent = frmMain
        End If
        If frmMain.intEditViewMAX = 1 Then
            frmActivitiesLink.WindowState = FormWindowState.Maximized
        End If
        frmActivitiesLink.objActLinkRefreshListView = lvwActivities
        frmActivitiesLink.intAccountID = Me.Tag
        frmActivitiesLink.Show()
        frmActivitiesLink.Focus()
    End Sub

    ''' <summary>
    ''' Opens a blank contact editor tied to this account. The empty filter and group-by apply to
    ''' the refresh of lvwContacts.
    ''' </summary>
    Private Sub cmdAddContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddContact.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then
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
        frmContactsEdit.intConAccountID = Me.Tag
        frmContactsEdit.Show()
        frmContactsEdit.Focus()
    End Sub

    Private Sub cmdEditContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditContact.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then
            Exit Sub
        End If
        If lvwContacts.SelectedItems.Count = 0 Then Exit Sub
        ' Passes the contact ID, the list and this account's ID, with zeros in the other ID
        ' arguments.
        LoadContactForEdit(lvwContacts.SelectedItems(0).Text, lvwContacts, "", "", Me.Tag, 0, 0, 0)
    End Sub

    Private Sub cmdDeleteContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteContact.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then
            Exit Sub
        End If
        If lvwContacts.SelectedItems.Count = 0 Then Exit Sub
        ' Passes the contact ID and this account's ID, then reloads the account's contact list.
        frmMain.Contacts.DeleteContactLink(lvwContacts.SelectedItems(0).Text, Me.Tag)
        AccountContactsListRefresh(lvwContacts, "", Me.Tag)
    End Sub

    ''' <summary>
    ''' Opens the contact link form with this account's ID and lvwContacts to refresh afterwards.
    ''' </summary>
    Private Sub cmdLinkContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLinkContact.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then
            Exit Sub
        End If
        If frmMain.intEditViewMDI = 1 Then
            frmContactsLink.MdiParent = frmMain
        End If
        If frmMain.intEditViewMAX = 1 Then
            frmContactsLink.WindowState = FormWindowState.Maximized
        End If
        frmContactsLink.objConLinkRefreshListView = lvwContacts
        frmContactsLink.intAccountID = Me.Tag
        frmContactsLink.Show()
        frmContactsLink.Focus()
    End Sub

End Class
