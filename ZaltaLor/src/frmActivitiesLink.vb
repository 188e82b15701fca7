''' <summary>
''' Links the selected activities to the account, contact, lead or opportunity whose id the caller
''' set, then refreshes that record's activities list.
''' </summary>
Public Class frmActivitiesLink
    ''' <summary>
    ''' List to reload after linking; if it is left Nothing, links are still made but no list is
    ''' reloaded.
    ''' </summary>
    Public objActLinkRefreshListView As ListView
    ''' <summary>
    ''' All four ids go to LinkActivity for every selected activity. For the reload, the first id
    ''' above 0 in the order account, contact, lead, opportunity picks the loader.
    ''' </summary>
    Public intAccountID As Integer
    Public intContactID As Integer
    Public intLeadID As Integer
    Public intOppID As Integer

    Private Sub frmActivitiesLink_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        ' Width 0 hides the column; each row's Text is the activity id that cmdLink_Click reads
        ' with CInt.
        lvwActivities.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Type", 120, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Reference", 200, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Description", 300, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Due Date", 100, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Completed", 80, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Assigned To", 100, HorizontalAlignment.Left)
        lvwActivities.Columns.Add("Date Created", 100, HorizontalAlignment.Left)
        ' Setting the index raises SelectedIndexChanged, which loads the list.
        cboFilter.SelectedIndex = 0
    End Sub

    Private Sub cboFilter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFilter.SelectedIndexChanged
        ' "My Activities" passes a condition on the current user's id and no grouping. Any other
        ' text matches no case and leaves the list as it was.
        Select Case cboFilter.Text
            Case "My Activities"
                ActivitiesListRefresh(lvwActivities, "", "and activities.userid=" & frmMain.intCurrentUserID)
            Case "All Activities"
                ActivitiesListRefresh(lvwActivities, "", "")
        End Select
    End Sub

    Private Sub lvwActivities_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwActivities.ColumnClick
        SortListViewColumn(lvwActivities, e.Column)
    End Sub

    Private Sub cmdLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLink.Click
        ' With nothing selected, nothing is linked and the form stays open.
        If lvwActivities.SelectedItems.Count = 0 Then Exit Sub
        ' One LinkActivity call per selected row.
        For Each objItem As ListViewItem In lvwActivities.SelectedItems
            frmMain.Activities.LinkActivity(CInt(objItem.Text), intOppID, intLeadID, intAccountID, intContactID)
        Next
        ' Example: account 0 and contact 7 select ContactActivitiesListRefresh with 7. If all four
        ' ids are 0, no branch runs.
        If objActLinkRefreshListView IsNot Nothing Then
            If intAccountID > 0 Then
                AccountActivitiesListRefresh(objActLinkRefreshListView, intAccountID)
            ElseIf intContactID > 0 Then
                ContactActivitiesListRefresh(objActLinkRefreshListView, intContactID)
            ElseIf intLeadID > 0 Then
                LeadActivitiesListRefresh(objActLinkRefreshListView, intLeadID)
            ElseIf intOppID > 0 Then
                OppActivitiesListRefresh(objActLinkRefreshListView, intOppID)
            End If
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without linking anything.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
