''' <summary>
''' A form that lists active opportunities and links the ones the user selects to a lead, account or
''' contact. The caller sets the three ID fields, and optionally the list view to refresh, before
''' showing the form. On load, and again whenever the filter combo changes, the list is filled with
''' either the current user's opportunities or all of them. Linking passes every selected row's
''' hidden ID to frmMain.Sales.LinkOpportunity. It then refreshes the caller's account or contact
''' list if one was supplied, and closes the form.
''' </summary>
Public Class frmSalesOppLink

    ''' <summary>
    ''' The list view on the calling form to refresh after linking; if it is Nothing, the form just
    ''' closes.
    ''' </summary>
    Public objOppLinkRefreshListView As System.Windows.Forms.ListView
    ''' <summary>
    ''' All three IDs go to each LinkOpportunity call, and the first positive one, checked as lead,
    ''' then account, then contact, picks the refresh.
    ''' </summary>
    Public intLeadID As Integer
    Public intAccountID As Integer
    Public intContactID As Integer

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click

        Me.Close()

    End Sub

    Private Sub cmdLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLink.Click

        'ensure that a listview item is selected before letting this function continue running
        If lvwOpp.SelectedItems.Count = 0 Then Return

        'Loop through all items
        If lvwOpp.SelectedItems.Count >= 1 Then
            Dim i As Integer
            For i = 0 To lvwOpp.Items.Count - 1
                If lvwOpp.Items.Item(i).Selected = True Then
                    ' The item text is the zero-width "ID" column added on load, so CInt fails if
                    ' a row's first column is not numeric.
                    frmMain.Sales.LinkOpportunity(CInt(lvwOpp.Items(i).Text), intLeadID, intAccountID, intContactID)
                End If
            Next
        End If

        If objOppLinkRefreshListView Is Nothing Then Me.Close() : Exit Sub

        ' A lead link never refreshes the list view, even when one was supplied.
        If intLeadID > 0 Then
            Me.Close() : Exit Sub
        ElseIf intAccountID > 0 Then
            AccountOppListRefresh(objOppLinkRefreshListView, "", intAccountID)
            Me.Close() : Exit Sub
        ElseIf intContactID > 0 Then
            ContactOppListRefresh(objOppLinkRefreshListView, "", intContactID)
            Me.Close() : Exit Sub
        End If

    End Sub

    Private Sub frmSalesOppLink_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        frmSalesOppLink_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark

        lvwOpp.View = View.Details
        ' A width of 0 hides the ID from the user, while cmdLink_Click still reads it as the item
        ' text.
        lvwOpp.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwOpp.Columns.Add("Status", 150, HorizontalAlignment.Left)
        lvwOpp.Columns.Add("Name", 150, HorizontalAlignment.Left)
        lvwOpp.Columns.Add("Assigned To", 150, HorizontalAlignment.Left)
        lvwOpp.Columns.Add("Value", 100, HorizontalAlignment.Left)
        lvwOpp.Columns.Add("Ranking", 80, HorizontalAlignment.Left)
        lvwOpp.Columns.Add("% Close", 80, HorizontalAlignment.Left)
        lvwOpp.Columns.Add("E-Mail", 200, HorizontalAlignment.Left)
        lvwOpp.Columns.Add("Country", 100, HorizontalAlignment.Left)
        lvwOpp.Columns.Add("State", 150, HorizontalAlignment.Left)
        lvwOpp.Columns.Add("ZIP", 150, HorizontalAlignment.Left)
        lvwOpp.Columns.Add("Date Created", 100, HorizontalAlignment.Left)

        ' A filter text that matches neither case loads nothing here; the SelectedValueChanged
        ' handler runs the same two queries.
        Select Case cboFilter.Text
            Case "My Opportunities"
                ' The current user's ID is concatenated into the filter, giving e.g. "...
                ' assignedto=7" for user 7.
                OppListRefresh(lvwOpp, "", " oppertunities.isactive=1 and oppertunities.assignedto=" & frmMain.intCurrentUserID, 0)
            Case "All Opportunities"
                OppListRefresh(lvwOpp, "", " oppertunities.isactive=1", 0)
        End Select
        cboFilter.SelectedIndex = 0

    End Sub

    Private Sub lvwOpp_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwOpp.ColumnClick

        'Declare variables
        Dim blnItemsLabel As Boolean = False
        Dim objSort As New SortClass
        Try
            'Set the ListViewItemSorter property to a new ListViewItemComparer
            'object. Setting this property immediately sorts the
            'ListView using the ListViewItemComparer object.
            objSort.column = e.Column()

            ' The sort type comes from the first row only: "12.5" gives 3, a date-like text that
            ' is not numeric gives 2, and anything else gives 1. An empty list makes Items(0)
            ' throw, which the empty Catch swallows, so nothing is sorted.
            If IsNumeric(lvwOpp.Items(0).SubItems(e.Column).Text.ToUpper.Trim) = True Then
                objSort.SortType = 3
            ElseIf IsDate(lvwOpp.Items(0).SubItems(e.Column).Text.ToUpper.Trim) = True Then
                objSort.SortType = 2
            Else
                objSort.SortType = 1
            End If

            'compare current column number with the one selected before if any
            If mIntSelectedCol = e.Column Then
                ' A second click on the same column sorts the other way and resets the stored
                ' column to -1, so a third click sorts normally again.
                objSort.AltSort = True
                mIntSelectedCol = -1
            Else
                mIntSelectedCol = e.Column
            End If

            lvwOpp.ListViewItemSorter = objSort
        Catch
        End Try

    End Sub

    Private Sub cboFilter_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFilter.SelectedValueChanged

        Select Case cboFilter.Text
            Case "My Opportunities"
                OppListRefresh(lvwOpp, "", " oppertunities.isactive=1 and oppertunities.assignedto=" & frmMain.intCurrentUserID, 0)
            Case "All Opportunities"
                OppListRefresh(lvwOpp, "", " oppertunities.isactive=1", 0)
        End Select

    End Sub

    Private Sub editToolbar_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles editToolbar.ToolClick

        'Test which tool was triggered
        Select Case e.Tool.Key
            ' Toolbar keys are routed to the button handlers; any other key is ignored.
            Case "Close" : Me.cmdClose_Click(sender, e) : Exit Sub
            Case "Link" : Me.cmdLink_Click(sender, e) : Exit Sub
        End Select

    End Sub

End Class
