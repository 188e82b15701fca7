''' <summary>
''' A dialog that lists contacts and links the one the user picks to an account, opportunity or lead
''' as a key contact in the role named by strType. The caller sets the public ID and type fields
''' before the form loads, because Load and the filter handler read them to choose which contacts to
''' list. cmdLink_Click turns the selected row's ID into one of five role IDs and saves it through
''' frmMain.Sales and frmMain.Contacts. For an opportunity or lead it then copies the contact's
''' details into the matching tab of the open edit form. Toolbar clicks and buttons run the same
''' close and link handlers.
''' </summary>
Public Class frmContactsSetKeyContacts

    Public objConLinkRefreshListView As ListView
    ''' <summary>
    ''' Zero means no lead, since every use tests for a value above zero; the same holds for
    ''' intOppID and intAccountID below. More than one may be set, and the link handler then saves a
    ''' link for each one.
    ''' </summary>
    Public intLeadID As Integer
    Public intOppID As Integer
    Public intAccountID As Integer
    ''' <summary>
    ''' Expected to be "PRI", "ECO", "TECH", "USER" or "COA". An empty value makes Link close the
    ''' form without saving, and any other value leaves every role ID at zero, so the save calls
    ''' receive only zeros for the contact.
    ''' </summary>
    Public strType As String

    ''' <summary>
    ''' Builds the list columns first, then fills the rows for the current filter text, and finally
    ''' selects the first filter entry.
    ''' </summary>
    Private Sub frmContactsSetKeyContacts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        frmContactsSetKeyContacts_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        'specify the target list and add some columns
        lvwContacts.View = View.Details
        ' Zero width hides the ID column, but its value is the item's Text, which cmdLink_Click
        ' reads as the contact ID.
        lvwContacts.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("Account", 200, HorizontalAlignment.Left) 'Intialize Columns.
        lvwContacts.Columns.Add("Title", 50, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("First Name", 150, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("Last Name", 150, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("Phone", 150, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("E-Mail", 200, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("State", 150, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("ZIP", 150, HorizontalAlignment.Left)
        lvwContacts.Columns.Add("Date Created", 150, HorizontalAlignment.Left)

        ' The filter text is read before SelectedIndex is set below, so this first fill uses
        ' whatever text the combo holds at load time.
        Select Case cboFilter.Text
            Case "Linked Contacts"
                ' Each positive ID starts its own refresh of the same list, running in lead,
                ' opportunity, account order.
                If intLeadID > 0 Then modSales.LeadContactsListRefresh(lvwContacts, intLeadID)
                If intOppID > 0 Then modSales.OppContactsListRefresh(lvwContacts, intOppID)
                If intAccountID > 0 Then modAccounts.AccountContactsListRefresh(lvwContacts, "", intAccountID)

            Case "My Contacts"
                ' The leading " and" shows this text is appended to an existing condition,
                ' narrowing the list to contacts assigned to the current user.
                modContacts.ContactsListRefresh(lvwContacts, "", " and contacts.assignedto=" & frmMain.intCurrentUserID)
            Case "All Contacts"
                modContacts.ContactsListRefresh(lvwContacts, "", "")
        End Select
        ' If this changes the selection, it raises cboFilter_SelectedValueChanged, which fills the
        ' list again for the first entry.
        cboFilter.SelectedIndex = 0
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    'link and close
    Private Sub cmdLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLink.Click

        ' With no row selected nothing is saved and the form stays open.
        If lvwContacts.SelectedItems.Count = 0 Then Exit Sub

        ' Only the variable matching strType gets a value, so each save call below gets one
        ' nonzero contact ID and zeros for the other roles. For example, strType "ECO" with a
        ' selected row whose ID text is "42" gives intEcoID = 42 and leaves the others at 0.
        Dim intEcoID As Integer = 0
        Dim intTechID As Integer = 0
        Dim intPriID As Integer = 0
        Dim intUserID As Integer = 0
        Dim intCoaID As Integer = 0

        If strType = "" Then Me.Close() : Exit Sub
        Select Case strType
            Case "PRI"
                ' The string converts implicitly to Integer. Text that is not a whole number
                ' raises a conversion error, which nothing here catches.
                intPriID = lvwContacts.SelectedItems(0).Text
            Case "ECO"
                intEcoID = lvwContacts.SelectedItems(0).Text
            Case "TECH"
                intTechID = lvwContacts.SelectedItems(0).Text
            Case "USER"
                intUserID = lvwContacts.SelectedItems(0).Text
            Case "COA"
                intCoaID = lvwContacts.SelectedItems(0).Text

        End Select
        ' Account link: the lead and opportunity arguments are zero. LinkContact then also ties
        ' the chosen contact to the account itself.
        If intAccountID > 0 Then
            frmMain.Sales.LinkKeyContacts(0, 0, Me.intAccountID, intPriID, intEcoID, intTechID, intUserID, intCoaID)
            Select Case strType
                Case "PRI"
                    frmMain.Contacts.LinkContact(intPriID, Me.intAccountID)
                Case "ECO"
                    frmMain.Contacts.LinkContact(intEcoID, Me.intAccountID)
                Case "TECH"
                    frmMain.Contacts.LinkContact(intTechID, Me.intAccountID)
                Case "USER"
                    frmMain.Contacts.LinkContact(intUserID, Me.intAccountID)
                Case "COA"
                    frmMain.Contacts.LinkContact(intCoaID, Me.intAccountID)

            End Select
        End If
        ' Opportunity link: the role's contact is also passed as the last argument to
        ' LinkOpportunity, with zeros for the two middle arguments.
        If intOppID > 0 Then
            frmMain.Sales.LinkKeyContacts(0, intOppID, 0, intPriID, intEcoID, intTechID, intUserID, intCoaID)
            Select Case strType
                Case "PRI"
                    frmMain.Sales.LinkOpportunity(Me.intOppID, 0, 0, intPriID)
                Case "ECO"
                    frmMain.Sales.LinkOpportunity(Me.intOppID, 0, 0, intEcoID)
                Case "TECH"
                    frmMain.Sales.LinkOpportunity(Me.intOppID, 0, 0, intTechID)
                Case "USER"
                    frmMain.Sales.LinkOpportunity(Me.intOppID, 0, 0, intUserID)
                Case "COA"
                    frmMain.Sales.LinkOpportunity(Me.intOppID, 0, 0, intCoaID)

            End Select
        End If
        ' Lead link, following the same pattern with LinkLead. Saving happens for every positive
        ' ID before any form is updated or closed.
        If intLeadID > 0 Then
            frmMain.Sales.LinkKeyContacts(intLeadID, 0, 0, intPriID, intEcoID, intTechID, intUserID, intCoaID)
            Select Case strType
                Case "PRI"
                    frmMain.Sales.LinkLead(Me.intLeadID, 0, intPriID)
                Case "ECO"
                    frmMain.Sales.LinkLead(Me.intLeadID, 0, intEcoID)
                Case "TECH"
                    frmMain.Sales.LinkLead(Me.intLeadID, 0, intTechID)
                Case "USER"
                    frmMain.Sales.LinkLead(Me.intLeadID, 0, intUserID)
                Case "COA"
                    frmMain.Sales.LinkLead(Me.intLeadID, 0, intCoaID)

            End Select
        End If

        ' Copies the new contact into the open opportunity edit form. The tab order is fixed: 0
        ' primary, 1 economic, 2 technical, 3 user, 4 coach. Only the block for the role in
        ' strType runs, because the other IDs are zero.
        If intOppID > 0 Then
            'opportunity
            If intPriID > 0 Then
                ' Fills the tab's name, e-mail, phone, fax and mobile boxes for the chosen
                ' contact.
                PreviewViewKeyContact(intPriID, _
                           frmSalesOppEdit.txtContactName, _
                             frmSalesOppEdit.txtEMail, _
                              frmSalesOppEdit.txtPhone, _
                              frmSalesOppEdit.txtFax, _
                               frmSalesOppEdit.txtMobile)
                ' The tab's Tag holds the linked contact ID for that role.
                frmSalesOppEdit.tabKeyContacts.Tabs(0).Tag = intPriID
                'refresh
                RefreshKeyContactsTab(frmSalesOppEdit.tabKeyContacts.Tabs(0).TabPage, _
                               frmSalesOppEdit.txtContactName, _
                               frmSalesOppEdit.txtEMail, _
                               frmSalesOppEdit.txtPhone, _
                               frmSalesOppEdit.txtFax, _
                               frmSalesOppEdit.txtMobile, frmSalesOppEdit.lblConPrimary, frmSalesOppEdit.lblCreateNewContact)
            End If
            ' Only the primary tab passes lblCreateNewContact to RefreshKeyContactsTab. This one
            ' and the later roles pass Nothing in that place.
            If intEcoID > 0 Then
                PreviewViewKeyContact(intEcoID, _
                          frmSalesOppEdit.txtEcoContactName, _
                            frmSalesOppEdit.txtEcoEMail, _
                             frmSalesOppEdit.txtEcoPhone, _
                             frmSalesOppEdit.txtEcoFax, _
                              frmSalesOppEdit.txtEcoMobile)
                frmSalesOppEdit.tabKeyContacts.Tabs(1).Tag = intEcoID
                'refresh
                RefreshKeyContactsTab(frmSalesOppEdit.tabKeyContacts.Tabs(1).TabPage, _
                               frmSalesOppEdit.txtEcoContactName, _
                               frmSalesOppEdit.txtEcoEMail, _
                               frmSalesOppEdit.txtEcoPhone, _
                               frmSalesOppEdit.txtEcoFax, _
                               frmSalesOppEdit.txtEcoMobile, frmSalesOppEdit.lblConEconomic, Nothing)
            End If
            If intTechID > 0 Then
                PreviewViewKeyContact(intTechID, _
                        frmSalesOppEdit.txtTechContactName, _
                          frmSalesOppEdit.txtTechEMail, _
                           frmSalesOppEdit.txtTechPhone, _
                           frmSalesOppEdit.txtTechFax, _
                            frmSalesOppEdit.txtTechMobile)
                frmSalesOppEdit.tabKeyContacts.Tabs(2).Tag = intTechID
                'refresh
                RefreshKeyContactsTab(frmSalesOppEdit.tabKeyContacts.Tabs(2).TabPage, _
                               frmSalesOppEdit.txtTechContactName, _
                               frmSalesOppEdit.txtTechEMail, _
                               frmSalesOppEdit.txtTechPhone, _
                               frmSalesOppEdit.txtTechFax, _
                               frmSalesOppEdit.txtTechMobile, frmSalesOppEdit.lblConTechnical, Nothing)
            End If
            If intUserID > 0 Then
                PreviewViewKeyContact(intUserID, _
                       frmSalesOppEdit.txtUserContactName, _
                         frmSalesOppEdit.txtUserEMail, _
                          frmSalesOppEdit.txtUserPhone, _
                          frmSalesOppEdit.txtUserFax, _
                           frmSalesOppEdit.txtUserMobile)
                frmSalesOppEdit.tabKeyContacts.Tabs(3).Tag = intUserID
                'refresh
                RefreshKeyContactsTab(frmSalesOppEdit.tabKeyContacts.Tabs(3).TabPage, _
                               frmSalesOppEdit.txtUserContactName, _
                               frmSalesOppEdit.txtUserEMail, _
                               frmSalesOppEdit.txtUserPhone, _
                               frmSalesOppEdit.txtUserFax, _
                               frmSalesOppEdit.txtUserMobile, frmSalesOppEdit.lblConUser, Nothing)
            End If
            If intCoaID > 0 Then
                PreviewViewKeyContact(intCoaID, _
                       frmSalesOppEdit.txtCoaContactName, _
                         frmSalesOppEdit.txtCoaEMail, _
                          frmSalesOppEdit.txtCoaPhone, _
                          frmSalesOppEdit.txtCoaFax, _
                           frmSalesOppEdit.txtCoaMobile)
                frmSalesOppEdit.tabKeyContacts.Tabs(4).Tag = intCoaID
                'refresh
                RefreshKeyContactsTab(frmSalesOppEdit.tabKeyContacts.Tabs(4).TabPage, _
                               frmSalesOppEdit.txtCoaContactName, _
                               frmSalesOppEdit.txtCoaEMail, _
                               frmSalesOppEdit.txtCoaPhone, _
                               frmSalesOppEdit.txtCoaFax, _
                               frmSalesOppEdit.txtCoaMobile, frmSalesOppEdit.lblConCoach, Nothing)
            End If
            ' Closing here means that when an opportunity and a lead are both set, the lead form
            ' is not updated, although the lead link was already saved above.
            Me.Close() : Exit Sub
        End If

        ' Accounts have no edit form to update. This exit also skips the lead update when an
        ' account and a lead are both set.
        If intAccountID > 0 Then
            'account
            Me.Close() : Exit Sub
        End If
        ' Copies the new contact into the open lead edit form, using the same tab order and
        ' controls as the opportunity form.
        If intLeadID > 0 Then
            'lead
            If intPriID > 0 Then
                PreviewViewKeyContact(intPriID, _
                            frmSalesLeadEdit.txtContactName, _
                              frmSalesLeadEdit.txtEMail, _
                               frmSalesLeadEdit.txtPhone, _
                               frmSalesLeadEdit.txtFax, _
                                frmSalesLeadEdit.txtMobile)
                frmSalesLeadEdit.tabKeyContacts.Tabs(0).Tag = intPriID
                'refresh
                RefreshKeyContactsTab(frmSalesLeadEdit.tabKeyContacts.Tabs(0).TabPage, _
                               frmSalesLeadEdit.txtContactName, _
                               frmSalesLeadEdit.txtEMail, _
                               frmSalesLeadEdit.txtPhone, _
                               frmSalesLeadEdit.txtFax, _
                               frmSalesLeadEdit.txtMobile, frmSalesLeadEdit.lblConPrimary, frmSalesLeadEdit.lblCreateNewContact)
            End If
            If intEcoID > 0 Then
                PreviewViewKeyContact(intEcoID, _
                           frmSalesLeadEdit.txtEcoContactName, _
                             frmSalesLeadEdit.txtEcoEMail, _
                              frmSalesLeadEdit.txtEcoPhone, _
                              frmSalesLeadEdit.txtEcoFax, _
                               frmSalesLeadEdit.txtEcoMobile)
                frmSalesLeadEdit.tabKeyContacts.Tabs(1).Tag = intEcoID
                'refresh
                RefreshKeyContactsTab(frmSalesLeadEdit.tabKeyContacts.Tabs(1).TabPage, _
                               frmSalesLeadEdit.txtEcoContactName, _
                               frmSalesLeadEdit.txtEcoEMail, _
                               frmSalesLeadEdit.txtEcoPhone, _
                               frmSalesLeadEdit.txtEcoFax, _
                               frmSalesLeadEdit.txtEcoMobile, frmSalesLeadEdit.lblConEconomic, Nothing)
            End If
            If intTechID > 0 Then
                PreviewViewKeyContact(intTechID, _
                      frmSalesLeadEdit.txtTechContactName, _
                        frmSalesLeadEdit.txtTechEMail, _
                         frmSalesLeadEdit.txtTechPhone, _
                         frmSalesLeadEdit.txtTechFax, _
                          frmSalesLeadEdit.txtTechMobile)
                frmSalesLeadEdit.tabKeyContacts.Tabs(2).Tag = intTechID
                'refresh
                RefreshKeyContactsTab(frmSalesLeadEdit.tabKeyContacts.Tabs(2).TabPage, _
                               frmSalesLeadEdit.txtTechContactName, _
                               frmSalesLeadEdit.txtTechEMail, _
                               frmSalesLeadEdit.txtTechPhone, _
                               frmSalesLeadEdit.txtTechFax, _
                               frmSalesLeadEdit.txtTechMobile, frmSalesLeadEdit.lblConTechnical, Nothing)
            End If
            If intUserID > 0 Then
                PreviewViewKeyContact(intUserID, _
                     frmSalesLeadEdit.txtUserContactName, _
                       frmSalesLeadEdit.txtUserEMail, _
                        frmSalesLeadEdit.txtUserPhone, _
                        frmSalesLeadEdit.txtUserFax, _
                         frmSalesLeadEdit.txtUserMobile)
                frmSalesLeadEdit.tabKeyContacts.Tabs(3).Tag = intUserID
                'refresh
                RefreshKeyContactsTab(frmSalesLeadEdit.tabKeyContacts.Tabs(3).TabPage, _
                               frmSalesLeadEdit.txtUserContactName, _
                               frmSalesLeadEdit.txtUserEMail, _
                               frmSalesLeadEdit.txtUserPhone, _
                               frmSalesLeadEdit.txtUserFax, _
                               frmSalesLeadEdit.txtUserMobile, frmSalesLeadEdit.lblConUser, Nothing)
            End If
            If intCoaID > 0 Then
                PreviewViewKeyContact(intCoaID, _
                     frmSalesLeadEdit.txtCoaContactName, _
                       frmSalesLeadEdit.txtCoaEMail, _
                        frmSalesLeadEdit.txtCoaPhone, _
                        frmSalesLeadEdit.txtCoaFax, _
                         frmSalesLeadEdit.txtCoaMobile)
                frmSalesLeadEdit.tabKeyContacts.Tabs(4).Tag = intCoaID
                'refresh
                RefreshKeyContactsTab(frmSalesLeadEdit.tabKeyContacts.Tabs(4).TabPage, _
                               frmSalesLeadEdit.txtCoaContactName, _
                               frmSalesLeadEdit.txtCoaEMail, _
                               frmSalesLeadEdit.txtCoaPhone, _
                               frmSalesLeadEdit.txtCoaFax, _
                               frmSalesLeadEdit.txtCoaMobile, frmSalesLeadEdit.lblConCoach, Nothing)
            End If
            ' If no ID is positive, none of these exits runs and the form stays open after Link.
            Me.Close() : Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Picks a sort type from the clicked column's value in the first row, so a non-numeric first
    ''' cell sorts the whole column as text.
    ''' </summary>
    Private Sub lvwContacts_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwContacts.ColumnClick

        Dim Reverse As Boolean = False
        Dim sorter As New SortClass
        Try
            sorter.column = e.Column
            ' The numeric test comes before the date test, so a ZIP such as "12345" gets type 3
            ' rather than being read as a date. With an empty list, Items(0) throws, the empty
            ' Catch swallows it, and no sort happens.
            If IsNumeric(lvwContacts.Items(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                sorter.SortType = 3
            ElseIf IsDate(lvwContacts.Items(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                sorter.SortType = 2
            Else
                sorter.SortType = 1
            End If

            ' The stored column toggles the order. A first click on column 3 stores 3 and sorts
            ' normally. A second click on column 3 sets AltSort and stores -1, so a third click
            ' sorts normally again.
            If mIntSelectedCol = e.Column Then         'if user clicks for the second time on the same column
                sorter.AltSort = True                   ' sort the list in the reverse order
                mIntSelectedCol = -1
            Else
                mIntSelectedCol = e.Column
            End If
            ' Assigning a sorter to ListViewItemSorter makes the ListView sort at once.
            lvwContacts.ListViewItemSorter = sorter    'assign the sorter to the listview

        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Refills the list whenever the filter changes, using the same cases as Load. It also runs
    ''' when Load sets SelectedIndex.
    ''' </summary>
    Private Sub cboFilter_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFilter.SelectedValueChanged

        Select Case cboFilter.Text
            Case "Linked Contacts"
                If intLeadID > 0 Then modSales.LeadContactsListRefresh(lvwContacts, intLeadID)
                If intOppID > 0 Then modSales.OppContactsListRefresh(lvwContacts, intOppID)
                If intAccountID > 0 Then modAccounts.AccountContactsListRefresh(lvwContacts, "", intAccountID)


            Case "My Contacts"
                modContacts.ContactsListRefresh(lvwContacts, "", " and contacts.assignedto=" & frmMain.intCurrentUserID)
            Case "All Contacts"
                modContacts.ContactsListRefresh(lvwContacts, "", "")
        End Select

    End Sub

    ''' <summary>
    ''' Sends the toolbar tool keys "Close" and "Link" to the button handlers and ignores any other
    ''' key. The handlers receive the toolbar's event arguments but do not use them.
    ''' </summary>
    Private Sub editToolbar_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles editToolbar.ToolClick
        Dim strItemName As String
        strItemName = CType(e, Infragistics.Win.UltraWinToolbars.ToolEventArgs).Tool.Key
        Select Case strItemName
            Case "Close"
                cmdClose_Click(sender, e)
            Case "Link"
                cmdLink_Click(sender, e)
        End Select
    End Sub
End Class
