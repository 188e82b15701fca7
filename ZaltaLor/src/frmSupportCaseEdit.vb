''' <summary>
''' Adds or edits a support case. Tag is the case id, 0 for a new one. The tabs load the case's
''' linked accounts and contacts, custom fields and history when shown; after a save the list
''' and folder it was opened from are refreshed.
''' </summary>
Public Class frmSupportCaseEdit
    ''' <summary>
    ''' Set by the opener before Show: the list view to refresh, and the group-by, folder id and
    ''' filter to refresh it with. They are read only in cmdUpdate_Click after a successful save,
    ''' and a list view left as Nothing skips the refresh.
    ''' </summary>
    Public objSupportCaseListView As ListView
    Public strSupportCaseEditFilter As String
    Public strSupportEditCaseGroupBy As String
    Public intSupportEditFolderID As Integer

    ''' <summary>
    ''' The combos are filled before any SelectedValue is set, so the current user id has a list
    ''' entry to select.
    ''' </summary>
    Private Sub frmSupportCaseEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        ListSupportCaseStatus(cboStatus)
        ListProductsCombo(cboProduct)
        ListUsernames(cboAssignedTo)
        ListUsernames(cboFoundBy)
        ListUsernames(cboEnteredBy)
        ' Accounts and contacts get the same hidden ID column and Name column.
        For Each objList As ListView In New ListView() {lvwAccounts, lvwContacts}
            objList.Columns.Add("ID", 0, HorizontalAlignment.Left)
            objList.Columns.Add("Name", 250, HorizontalAlignment.Left)
        Next
        lvwHistory.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwHistory.Columns.Add("Date Changed", 120, HorizontalAlignment.Left)
        lvwHistory.Columns.Add("Description", 450, HorizontalAlignment.Left)
        LoadSupportCaseCustomFields()
        ' A new case, with Tag 0 or Nothing, defaults the assigned, found-by and entered-by users
        ' to the current user, passing the id as a string.
        If Me.Tag = 0 Or Me.Tag Is Nothing Then
            cboAssignedTo.SelectedValue = frmMain.intCurrentUserID.ToString
            cboFoundBy.SelectedValue = frmMain.intCurrentUserID.ToString
            cboEnteredBy.SelectedValue = frmMain.intCurrentUserID.ToString
        End If
    End Sub

    Private Sub tabDetail_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles tabDetail.SelectedTabChanged
        ' An unsaved case has nothing linked to it yet.
        If Me.Tag = 0 Or Me.Tag Is Nothing Then Exit Sub
        Select Case e.Tab.Text
            Case "Accounts"
                SupportCaseAccountsListRefresh(lvwAccounts, "", Me.Tag)
            Case "Contacts"
                SupportCaseContactsListRefresh(lvwContacts, "", Me.Tag)
            Case "Custom Fields"
                LoadSupportCaseCustomFieldsData(Me.Tag)
            Case "History"
                SupportCaseHistoryListRefresh(lvwHistory, Me.Tag)
        End Select
    End Sub

    ''' <summary>
    ''' Linking needs a saved case id. The link form is given this list to refresh, a contact id of
    ''' 0 and the case id, so the link goes to this case.
    ''' </summary>
    Private Sub cmdLinkAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLinkAccount.Click
        If Me.Tag = 0 Or Me.Tag Is Nothing Then Exit Sub
        frmAccountsLink.objAccLinkRefreshListView = lvwAccounts
        frmAccountsLink.intContactID = 0
        frmAccountsLink.intCaseID = Me.Tag
        frmAccountsLink.Show()
        frmAccountsLink.Focus()
    End Sub

    Private Sub cmdLinkContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLinkContact.Click
        If Me.Tag = 0 Or Me.Tag Is Nothing Then Exit Sub
        frmContactsLink.objConLinkRefreshListView = lvwContacts
        frmContactsLink.intCaseID = Me.Tag
        frmContactsLink.Show()
        frmContactsLink.Focus()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim intResult As Integer
        Dim strErrStatus As String = ""

        ' The cases list joins status, product and assigned user, so a case needs all three.
        If txtSummary.Text = "" Or txtSummary.Text = " " Then strErrStatus = "Summary; "
        If cboStatus.Text = "" Then strErrStatus &= "Status; "
        If cboProduct.Text = "" Or cboProduct.Text = " " Then strErrStatus &= "Product; "
        If cboAssignedTo.Text = "" Or cboAssignedTo.Text = " " Then strErrStatus &= "Assigned To; "
        ' strErrStatus lists every missing field, so an empty summary and product give Required
        ' Fields: Summary; Product; and nothing is saved. Only an empty value or a single space
        ' counts as missing, and Status is checked only for empty.
        If strErrStatus > "" Then
            lblStatus.Text = "Required Fields: " & strErrStatus
            Exit Sub
        End If

        ' A new case is first checked for duplicates on its summary alone, and the user may choose
        ' to go ahead anyway.
        If Me.Tag = 0 Or Me.Tag Is Nothing Then
            Dim strDupData As String = frmMain.CustomerService.CheckCasesDuplicateData(txtSummary.Text)
            If strDupData > "" Then
                If MsgBox("Duplicate values have been found in the following field(s): " & vbCrLf & vbCrLf & strDupData & vbCrLf & vbCrLf & "Would you like to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Duplicate Values") = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            ' AddSupportCase returns the new case id, with 0 meaning failure. No custom field
            ' values are sent on add; only UpdateSupportCase receives them.
            intResult = frmMain.CustomerService.AddSupportCase(0, cboStatus.SelectedValue, txtResolution.RichText, "", txtSummary.Text, txtDescription.RichText, txtWorkaround.RichText, txtReproduce.RichText, Val(cboEnteredBy.SelectedValue), Val(cboFoundBy.SelectedValue), cboAssignedTo.SelectedValue, cboProduct.SelectedValue, 0)
            If intResult = 0 Then
                MsgBox("Item creation error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
                Exit Sub
            End If
            Me.Tag = intResult
        Else
            ' On update the custom fields are collected first and sent as one string along with
            ' the other values.
            Dim strCustomFields As String = UpdateSupportCaseCustomFieldsData(Me.Tag)
            ' Entered by and found by go through Val, turning the selected value into a number,
            ' while the other ids are passed as selected.
            intResult = frmMain.CustomerService.UpdateSupportCase(Me.Tag, 0, cboStatus.SelectedValue, txtResolution.RichText, "", txtSummary.Text, txtDescription.RichText, txtWorkaround.RichText, txtReproduce.RichText, Val(cboEnteredBy.SelectedValue), Val(cboFoundBy.SelectedValue), cboAssignedTo.SelectedValue, cboProduct.SelectedValue, 0, strCustomFields)
            If intResult = 0 Then
                MsgBox("Item update error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
                Exit Sub
            End If
        End If

        ' Either failure exits above and keeps the form open with its edits; only a successful
        ' save refreshes the opener's list and closes.
        If objSupportCaseListView IsNot Nothing Then
            SupportCaseListRefresh(objSupportCaseListView, strSupportEditCaseGroupBy, intSupportEditFolderID, strSupportCaseEditFilter)
        End If
        Me.Close()
    End Sub

End Class
