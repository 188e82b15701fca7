''' <summary>
''' The reports list: add (the report type first), edit, delete, and run the selected report to
''' an HTML file shown in the browser; modReports fills it and writes the report.
''' </summary>
Public Class frmReports
    ''' <summary>
    ''' Grouping and filter for this list. The group menus set grouping to "Type", "Public" or none
    ''' and refresh at once. The filter stays " where deleted=0" from load, which leaves deleted
    ''' reports out.
    ''' </summary>
    Public strReportsGroupBy As String
    Public strReportsFilter As String

    Private Sub frmReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Color.White
        lvwReports.View = View.Details
        ' The ID column has width 0: each row's Text is the record id that edit and delete read.
        lvwReports.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwReports.Columns.Add("Title", 300, HorizontalAlignment.Left)
        lvwReports.Columns.Add("Type", 150, HorizontalAlignment.Left)
        lvwReports.Columns.Add("Access", 80, HorizontalAlignment.Left)
        strReportsGroupBy = ""
        strReportsFilter = " where deleted=0"
        ' Buttons follow the user's permissions. The menus, double-click and Run are not disabled
        ' here, so each action method checks its own permission again.
        cmdAdd.Enabled = (frmMain.ItemPermission(64) = 1)
        cmdEdit.Enabled = (frmMain.ItemPermission(65) = 1)
        cmdDelete.Enabled = (frmMain.ItemPermission(66) = 1)
        cmdRefresh.Enabled = (frmMain.ItemPermission(63) = 1)
        RefreshItems()
        ' This runs again because RefreshItems returns early without refresh permission, and the
        ' status bar still needs its counts.
        StatusBarUpdate(lvwReports, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub RefreshItems()
        ' Without refresh permission the list is left as it is.
        If frmMain.ItemPermission(63) <> 1 Then Exit Sub
        ReportListRefresh(lvwReports, strReportsGroupBy, strReportsFilter)
        StatusBarUpdate(lvwReports, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub AddItem()
        If frmMain.ItemPermission(64) <> 1 Then Exit Sub
        ' Adding starts with the report type dialog, shown modally, so this form waits until that
        ' dialog closes.
        frmReportsType.ShowDialog()
    End Sub

    Private Sub EditItem()
        If frmMain.ItemPermission(65) <> 1 Or lvwReports.SelectedItems.Count = 0 Then Exit Sub
        ' The hidden ID column makes the row's Text the report id. Only the first selected row is
        ' edited.
        LoadReportForEdit(lvwReports.SelectedItems(0).Text, lvwReports, strReportsGroupBy, strReportsFilter)
    End Sub

    Private Sub DeleteItems()
        If frmMain.ItemPermission(66) <> 1 Or lvwReports.SelectedItems.Count = 0 Then Exit Sub
        If MsgBox("Do you really want to delete the selected item(s)..?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Delete Item(s)") <> MsgBoxResult.Yes Then Exit Sub
        ' Several ids go as a list with 0 as the single id; one id goes with an empty list.
        If lvwReports.SelectedItems.Count > 1 Then
            frmMain.Reports.DeleteReport(0, SelectedItemsIDList(lvwReports))
        Else
            frmMain.Reports.DeleteReport(lvwReports.SelectedItems(0).Text, "")
        End If
        ' The list is read again so it matches the server after the delete.
        RefreshItems()
    End Sub

    Private Sub mnuGroupType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupType.Click
        ' The grouping name is handed to ReportListRefresh as it stands.
        strReportsGroupBy = "Type"
        RefreshItems()
    End Sub

    Private Sub mnuGroupPublic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupPublic.Click
        strReportsGroupBy = "Public"
        RefreshItems()
    End Sub

    Private Sub mnuGroupNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupNone.Click
        ' An empty grouping shows the reports ungrouped.
        strReportsGroupBy = ""
        RefreshItems()
    End Sub

    Private Sub cmdRefresh_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdRefresh.LinkClicked
        RefreshItems()
    End Sub

    Private Sub mnuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click
        RefreshItems()
    End Sub

    Private Sub cmdAdd_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAdd.LinkClicked
        AddItem()
    End Sub

    Private Sub mnuAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdd.Click
        AddItem()
    End Sub

    Private Sub cmdEdit_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdEdit.LinkClicked
        EditItem()
    End Sub

    Private Sub mnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit.Click
        EditItem()
    End Sub

    Private Sub cmdDelete_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdDelete.LinkClicked
        DeleteItems()
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        DeleteItems()
    End Sub

    Private Sub cmdRun_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdRun.LinkClicked
        RunReport()
    End Sub

    Private Sub RunReport()
        ' Running needs its own permission and a selected row. Only the first selected report is
        ' run, by the id in its hidden column.
        If frmMain.ItemPermission(67) <> 1 Or lvwReports.SelectedItems.Count = 0 Then Exit Sub
        GenerateReport(lvwReports.SelectedItems(0).Text, Nothing)
    End Sub

    Private Sub lvwReports_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwReports.ColumnClick
        ' Sorts by the index of the clicked column.
        SortListViewColumn(lvwReports, e.Column)
    End Sub

    Private Sub lvwReports_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwReports.DoubleClick
        ' A double-click edits, under the same permission check as the Edit button.
        EditItem()
    End Sub

    Private Sub lvwReports_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwReports.SelectedIndexChanged
        ' Keeps the total and selected counts current as the selection changes.
        StatusBarUpdate(lvwReports, lblTotalItems, lblTotalSelected)
    End Sub

End Class
