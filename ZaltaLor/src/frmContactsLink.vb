''' <summary>
''' Lets the user pick contacts from a filtered list and link each selected one to whichever
''' opportunity, account, support case or lead the calling form put in the public ID fields. The
''' caller sets those IDs, and optionally objConLinkRefreshListView, before the form is shown. Load
''' builds the columns and fills the list, and the filter combo reloads it when its value changes.
''' Linking calls the frmMain services, then refreshes the caller's list view and closes the form.
''' </summary>
Public Class frmContactsLink
    Public objConLinkRefreshListView As ListView

    Public intOppID As Integer
    Public intAccountID As Integer
    Public intCaseID As Integer
    Public intLeadID As Integer

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Builds the columns before any rows are loaded, so the refresh routine fills a list that
    ''' already has its layout.
    ''' </summary>
    Private Sub frmContactsLink_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        Me.frmContactsLink_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark

        Me.lvwContacts.View = View.Details
        ' This column has zero width, so it is hidden, but its text is what cmdLink_Click passes
        ' as the contact ID.
        Me.lvwContacts.Columns.Add("ID", 0, HorizontalAlignment.Left)
        Me.lvwContacts.Columns.Add("Account", 200, HorizontalAlignment.Left)
        Me.lvwContacts.Columns.Add("Title", 50, HorizontalAlignment.Left)
        Me.lvwContacts.Columns.Add("First Name", 150, HorizontalAlignment.Left)
        Me.lvwContacts.Columns.Add("Last Name", 150, HorizontalAlignment.Left)
        Me.lvwContacts.Columns.Add("Phone", 150, HorizontalAlignment.Left)
        Me.lvwContacts.Columns.Add("E-Mail", 200, HorizontalAlignment.Left)
        Me.lvwContacts.Columns.Add("State", 150, HorizontalAlignment.Left)
        Me.lvwContacts.Columns.Add("ZIP", 150, HorizontalAlignment.Left)
        Me.lvwContacts.Columns.Add("Date Created", 150, HorizontalAlignment.Left)

        ' The combo text is read here before SelectedIndex is set, so the list loads only if the
        ' combo already holds one of these two captions.
        Select Case Me.cboFilter.Text
            Case "My Contacts"
                modContacts.ContactsListRefresh(Me.lvwContacts, "", " and contacts.assignedto=" & frmMain.intCurrentUserID)
            Case "All Contacts"
                modContacts.ContactsListRefresh(Me.lvwContacts, "", "")
        End Select
        ' If selecting the first entry raises SelectedValueChanged, the list is loaded again by
        ' that handler.
        Me.cboFilter.SelectedIndex = 0
    End Sub

    Private Sub cmdLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLink.Click

        'check for selected item
        If Me.lvwContacts.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        If Me.lvwContacts.SelectedItems.Count >= 1 Then
            ' Each selected row is linked to every target whose ID is above zero, so a caller that
            ' sets two IDs gets two links per contact.
            For intCount = 0 To Me.lvwContacts.Items.Count - 1
                If Me.lvwContacts.Items.Item(intCount).Selected = True Then

                    If Me.intAccountID > 0 Then
                        frmMain.Contacts.LinkContact(Me.lvwContacts.Items(intCount).Text, Me.intAccountID)
                    End If

                    If Me.intOppID > 0 Then
                        frmMain.Sales.LinkOpportunity(Me.intOppID, 0, 0, Me.lvwContacts.Items(intCount).Text)
                    End If

                    If Me.intCaseID > 0 Then
                        frmMain.CustomerService.LinkSupportCase(Me.intCaseID, 0, Me.lvwContacts.Items(intCount).Text, 0)
                    End If

                    If Me.intLeadID > 0 Then
                        frmMain.Sales.LinkLead(Me.intLeadID, 0, Me.lvwContacts.Items(intCount).Text)
                    End If

                End If
            Next
        End If

        'check if object has been set by calling form
        If Me.objConLinkRefreshListView Is Nothing Then
            Me.Close()
            Exit Sub
        End If

        ' Only the first nonzero ID in this order (opportunity, account, case, lead) gets its list
        ' refreshed, because each branch closes the form and exits.
        If Me.intOppID > 0 Then
            modSales.OppContactsListRefresh(Me.objConLinkRefreshListView, Me.intOppID)
            Me.Close()
            Exit Sub
        End If

        If Me.intAccountID > 0 Then
            modAccounts.AccountContactsListRefresh(Me.objConLinkRefreshListView, "", Me.intAccountID)
            Me.Close()
            Exit Sub
        End If

        If Me.intCaseID > 0 Then
            modCustomerServices.SupportCaseContactsListRefresh(Me.objConLinkRefreshListView, "", Me.intCaseID)
            Me.Close()
            Exit Sub
        End If

        If Me.intLeadID > 0 Then
            modSales.LeadContactsListRefresh(Me.objConLinkRefreshListView, Me.intLeadID)
            Me.Close()
            Exit Sub
        End If

    End Sub

    Private Sub lvwContacts_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwContacts.ColumnClick

        Dim blnAlt As Boolean = False
        Dim objSorter As New SortClass

        ' The type is guessed from row 0, so an empty list throws and the empty Catch leaves the
        ' sort unchanged.
        Try

            objSorter.column = e.Column

            If IsNumeric(Me.lvwContacts.Items.Item(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                objSorter.SortType = 3
            ElseIf IsDate(Me.lvwContacts.Items.Item(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                objSorter.SortType = 2
            Else
                objSorter.SortType = 1
            End If

            ' Clicking column 3 sorts normally and stores 3. A second click sets AltSort and
            ' resets to -1, so a third click sorts normally again.
            If mIntSelectedCol = e.Column Then
                objSorter.AltSort = True
                mIntSelectedCol = -1
            Else
                mIntSelectedCol = e.Column
            End If
            Me.lvwContacts.ListViewItemSorter = objSorter
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' For user 7, "My Contacts" passes " and contacts.assignedto=7" as the extra condition. Any
    ''' other text leaves the list as it is.
    ''' </summary>
    Private Sub cboFilter_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFilter.SelectedValueChanged
        Select Case Me.cboFilter.Text
            Case "My Contacts"
                modContacts.ContactsListRefresh(Me.lvwContacts, "", " and contacts.assignedto=" & frmMain.intCurrentUserID)
            Case "All Contacts"
                modContacts.ContactsListRefresh(Me.lvwContacts, "", "")
        End Select
    End Sub

    ''' <summary>
    ''' Sends toolbar tools to the matching button handlers by key, so both routes run the same
    ''' code.
    ''' </summary>
    Private Sub editToolbar_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles editToolbar.ToolClick
        Select Case e.Tool.Key

            Case "Close"
                cmdClose_Click(sender, e)

            Case "Link"
                cmdLink_Click(sender, e)

        End Select
    End Sub

End Class
