' Sets up and browses an opportunity edit form. On load it builds the columns of the four detail
' list views, fills the dropdowns, applies the default assignee, active flag and country, and
' disables child-record buttons where the user's permission flags in frmMain are 0. Close asks
' whether to save and either hands off to the update handler or closes at once. Next and Previous
' move one row through the shared opportunity list view, reload that opportunity through
' LoadOppForEdit, then refresh only the detail tab now showing, chosen by the tab's Tag and the ID
' held in Me.Tag. Any exception while browsing is swallowed, so stepping past either end of the
' list shows no error.
Partial Public Class frmSalesOppEdit
    Inherits System.Windows.Forms.Form

    Private WithEvents lblStatusMain As Infragistics.Win.Misc.UltraLabel

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click

        Dim Result As MsgBoxResult

        Const Title = "Save Changes"

        ' MsgBoxStyle flags are combined by adding them. On Yes the form is not closed here, so
        ' whether it closes then depends on cmdUpdate_Click.
        Result = MsgBox("Would you like to save any changes?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Title)

        If Result = MsgBoxResult.Yes Then

            ' The same sender and event arguments are passed on so the update runs exactly as if
            ' its own button had been clicked.
            cmdUpdate_Click(sender, e)

        Else

            Me.Close()

        End If


    End Sub

    Private Sub frmSalesOppEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The form and its fill panel get the same colour so no seam shows between them.
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark

        frmSalesOppEdit_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark

        ' The column headings are added before any list refresh can run, because rows are added in
        ' this column order.
        LoadAttachHeading()
        LoadActivitiesHeading()
        LoadContactsHeading()
        LoadLeadsHeading()

        ListCountries(cboCountry)
        ListUsernames(cboAssign)
        ListUsernames(cboQualified)
        ListCurrency(cboSaleCurrency)
        ListOppStatus(cboStatus)

        ' This must come after ListUsernames has filled the combo, or there is no item whose value
        ' can match the current user's ID string.
        cboAssign.SelectedValue = frmMain.intCurrentUserID.ToString

        cboQualified.SelectedValue = frmMain.intCurrentUserID.ToString

        ' Custom fields are built after the standard dropdowns. Their data is only loaded later,
        ' per opportunity, through LoadOppCustomFieldsData.
        LoadOppCustomFields()

        ' if the user doesn't have permissions to add opportunity activities
        If frmMain.ItemPermission(7) = 0 Then
            cmdAddAct.Enabled = False
            cmdLinkAct.Enabled = False

        End If

        ' if the user doesn't have permissions to view or edit opportunity activities
        If frmMain.ItemPermission(8) = 0 Then
            cmdEditAct.Enabled = False
            cmdViewAct.Enabled = False
        End If

        ' if the user doesn't have permissions to delete opportunity activities
        If frmMain.ItemPermission(9) = 0 Then
            cmdDeleteAct.Enabled = False
        End If

        ' if the user doesn't have permissions to add contacts
        If frmMain.ItemPermission(14) = 0 Then
            cmdAddContact.Enabled = False
        End If

        ' if the user doesn't have permissions to view or edit contacts
        If frmMain.ItemPermission(15) = 0 Then
            cmdEditContact.Enabled = False
            cmdViewContact.Enabled = False
        End If

        ' if the user doesn't have permissions to link or delete contacts
        If frmMain.ItemPermission(74) = 0 Then
            cmdLinkContact.Enabled = False
            cmdDeleteContact.Enabled = False
        End If

        ' if the user doesn't have permissions to add leads
        If frmMain.ItemPermission(25) = 0 Then
            cmdAddLead.Enabled = False
        End If

        ' if the user doesn't have permissions to view or edit leads
        If frmMain.ItemPermission(26) = 0 Then
            cmdEditLead.Enabled = False
            cmdViewLead.Enabled = False
        End If

        ' if the user doesn't have permissions to link or delete leads
        If frmMain.ItemPermission(76) = 0 Then
            cmdLinkLead.Enabled = False
            cmdDeleteLead.Enabled = False
        End If

        ' Only a default of exactly 1 ticks Active. Any other value, including 0, leaves it
        ' unticked.
        If frmMain.intDEFOPPActive = 1 Then
            chkActive.Checked = True
        Else
            chkActive.Checked = False
        End If

        ' Setting Text rather than SelectedValue matches the default against the country names
        ' shown in the combo.
        cboCountry.Text = frmMain.strDEFOPPCountry

    End Sub

    ' Load the listview headings
    Private Sub LoadLeadsHeading()

        ' Lead listview Object
        lvwLeads.View = View.Details

        ' The zero-width first column keeps the record ID as each item's Text while hiding it from
        ' the user. The same layout is used in all four heading routines.
        lvwLeads.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwLeads.Columns.Add("Lead Name", 150, HorizontalAlignment.Left)
        lvwLeads.Columns.Add("Assigned To", 150, HorizontalAlignment.Left)
        lvwLeads.Columns.Add("Phone", 100, HorizontalAlignment.Left)
        lvwLeads.Columns.Add("E-Mail", 200, HorizontalAlignment.Left)
        lvwLeads.Columns.Add("Requirments", 150, HorizontalAlignment.Left)
        lvwLeads.Columns.Add("Country", 100, HorizontalAlignment.Left)
        lvwLeads.Columns.Add("Date Created", 100, HorizontalAlignment.Left)

    End Sub

    ' Load the listview headings
    Private Sub LoadContactsHeading()

        ' Contact listview Object
        lvwContacts.View = View.Details

        lvwContacts.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("Account", 200, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("Title", 50, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("First Name", 150, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("Last Name", 150, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("Phone", 150, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("E-Mail", 200, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("Date Created", 150, HorizontalAlignment.Left)

    End Sub

    ' Load the listview headings
    Private Sub LoadActivitiesHeading()

        ' Activity listview Object
        lvwActivities.View = View.Details

        lvwActivities.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Type", 150, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Reference", 150, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Description", 400, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Due Date", 100, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Completed", 80, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Assigned To", 80, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Date Created", 100, HorizontalAlignment.Left)

    End Sub

    ' Load the listview headings
    Private Sub LoadAttachHeading()

        ' Attachment listview Object
        lvwAttach.View = View.Details

        lvwAttach.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwAttach.Columns.Add("Description", 150, HorizontalAlignment.Left)
        lvwAttach.Columns.Add("Category", 120, HorizontalAlignment.Left)
        lvwAttach.Columns.Add("File Name", 150, HorizontalAlignment.Left)
        lvwAttach.Columns.Add("File Size", 100, HorizontalAlignment.Left)

    End Sub

    ''' <summary>
    ''' Moves to the following opportunity. The target row is found either from the current
    ''' selection or, if nothing is selected, from the ID stored in Me.Tag.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click

        Dim intCount As Integer

        Try

            ' With no selection, the row whose Text equals Me.Tag is found and the row after it is
            ' selected. For example, with IDs 12, 15 and 20 and Me.Tag = 15, row 20 is selected.
            ' If Me.Tag is 20, Item(3) is out of range and the catch below ends the click with
            ' nothing changed.
            If objOppListView.SelectedItems.Count = 0 Then

                For intCount = 0 To (objOppListView.Items.Count - 1)

                    If objOppListView.Items.Item(intCount).Text = Me.Tag Then

                        objOppListView.Items.Item(intCount + 1).Selected = True
                        Exit For

                    End If

                Next

            Else

                ' Only the first selected row is moved. If it is the last row, it is deselected
                ' before the out-of-range access fails, so the list is left without a selection
                ' and the next click falls back to the Me.Tag search above.
                For intCount = 0 To (objOppListView.Items.Count - 1)

                    If objOppListView.Items.Item(intCount).Selected = True Then

                        objOppListView.Items.Item(intCount).Selected = False
                        objOppListView.Items.Item(intCount + 1).Selected = True
                        Exit For

                    End If

                Next

            End If

            ' Load the selected opportunity into the screen
            LoadOppForEdit(objOppListView.SelectedItems.Item(0).Text, objOppListView, strOppEditGroupBy, strOppEditFilter, intOppContactID, intOppAccountID, intOppEditFolderID)

            ' Only the tab on screen is refreshed. Tags not listed here match no case and reload
            ' nothing more. Me.Tag is read after LoadOppForEdit has returned.
            Select Case tabDetail.SelectedTab.Tag

                Case "Activities" ' List all activities associated with opportunity

                    ' The Or Nothing term converts to False, so this is a test of Me.Tag = 0.
                    ' Under late binding an unset Tag (Nothing) also compares equal to 0. Either
                    ' way no child list is queried for a record with no ID.
                    If Me.Tag = 0 Or Nothing Then
                        Exit Sub
                    Else
                        OppActivitiesListRefresh(lvwActivities, Me.Tag)
                    End If

                Case "Attachments"

                    If Me.Tag = 0 Or Nothing Then
                        Exit Sub
                    Else
                        ' List all attachments associated with opportunity
                        ListAttachments("oppertunities_attach", Me.Tag, lvwAttach)
                    End If

                Case "Contacts"

                    If Me.Tag = 0 Or Nothing Then
                        Exit Sub
                    Else
                        OppContactsListRefresh(lvwContacts, Me.Tag)
                    End If

                ' Leads, like contacts, are listed through their own refresh routine, using the ID
                ' held in Me.Tag.
                Case "Leads"

                    If Me.Tag = 0 Or Nothing Then
                        Exit Sub
                    Else
                        OppLeadsListRefresh(lvwLeads, Me.Tag)
                    End If

                Case "Custom Fields"

                    ' Custom field values are reloaded only when that tab is visible. Their
                    ' controls were created once, in the Load handler.
                    If Me.Tag = 0 Or Nothing Then
                        Exit Sub
                    Else
                        LoadOppCustomFieldsData(Me.Tag)
                    End If

            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Mirrors cmdNext_Click with the row offset -1, and refreshes the detail tabs in the same way.
    ''' </summary>
    Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
        Dim intCount As Integer

        Try

            ' From the first row, or with Me.Tag matching row 0, Item(-1) throws. The catch
            ' swallows it, so Previous does nothing at the top of the list.
            If objOppListView.SelectedItems.Count = 0 Then

                For intCount = 0 To (objOppListView.Items.Count - 1)

                    If objOppListView.Items.Item(intCount).Text = Me.Tag Then

                        objOppListView.Items.Item(intCount - 1).Selected = True
                        Exit For

                    End If

                Next

            Else

                ' As in cmdNext_Click, the current row is deselected before its neighbour is
                ' reached. At row 0 this leaves the list with no selection.
                For intCount = 0 To (objOppListView.Items.Count - 1)

                    If objOppListView.Items.Item(intCount).Selected = True Then

                        objOppListView.Items.Item(intCount).Selected = False
                        objOppListView.Items.Item(intCount - 1).Selected = True
                        Exit For

                    End If

                Next

            End If

            ' Load the selected opportunity into the screen
            LoadOppForEdit(objOppListView.SelectedItems.Item(0).Text, objOppListView, strOppEditGroupBy, strOppEditFilter, intOppContactID, intOppAccountID, intOppEditFolderID)

            ' The refresh cases repeat those in cmdNext_Click. A change to either handler's tab
            ' handling has to be made in both.
            Select Case tabDetail.SelectedTab.Tag

                Case "Activities" ' List all activities associated with opportunity

                    ' This reduces to Me.Tag = 0, which also catches an unset Tag, so no child
                    ' records are fetched for an opportunity without an ID.
                    If Me.Tag = 0 Or Nothing Then
                        Exit Sub
                    Else
                        OppActivitiesListRefresh(lvwActivities, Me.Tag)
                    End If

                Case "Attachments"

                    If Me.Tag = 0 Or Nothing Then
                        Exit Sub
                    Else
                        ' List all attachments associated with opportunity
                        ListAttachments("oppertunities_attach", Me.Tag, lvwAttach)
                    End If

                Case "Contacts"

                    If Me.Tag = 0 Or Nothing Then
                        Exit Sub
                    Else
                        OppContactsListRefresh(lvwContacts, Me.Tag)
                    End If

                Case "Leads"

                    If Me.Tag = 0 Or Nothing Then
                        Exit Sub
                    Else
                        OppLeadsListRefresh(lvwLeads, Me.Tag)
                    End If

                Case "Custom Fields"

                    If Me.Tag = 0 Or Nothing Then
                        Exit Sub
                    Else
                        LoadOppCustomFieldsData(Me.Tag)
                    End If

            End Select

        Catch ex As Exception

        End Try

    End Sub


End Class
