' A dialog that lists active leads, either those assigned to the current user or all of them, and
' links the selected leads to one opportunity. The caller sets intOppID, and optionally
' objLeadLinkRefreshListView, before showing the form. Link passes each selected lead to
' frmMain.Sales.LinkOpportunity, reloads the caller's list through OppLeadsListRefresh and closes.
' Column clicks install a sorter whose type is taken from the first row's text, and the toolbar
' reuses the Close and Link handlers.
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinStatusBar
Imports ZaltaLor.modCommon
Imports Infragistics.Win

Public Class frmSalesLeadLink
    ''' <summary>
    ''' List to reload after linking; when Nothing, Link just closes the form.
    ''' </summary>
    Public objLeadLinkRefreshListView As ListView
    ''' <summary>
    ''' Opportunity the leads are linked to; the caller's list is only refreshed when this is
    ''' greater than zero.
    ''' </summary>
    Public intOppID As Integer

#Region "Form Commands"
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmSalesLeadLink_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        'Set back color
        Me.BackColor = Office2007ColorTable.Colors.TabSelectedGradientDark
        frmSalesLeadLink_Fill_Panel.BackColor = Office2007ColorTable.Colors.TabSelectedGradientDark

        ' Set View to Detail
        lvwLeads.View = View.Details

        ' Add Column Header
        lvwLeads.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwLeads.Columns.Add("Lead Name", 150, HorizontalAlignment.Left)
        lvwLeads.Columns.Add("Assigned To", 150, HorizontalAlignment.Left)
        lvwLeads.Columns.Add("Phone", 100, HorizontalAlignment.Left)
        lvwLeads.Columns.Add("E-Mail", 200, HorizontalAlignment.Left)
        lvwLeads.Columns.Add("Requirments", 150, HorizontalAlignment.Left)
        lvwLeads.Columns.Add("Country", 100, HorizontalAlignment.Left)
        lvwLeads.Columns.Add("State", 150, HorizontalAlignment.Left)
        lvwLeads.Columns.Add("ZIP", 150, HorizontalAlignment.Left)
        lvwLeads.Columns.Add("Date Created", 100, HorizontalAlignment.Left)

        ' Set base filter to my leads
        Select Case cboFilter.Text
            Case "My Leads"
                ' The user ID is appended to the filter text, so user 7 gives " leads.isactive=1
                ' and leads.assignedto=7".
                LeadsListRefresh(lvwLeads, "", " leads.isactive=1 and leads.assignedto=" & frmMain.intCurrentUserID, 0)
            Case "All Leads"
                LeadsListRefresh(lvwLeads, "", " leads.isactive=1", 0)
        End Select
        ' Setting the index after the Select can raise SelectedValueChanged, which reloads the
        ' list with the same filter.
        cboFilter.SelectedIndex = 0
    End Sub

    Private Sub lvwLeads_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwLeads.ColumnClick
        ' determine sort order
        Dim boolDesc As Boolean = False
        ' Save the column which was clicked
        Dim objsort As New modCommon.SortClass
        Try
            objsort.column = e.Column
            ' The sort type is judged from the first row only; on an empty list this indexing
            ' throws, the empty Catch swallows it and the sort stays unchanged.
            If IsNumeric(lvwLeads.Items.Item(0).SubItems.Item(e.Column).Text.ToUpper.Trim) Then
                objsort.SortType = 3
            ElseIf IsDate(lvwLeads.Items.Item(0).SubItems.Item(e.Column).Text.ToUpper.Trim) Then
                objsort.SortType = 2
            Else
                objsort.SortType = 1
            End If
            ' mIntSelectedCol is module state shared with other lists; a second click on the same
            ' column sets AltSort and resets it to -1, so a third click sorts the plain way again.
            If modCommon.mIntSelectedCol = e.Column Then
                objsort.AltSort = True
                modCommon.mIntSelectedCol = -1
            Else
                modCommon.mIntSelectedCol = e.Column
            End If
            lvwLeads.ListViewItemSorter = objsort
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLink.Click
        ' Link Selected Items
        If lvwLeads.SelectedItems.Count = 0 Then
            Exit Sub
        ElseIf lvwLeads.SelectedItems.Count >= 1 Then
            Dim i As Integer
            ' Walks every item rather than SelectedItems; Text is the zero-width ID column, so
            ' CInt needs it to hold a whole number.
            For i = 0 To lvwLeads.Items.Count - 1
                If lvwLeads.Items(i).Selected = True Then
                    frmMain.Sales.LinkOpportunity(intOppID, CInt(lvwLeads.Items(i).Text), 0, 0)
                End If
            Next i
        End If

        ' Refresh leads list
        ' If none set then close
        If objLeadLinkRefreshListView Is Nothing Then
            Me.Close()
        ElseIf intOppID > 0 Then
            OppLeadsListRefresh(objLeadLinkRefreshListView, intOppID)
            Me.Close()
        End If
    End Sub

    Private Sub cboFilter_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFilter.SelectedValueChanged
        ' Set filter to view (My Leads or All Leads)
        Select Case cboFilter.Text
            Case "My Leads"
                LeadsListRefresh(lvwLeads, "", " leads.isactive=1 and leads.assignedto=" & frmMain.intCurrentUserID, 0)
            Case "All Leads"
                LeadsListRefresh(lvwLeads, "", " leads.isactive=1", 0)
        End Select
    End Sub

    Private Sub editToolbar_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles editToolbar.ToolClick
        ' Keys must match the toolbar's tool keys exactly; any other key does nothing.
        Select Case e.Tool.Key
            Case "Close"
                cmdClose_Click(sender, e)
            Case "Link"
                cmdLink_Click(sender, e)
        End Select
    End Sub

#End Region


End Class
