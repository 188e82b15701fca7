Imports System.Windows.Forms.LinkLabel
Imports System.Data.SqlClient


Partial Public Class frmSalesOppEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates, saves the opportunity as new or updated, then refreshes the list it was opened
    ''' from and closes. Me.Tag holds the opportunity ID; 0 or Nothing means the record has not been
    ''' saved yet.
    ''' </summary>
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click

        Dim arrSplit() As String
        Dim intActive, intWon, intLost, intSuspended, intQualified As Integer
        Dim strSaleValue, strOppClosed, strSuspended As String
        Dim dtWonDate, dtLostDate, dtSuspendedDate As Date
        Dim intNewOppID As Integer
        Dim strDuplicateMessage As String

        '=================================================================
        'do some checking
        Dim strErrorText As String
        strErrorText = ""
        ' Only an empty name or a single space is rejected here. A name of two spaces passes.
        If txtOppName.Text = "" Or txtOppName.Text = " " Then
            strErrorText = "Opportunity Name; "
        End If
        If cboStatus.SelectedValue = 0 Then
            strErrorText = strErrorText & "Status; "
        End If
        ' Any non-empty text sorts after "", so this is true when either check failed. Both
        ' missing fields can appear in the same message.
        If strErrorText > "" Then
            strErrorText = "Required fields: " & strErrorText
            lblStatusMain.Text = strErrorText
            Exit Sub
        End If
        '=================================================================

        'convert active flags
        If chkActive.Checked = True Then
            intActive = 1
        Else
            intActive = 0
        End If

        'see if this is a won opportunity
        'convert boolean to SQL value
        If optWon.Checked = True Then
            ' The closed date is built as day/month/year with no zero padding. For example, the
            ' 5th day of the 3rd month gives "5/3/" followed by the four-digit year.
            strOppClosed = System.DateTime.Now.Day & "/" & System.DateTime.Now.Month & "/" & System.DateTime.Now.Year
            intWon = 1
        Else
            ' Only this branch resets strOppClosed to "". The lost and suspended branches leave it
            ' alone when unchecked, so this block must stay first.
            strOppClosed = ""
            intWon = 0
        End If

        'see if this is a lost opportunity
        'convert boolean to SQL value
        If optLost.Checked = True Then
            strOppClosed = System.DateTime.Now.Day & "/" & System.DateTime.Now.Month & "/" & System.DateTime.Now.Year
            intLost = 1
        Else
            intLost = 0
        End If

        'see if this is a suspended opportunity
        'convert boolean to SQL value
        If optSusp.Checked = True Then
            strOppClosed = System.DateTime.Now.Day & "/" & System.DateTime.Now.Month & "/" & System.DateTime.Now.Year
            intSuspended = 1
        Else
            intSuspended = 0
        End If

        'see if the sale value is supplied
        If txtSaleValue.Text = "" Then
            ' A blank value is sent as "0.00". Any other text is passed on unchanged and is not
            ' checked as a number.
            strSaleValue = "0.00"
        Else
            strSaleValue = txtSaleValue.Text
        End If

        'set the status to current if not set
        If cboStatus.SelectedValue = 0 Then
            cboStatus.SelectedValue = "1"
        End If

        'get expected close date and format it as day/month/year
        strSuspended = dtpCloseDate.Value.Day & "/" & dtpCloseDate.Value.Month & "/" & dtpCloseDate.Value.Year

        'if this is a new opp then do a dupe check
        If Me.Tag = 0 Or Me.Tag = Nothing Then

            'call the dupe check function
            strDuplicateMessage = frmMain.Sales.CheckOppsDuplicateData(txtOppName.Text, txtEMail.Text, txtPhone.Text, txtFax.Text, txtMobile.Text, txtOppReq.Text, txtContactName.Text)
            'if there is a record then give user a chance to opt out
            If strDuplicateMessage > "" Then
                ' Answering No leaves before anything is written, so no opportunity is created.
                If MsgBox("Duplicate values have been found in the following field(s): " & vbCrLf & vbCrLf & _
                strDuplicateMessage & vbCrLf & vbCrLf & "Would you like to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Duplicate Values") = vbNo Then Exit Sub
            End If
            'the add the record
            intNewOppID = frmMain.Sales.AddOpp(cboAssign.SelectedValue, txtOppName.Text, _
                                txtAddress.Text, cboCountry.Text, _
                                txtPhone.Text, txtFax.Text, txtMobile.Text, txtContactName.Text, _
                                txtEMail.Text, txtOppReq.Text, txtOppNotes.Text, intActive, intWon, intLost, intSuspended, strOppClosed, _
                                txtReason.Text, frmMain.intCurrentUserID, cboQualified.SelectedValue, 1, cboStatus.SelectedValue, _
                                txtClosePer.Text, txtRanking.Text, strSaleValue, _
                                cboSaleCurrency.Text, strSuspended, 0, intOppLeadID, intOppContactID, intOppAccountID, txtZIPCode.Text, txtState.Text)

            ' A returned ID of 0 means the add did not happen. Tag then stays unsaved, and the
            ' form stays open so the entered values are kept.
            If intNewOppID = 0 Then
                MsgBox("Item creation error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
                Exit Sub
            Else
                ' Storing the new ID in Tag marks the form as saved. Every attachment, activity,
                ' contact and lead handler tests Tag before it does anything.
                Me.Tag = intNewOppID
            End If
        Else
            '========================================================
            'process custom fields
            '========================================================
            Dim strError As String
            ' Custom fields are written before the main update. The string they return is passed
            ' to UpdateOpp as its strError argument.
            strError = modSales.UpdateOppCustomFieldsData(Me.Tag)
            '========================================================

            intNewOppID = frmMain.Sales.UpdateOpp(Me.Tag, cboAssign.SelectedValue, txtOppName.Text, _
                                       txtAddress.Text, cboCountry.Text, _
                                       txtPhone.Text, txtFax.Text, txtMobile.Text, txtContactName.Text, _
                                       txtEMail.Text, txtOppReq.Text, txtOppNotes.Text, intActive, intWon, intLost, intSuspended, strOppClosed, _
                                       txtReason.Text, frmMain.intCurrentUserID, cboQualified.SelectedValue, 1, cboStatus.SelectedValue, _
                                       txtClosePer.Text, txtRanking.Text, strSaleValue, _
                                       cboSaleCurrency.Text, strSuspended, 0, strError, txtZIPCode.Text, txtState.Text)
            ' UpdateOpp also returns 0 when it fails. The form then stays open.
            If intNewOppID = 0 Then
                MsgBox("Item update error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
                Exit Sub
            End If
        End If

        '==================================================================================
        'update the calling list view if required and close
        If objOppListView Is Nothing Then
            'user came from somewhere else then the item list view so just close
            Me.Close()
        ElseIf intOppContactID > 0 Then
            ' The contact ID is tested before the account ID. A form opened with both set
            ' refreshes as a contact list.
            ContactOppListRefresh(objOppListView, strOppEditGroupBy, intOppContactID)
            Me.Close()
        ElseIf intOppAccountID > 0 Then
            AccountOppListRefresh(objOppListView, strOppEditGroupBy, intOppAccountID)
            Me.Close()
        Else
            ' This is the general list, reloaded with the folder, filter and grouping it was
            ' showing when this form opened.
            OppListRefresh(objOppListView, strOppEditGroupBy, strOppEditFilter, Me.intOppEditFolderID)
            Me.Close()
        End If
        '=================================================================================

    End Sub

    Private Sub optSusp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSusp.CheckedChanged
        If optSusp.Checked = True Then
            lblStatusReason.Visible = True
            txtReason.Visible = True
        Else
            lblStatusReason.Visible = False
            ' Hiding the box does not clear txtReason. Its text is still sent when the opportunity
            ' is saved.
            txtReason.Visible = False
        End If
    End Sub

    Private Sub optLost_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLost.CheckedChanged
        If optLost.Checked = True Then
            lblStatusReason.Visible = True
            txtReason.Visible = True
        Else
            lblStatusReason.Visible = False
            txtReason.Visible = False
        End If
    End Sub

    Private Sub optWon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optWon.CheckedChanged
        If optWon.Checked = True Then
            lblStatusReason.Visible = True
            txtReason.Visible = True
        Else
            lblStatusReason.Visible = False
            txtReason.Visible = False
        End If
    End Sub

    Private Sub cmdAttachView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAttachView.Click

        'exit if not saved
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
        'exit if there are no items in list
        If lvwAttach.Items.Count = 0 Then Exit Sub
        'exit if no items selected
        If lvwAttach.SelectedItems.Count = 0 Then Exit Sub
        'pass to the progress viewer form
        frmAttachProgressViewer.strProgressTable = "oppertunities_attach"
        ' Column 0 holds the attachment ID, sub-item 3 the file name and sub-item 4 its size. All
        ' three are read from the first selected row.
        frmAttachProgressViewer.intProgressItemID = lvwAttach.SelectedItems(0).Text
        frmAttachProgressViewer.strAttachPath = frmMain.strTempFilePath
        frmAttachProgressViewer.strAttachName = lvwAttach.SelectedItems(0).SubItems(3).Text
        frmAttachProgressViewer.intAttachSize = lvwAttach.SelectedItems(0).SubItems(4).Text
        ' The attachment data is fetched here on the UI thread, before the background download
        ' starts.
        frmAttachProgressViewer.dsAttach = frmMain.AdminCustom.ExtractAttachment("oppertunities_attach", lvwAttach.SelectedItems(0).Text)
        frmAttachProgressViewer.BackgroundWorkerDownload.RunWorkerAsync()
    End Sub

    Private Sub lvwAttach_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwAttach.DoubleClick
        ' Double-click goes through the same checks as the View button.
        Call cmdAttachView_Click(sender, e)
    End Sub

    Private Sub cmdAddAttach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddAttach.Click

        'exit if not saved
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
        'load attachment add form and set the requirement attachment properties
        frmAttachEdit.objAttachEditListView = lvwAttach
        frmAttachEdit.strAttachDBTable = "oppertunities_attach"
        ' A new attachment is stored against this opportunity's ID. That is why the handler needs
        ' a saved record.
        frmAttachEdit.intAttachItemID = Me.Tag
        frmAttachEdit.Show()
    End Sub

    Private Sub cmdEditAttach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditAttach.Click

        'exit if not saved
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
        'exit if no items selected
        If lvwAttach.SelectedItems.Count = 0 Then Exit Sub
        'get the attachment item for editing
        LoadAttachmentForEdit(lvwAttach.SelectedItems(0).Text, Me.Tag, "oppertunities_attach", lvwAttach, "")
    End Sub

    Private Sub cmdDeleteAttach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteAttach.Click

        'exit if not saved
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
        'exit if no items selected
        If lvwAttach.SelectedItems.Count = 0 Then Exit Sub
        'ask the user for confirmation
        If MsgBox("Do you really want to delete the selected item(s)..?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete Item(s)") = vbYes Then
            ' Every selected attachment is deleted. The list is then reloaded from the
            ' table so it matches what is stored.
            For Each objAttachItem As ListViewItem In lvwAttach.SelectedItems
                frmMain.AdminCustom.DeleteAttachment("oppertunities_attach", objAttachItem.Text)
            Next
            ListAttachments("oppertunities_attach", Me.Tag, lvwAttach)
        End If
    End Sub

    Private Sub cmdAddAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddAct.Click
        Dim strMessage As String

        'exit if not saved
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
        'load the activities edit form and update the list view
        If frmMain.intEditViewMDI = 1 Then
            ' The MDI and maximize choices come from flags on the main form. They are applied
            ' before Show, so the child opens that way.
            frmActivitiesEdit.MdiParent = frmMain
        End If
        If frmMain.intEditViewMAX = 1 Then
            frmActivitiesEdit.WindowState = FormWindowState.Maximized
        End If
        frmActivitiesEdit.objActivitiesListView = lvwActivities
        ' The activity list refreshed by that form shows only uncompleted activities.
        frmActivitiesEdit.strActivitiesEditFilter = "and activities.completed=0"
        frmActivitiesEdit.intActOppID = Me.Tag
        'pre-load some information
        strMessage = vbCrLf & vbCrLf & vbCrLf & "Opportunity: " & txtOppName.Text & vbCrLf & "Contact: " & txtContactName.Text & _
                    vbCrLf & "Phone: " & txtPhone.Text & vbCrLf & "Fax: " & txtFax.Text & vbCrLf & "Mobile: " & txtMobile.Text & vbCrLf
        ' The three leading line breaks leave empty lines above the copied opportunity and contact
        ' details.
        frmActivitiesEdit.txtDescription.Text = strMessage
        frmActivitiesEdit.txtReference.Text = txtOppName.Text
        frmActivitiesEdit.Show()
        frmActivitiesEdit.Focus()
    End Sub

    Private Sub cmdEditAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditAct.Click

        'exit if not saved
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
        'exit if there are no items selected
        If lvwActivities.SelectedItems.Count = 0 Then Exit Sub
        'load the selected activity
        LoadActivityForEdit(lvwActivities.SelectedItems(0).Text, lvwActivities, " and activities.completed=0", Me.Tag, 0, 0, 0, "", 0)

    End Sub

    Private Sub cmdViewAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewAct.Click
        Call cmdEditAct_Click(sender, e)
    End Sub

    Private Sub lvwActivities_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwActivities.DoubleClick
        Call cmdEditAct_Click(sender, e)
    End Sub

    Private Sub cmdDeleteAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteAct.Click

        'exit if not saved
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
        'exit if there are no items selected
        If lvwActivities.SelectedItems.Count = 0 Then Exit Sub
        'remove the link
        frmMain.Activities.DeleteActivityLink(lvwActivities.SelectedItems(0).Text, Me.Tag, 0, 0, 0)
        'update opp activity list
        OppActivitiesListRefresh(lvwActivities, Me.Tag)
    End Sub

    Private Sub cmdLinkAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLinkAct.Click

        'exit if not saved
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
        'load the activities link form and update the list view
        If frmMain.intEditViewMDI = 1 Then
            frmActivitiesLink.MdiParent = frmMain
        End If
        If frmMain.intEditViewMAX = 1 Then
            frmActivitiesLink.WindowState = FormWindowState.Maximized
        End If
        frmActivitiesLink.objActLinkRefreshListView = lvwActivities
        frmActivitiesLink.intOppID = Me.Tag
        frmActivitiesLink.Show()
        frmActivitiesLink.Focus()
    End Sub

    Private Sub cmdAddContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddContact.Click

        'exit if not saved
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
        'add new contact
        If frmMain.intEditViewMDI = 1 Then
            frmContactsEdit.MdiParent = frmMain
        End If
        If frmMain.intEditViewMAX = 1 Then
            frmContactsEdit.WindowState = FormWindowState.Maximized
        End If
        frmContactsEdit.objContactsListView = lvwContacts
        frmContactsEdit.strContactsEditFilter = ""
        frmContactsEdit.strContactsEditGroupBy = ""
        frmContactsEdit.intConOppID = Me.Tag
        frmContactsEdit.Show()
        frmContactsEdit.Focus()
    End Sub

    Private Sub cmdEditContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditContact.Click

        'exit if not saved
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
        'exit if no items selected
        If lvwContacts.SelectedItems.Count = 0 Then Exit Sub
        'show the clicked item
        LoadContactForEdit(lvwContacts.SelectedItems(0).Text, lvwContacts, "", "", 0, Me.Tag, 0, 0)
    End Sub

    Private Sub cmdDeleteContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteContact.Click

        'exit if not saved
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
        'remove contact link to requirement
        If lvwContacts.SelectedItems.Count = 0 Then Exit Sub
        ' DeleteOpportunityLink takes the contact ID in its fourth position. The lead delete below
        ' uses the second position, and unused positions are 0.
        frmMain.Sales.DeleteOpportunityLink(Me.Tag, 0, 0, lvwContacts.SelectedItems(0).Text)
        ' The list is reloaded rather than the row removed, so it shows exactly what remains
        ' linked.
        OppContactsListRefresh(lvwContacts, Me.Tag)
    End Sub

    Private Sub cmdLinkContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLinkContact.Click

        'exit if not saved
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
        'load the contacts link form and update the list view
        If frmMain.intEditViewMDI = 1 Then
            frmContactsLink.MdiParent = frmMain
        End If
        If frmMain.intEditViewMAX = 1 Then
            frmContactsLink.WindowState = FormWindowState.Maximized
        End If
        frmContactsLink.objConLinkRefreshListView = lvwContacts
        frmContactsLink.intOppID = Me.Tag
        frmContactsLink.Show()
        frmContactsLink.Focus()
    End Sub

    Private Sub cmdViewContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewContact.Click
        Call cmdEditContact_Click(sender, e)
    End Sub

    Private Sub lvwContacts_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwContacts.DoubleClick
        Call cmdEditContact_Click(sender, e)
    End Sub

    Private Sub cmdAddLead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddLead.Click

        'exit if not saved
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
        'add new lead
        If frmMain.intEditViewMDI = 1 Then
            frmSalesLeadEdit.MdiParent = frmMain
        End If
        If frmMain.intEditViewMAX = 1 Then
            frmSalesLeadEdit.WindowState = FormWindowState.Maximized
        End If
        frmSalesLeadEdit.objLeadListView = lvwLeads
        frmSalesLeadEdit.strLeadEditFilter = ""
        frmSalesLeadEdit.strLeadEditGroupBy = ""
        frmSalesLeadEdit.intLeadOppID = Me.Tag
        frmSalesLeadEdit.Show()
        frmSalesLeadEdit.Focus()
    End Sub

    Private Sub cmdEditLead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditLead.Click

        'exit if no items selected
        If lvwLeads.SelectedItems.Count = 0 Then Exit Sub
        'show the clicked item
        LoadLeadForEdit(lvwLeads.SelectedItems(0).Text, lvwLeads, "", "", Me.Tag, 0)

    End Sub

    Private Sub cmdDeleteLead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteLead.Click


        'exit if not saved
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
        'remove lead link to requirement
        If lvwLeads.SelectedItems.Count = 0 Then Exit Sub
        frmMain.Sales.DeleteOpportunityLink(Me.Tag, lvwLeads.SelectedItems(0).Text, 0, 0)
        OppLeadsListRefresh(lvwLeads, Me.Tag)
    End Sub

    Private Sub cmdLinkLead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLinkLead.Click

        'exit if not saved
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
        'load the leads link form and update the list view
        If frmMain.intEditViewMDI = 1 Then
            frmSalesLeadLink.MdiParent = frmMain
        End If
        If frmMain.intEditViewMAX = 1 Then
            frmSalesLeadLink.WindowState = FormWindowState.Maximized
        End If
        frmSalesLeadLink.objLeadLinkRefreshListView = lvwLeads
        frmSalesLeadLink.intOppID = Me.Tag
        frmSalesLeadLink.Show()
        frmSalesLeadLink.Focus()

    End Sub

    Private Sub cmdViewLead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewLead.Click
        Call cmdEditLead_Click(sender, e)
    End Sub

    Private Sub lvwLeads_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwLeads.DoubleClick
        Call cmdEditLead_Click(sender, e)
    End Sub

    Private Sub lblClearStatus_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblClearStatus.LinkClicked

        ' With all three cleared, the next save sends won, lost and suspended as 0 and an empty
        ' closed date.
        optWon.Checked = False
        optLost.Checked = False
        optSusp.Checked = False
    End Sub

End Class
