''' <summary>
''' Shows accounts in a details list and links the ones the user selects to a contact, a support
''' case, or both. The caller sets intContactID or intCaseID, and optionally
''' objAccLinkRefreshListView, before showing the form. The filter combo decides whether only the
''' current user's accounts or all accounts are loaded. Clicking Link, or the toolbar's Link tool,
''' attaches each selected account, reloads the caller's list view and closes the form.
''' </summary>
Public Class frmAccountsLink

    ''' <summary>
    ''' The form reloads this list view after linking. If it is left Nothing, the form simply
    ''' closes.
    ''' </summary>
    Public objAccLinkRefreshListView As ListView

    ''' <summary>
    ''' A value above zero makes Link attach the selected accounts to this contact. intCaseID works
    ''' the same way for support cases.
    ''' </summary>
    Public intContactID As Integer
    Public intCaseID As Integer


    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmAccountsLink_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        Me.frmAccountsLink_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        lvwAccounts.View = View.Details
        ' The zero width hides this column, but cmdLink_Click reads each account's ID from it with
        ' CInt on the item text.
        Call lvwAccounts.Columns.Add("ID", 0, HorizontalAlignment.Left)
        Call lvwAccounts.Columns.Add("Category", 150, HorizontalAlignment.Left)
        Call lvwAccounts.Columns.Add("Account", 300, HorizontalAlignment.Left)
        Call lvwAccounts.Columns.Add("Phone", 150, HorizontalAlignment.Left)
        Call lvwAccounts.Columns.Add("Fax", 150, HorizontalAlignment.Left)
        Call lvwAccounts.Columns.Add("E-Mail", 250, HorizontalAlignment.Left)
        Call lvwAccounts.Columns.Add("Country", 250, HorizontalAlignment.Left)
        Call lvwAccounts.Columns.Add("State", 150, HorizontalAlignment.Left)
        Call lvwAccounts.Columns.Add("ZIP", 150, HorizontalAlignment.Left)
        Call lvwAccounts.Columns.Add("Type", 80, HorizontalAlignment.Left)
        Call lvwAccounts.Columns.Add("Date Created", 180, HorizontalAlignment.Left)


        Select Case cboFilter.Text
            Case "My Accounts"
                Call AccountsListRefresh(lvwAccounts, "", " and customers.assignedto=" & frmMain.intCurrentUserID)
            Case "All Accounts"
                Call AccountsListRefresh(lvwAccounts, "", "")
        End Select

        ' Changing the index raises SelectedValueChanged, so cboFilter_SelectedValueChanged loads
        ' the list for the chosen filter.
        cboFilter.SelectedIndex = 0
    End Sub

    Private Sub lvwAccounts_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwAccounts.ColumnClick

        Dim blnAltSort As Boolean = False

        Dim lvwColumnSorter As New SortClass

        Try

            lvwColumnSorter.column = e.Column

            ' The sort type comes from the first row only: numeric text gives 3, a date gives 2,
            ' and anything else gives 1. With no rows, Items(0) throws and the empty Catch leaves
            ' the order as it is.
            If IsNumeric(lvwAccounts.Items(0).SubItems(e.Column).Text.ToUpper.Trim) = True Then
                lvwColumnSorter.SortType = 3
            ElseIf IsDate(lvwAccounts.Items(0).SubItems(e.Column).Text.ToUpper.Trim) = True Then
                lvwColumnSorter.SortType = 2
            Else
                lvwColumnSorter.SortType = 1
            End If

            ' Clicking the same column again sorts in the alternate order and forgets the column.
            ' For example, clicking column 2 three times sorts normal, then alternate, then
            ' normal.
            If mIntSelectedCol = e.Column Then
                lvwColumnSorter.AltSort = True
                mIntSelectedCol = -1
            Else
                mIntSelectedCol = e.Column
            End If

            'Perform the sort with these new sort options.
            lvwAccounts.ListViewItemSorter = lvwColumnSorter


        Catch

        End Try

    End Sub
    Private Sub cmdLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLink.Click

        If lvwAccounts.SelectedItems.Count = 0 Then Exit Sub

        If lvwAccounts.SelectedItems.Count >= 1 Then

            For i As Integer = 0 To lvwAccounts.Items.Count - 1

                If lvwAccounts.Items(i).Selected = True Then

                    If intContactID > 0 Then
                        Call frmMain.Contacts.LinkContact(intContactID, CInt(lvwAccounts.Items(i).Text))
                    End If

                    If intCaseID > 0 Then
                        Call frmMain.CustomerService.LinkSupportCase(intCaseID, CInt(lvwAccounts.Items(i).Text), 0, 0)
                    End If

                End If

            Next

        End If


        ' The contact refresh is checked first, so when both IDs are set only the contact's
        ' accounts are reloaded.
        If objAccLinkRefreshListView Is Nothing Then
            Me.Close()
            Exit Sub
        End If

        If intContactID > 0 Then
            Call ContactAccountsListRefresh(objAccLinkRefreshListView, "", intContactID)
            Me.Close()
            Exit Sub
        End If

        If intCaseID > 0 Then
            Call SupportCaseAccountsListRefresh(objAccLinkRefreshListView, "", intCaseID)
            Me.Close()
        End If


    End Sub

    Private Sub cboFilter_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFilter.SelectedValueChanged


        ' My Accounts adds a condition that keeps only accounts assigned to the current user,
        ' while All Accounts adds none.
        Select Case cboFilter.Text
            Case "My Accounts"
                Call AccountsListRefresh(lvwAccounts, "", " and customers.assignedto=" & frmMain.intCurrentUserID)
            Case "All Accounts"
                Call AccountsListRefresh(lvwAccounts, "", "")
        End Select

    End Sub

    Private Sub editToolbar_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles editToolbar.ToolClick

        ' Toolbar keys are routed to the matching button handlers, and other keys are ignored.
        Select Case e.Tool.Key
            Case "Close"
                Call cmdClose_Click(sender, e)
            Case "Link"
                Call cmdLink_Click(sender, e)
        End Select

    End Sub
End Class
