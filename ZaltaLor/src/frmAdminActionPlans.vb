''' <summary>
''' The action plans list with add, edit, delete and generate (the plan's items as activities);
''' modActivities fills it and loads a row into frmAdminActionPlansEdit.
''' </summary>
Public Class frmAdminActionPlans
    ''' <summary>
    ''' Reset to empty on load. RefreshItems passes only the filter to ActionPlanListRefresh, so it
    ''' does not read this value.
    ''' </summary>
    Public strActionPlansGroupBy As String
    ''' <summary>
    ''' Passed to ActionPlanListRefresh and given to the edit form, so a save there reloads the list
    ''' with the same filter.
    ''' </summary>
    Public strActionPlansFilter As String

    Private Sub frmAdminActionPlans_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Color.White
        lvwActionPlans.View = View.Details
        ' The ID column has width 0: each row's Text is the record id that edit and delete read.
        lvwActionPlans.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwActionPlans.Columns.Add("Name", 200, HorizontalAlignment.Left)
        lvwActionPlans.Columns.Add("Description", 300, HorizontalAlignment.Left)
        lvwActionPlans.Columns.Add("Active", 70, HorizontalAlignment.Left)
        strActionPlansGroupBy = ""
        strActionPlansFilter = ""
        ' Each link is enabled by the same permission id its method checks. The methods check
        ' again because the menu items and double-click are not disabled here.
        cmdAdd.Enabled = (frmMain.ItemPermission(91) = 1)
        cmdEdit.Enabled = (frmMain.ItemPermission(92) = 1)
        cmdDelete.Enabled = (frmMain.ItemPermission(93) = 1)
        cmdRefresh.Enabled = (frmMain.ItemPermission(90) = 1)
        ' RefreshItems returns before loading when its permission is not 1. The next line then
        ' still sets the status counts for the empty list.
        RefreshItems()
        StatusBarUpdate(lvwActionPlans, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub RefreshItems()
        ' Without this permission the rows already shown stay as they are, and the counts are not
        ' updated.
        If frmMain.ItemPermission(90) <> 1 Then Exit Sub
        ActionPlanListRefresh(lvwActionPlans, strActionPlansFilter)
        StatusBarUpdate(lvwActionPlans, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub AddItem()
        If frmMain.ItemPermission(91) <> 1 Then Exit Sub
        ' frmAdminActionPlansEdit is used as one shared default form. Whatever is set on it here
        ' stays on that form until the next caller sets it again.
        If frmMain.intEditViewMDI = 1 Then frmAdminActionPlansEdit.MdiParent = frmMain
        If frmMain.intEditViewMAX = 1 Then frmAdminActionPlansEdit.WindowState = FormWindowState.Maximized
        ' The edit form keeps this list and filter so it can reload this same view after a save.
        frmAdminActionPlansEdit.objActionPlansListView = lvwActionPlans
        frmAdminActionPlansEdit.strActionPlanEditFilter = strActionPlansFilter
        ' Clears plan items left from an earlier use of the shared form. Tag 0 marks the plan as
        ' new.
        frmAdminActionPlansEdit.lvwPlanItems.Items.Clear()
        frmAdminActionPlansEdit.Tag = 0
        frmAdminActionPlansEdit.Show()
        frmAdminActionPlansEdit.Focus()
    End Sub

    Private Sub EditItem()
        If frmMain.ItemPermission(92) <> 1 Or lvwActionPlans.SelectedItems.Count = 0 Then Exit Sub
        ' Only the first selected row's id is loaded. The list and filter go along for the reload
        ' after a save.
        LoadActionPlanForEdit(lvwActionPlans.SelectedItems(0).Text, lvwActionPlans, strActionPlansFilter)
    End Sub

    Private Sub DeleteItems()
        If frmMain.ItemPermission(93) <> 1 Or lvwActionPlans.SelectedItems.Count = 0 Then Exit Sub
        ' Any answer but Yes cancels the delete.
        If MsgBox("Do you really want to delete the selected item(s)..?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Delete Item(s)") <> MsgBoxResult.Yes Then Exit Sub
        ' Several ids go as a list with 0 as the single id; one id goes with an empty list.
        If lvwActionPlans.SelectedItems.Count > 1 Then
            ' Example: three rows selected gives DeleteActionPlan(0, list of those three ids).
            frmMain.Activities.DeleteActionPlan(0, SelectedItemsIDList(lvwActionPlans))
        Else
            frmMain.Activities.DeleteActionPlan(lvwActionPlans.SelectedItems(0).Text, "")
        End If
        ' Reloads so the deleted rows disappear, when the list permission allows it.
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

    Private Sub cmdGenerate_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdGenerate.LinkClicked
        GenerateItems()
    End Sub

    Private Sub GenerateItems()
        ' Generate only opens frmActionPlanGenerate. Its permission is checked here, and Load does
        ' not disable the link for it.
        If frmMain.ItemPermission(95) <> 1 Then Exit Sub
        frmActionPlanGenerate.Show()
        frmActionPlanGenerate.Focus()
    End Sub

    Private Sub lvwActionPlans_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwActionPlans.ColumnClick
        ' Sorts by the clicked column index, hidden ID column included.
        SortListViewColumn(lvwActionPlans, e.Column)
    End Sub

    Private Sub lvwActionPlans_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwActionPlans.DoubleClick
        EditItem()
    End Sub

    Private Sub lvwActionPlans_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwActionPlans.SelectedIndexChanged
        ' Updates the total and selected counts on every selection change.
        StatusBarUpdate(lvwActionPlans, lblTotalItems, lblTotalSelected)
    End Sub

End Class
