Public Class frmAdminDuplicateFields
    ''' <summary>
    ''' Holds the Tag of the last clicked tree node, which is the module's table name, such as
    ''' "customers" for Accounts. It stays empty until a node is clicked, and Add, Edit and Delete
    ''' do nothing while it is empty.
    ''' </summary>
    Public strSelectedFolderDBTable As String

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmAdminDuplicateFields_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Color.White
        tvwModules.ExpandAll()
        lvwDuplicateFields.View = View.Details
        ' The ID column has width 0 so it is hidden, but its text is the key that Edit and Delete
        ' read from SelectedItems(0).Text.
        lvwDuplicateFields.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwDuplicateFields.Columns.Add("Field Name", 200, HorizontalAlignment.Left)
        lvwDuplicateFields.Columns.Add("Check", 150, HorizontalAlignment.Left)
        ' *** Check permissions ***
        If frmMain.ItemPermission(89) = 0 Then
            ' Only the buttons are disabled. The Actions link labels stay enabled, so every
            ' handler repeats the permission 89 check itself.
            cmdAdd.Enabled = False
            cmdEdit.Enabled = False
            cmdDelete.Enabled = False
        End If
        Call StatusBarUpdate(lvwDuplicateFields, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub tvwModules_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwModules.NodeMouseClick
        ' *** Clear the list view ***
        lvwDuplicateFields.Items.Clear()
        ' The Tag is stored before the permission check, so a denied user still records the module
        ' but sees an empty list. The "Duplicate Fields" root has no Tag, so clicking it leaves
        ' Nothing here, which compares equal to "" and blocks Add, Edit and Delete.
        strSelectedFolderDBTable = e.Node.Tag
        ' *** Check permissions ***
        If frmMain.ItemPermission(89) = 0 Then Exit Sub
        Call ListDupFieldsRefresh(lvwDuplicateFields, e.Node.Tag)
        ' *** Count Total Items ***
        Call StatusBarUpdate(lvwDuplicateFields, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' *** Check permissions ***
        If frmMain.ItemPermission(89) = 0 Then Exit Sub
        ' *** Make sure the user has selected a module folder ***
        If strSelectedFolderDBTable = "" Then Exit Sub
        ' *** Set the MDI Parent ***
        If frmMain.intEditViewMDI = 1 Then frmAdminDuplicateFieldsEdit.MdiParent = frmMain
        ' *** Set the Add Flag Variable ***
        frmAdminDuplicateFieldsEdit.Tag = 0
        ' *** Set the Module Database Table ***
        frmAdminDuplicateFieldsEdit.strEditDupFieldDBTable = strSelectedFolderDBTable
        ' *** Pass the list view ***
        frmAdminDuplicateFieldsEdit.objDupFieldListView = lvwDuplicateFields
        ' *** Show the Edit Screen ***
        frmAdminDuplicateFieldsEdit.Show()
        frmAdminDuplicateFieldsEdit.Focus()
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        ' *** Check permissions ***
        If frmMain.ItemPermission(89) = 0 Then Exit Sub
        ' *** Make sure there are items in the view ***
        If lvwDuplicateFields.Items.Count = 0 Then Exit Sub
        ' *** Make sure an item is selected ***
        If lvwDuplicateFields.SelectedItems.Count = 0 Then Exit Sub
        ' *** Make sure the user has selected a module folder ***
        If strSelectedFolderDBTable = "" Then Exit Sub
        ' *** Pass the relevant variables ***
        Call LoadDupFieldForEdit(lvwDuplicateFields.SelectedItems(0).Text, lvwDuplicateFields, strSelectedFolderDBTable)
        ' *** Count Total Items ***
        Call StatusBarUpdate(lvwDuplicateFields, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' *** Check permissions ***
        If frmMain.ItemPermission(89) = 0 Then Exit Sub
        ' *** Make sure items are selected ***
        If lvwDuplicateFields.SelectedItems.Count = 0 Then Exit Sub
        ' *** Make sure the user has selected a module folder ***
        If strSelectedFolderDBTable = "" Then Exit Sub
        ' *** Prompt the user to make sure they want to delete ***
        Dim intResult As Integer
        intResult = MsgBox("Do you really want to delete the selected item(s)..?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete Item(s)")
        ' Only the first selected row is deleted. MultiSelect is False, so at most one row can be
        ' selected.
        If intResult = MsgBoxResult.Yes Then
            ' *** Delete the Object ***
            frmMain.AdminCustom.DeleteDuplicateFields(lvwDuplicateFields.SelectedItems(0).Text)
            ' *** Refresh the list view ***
            Call ListDupFieldsRefresh(lvwDuplicateFields, strSelectedFolderDBTable)
        End If
        ' *** Count Total Items ***
        Call StatusBarUpdate(lvwDuplicateFields, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub lvwDuplicateFields_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwDuplicateFields.DoubleClick
        ' A double-click goes through the Edit handler, so it gets the same permission and
        ' selection checks.
        Call cmdEdit_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Selection can change by keyboard or mouse, so both events refresh the counts.
    ''' </summary>
    Private Sub lvwDuplicateFields_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwDuplicateFields.KeyUp
        Call StatusBarUpdate(lvwDuplicateFields, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub lvwDuplicateFields_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvwDuplicateFields.MouseClick
        Call StatusBarUpdate(lvwDuplicateFields, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub cmdRefreshMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdRefreshMenu.LinkClicked
        RefreshItems()
    End Sub
    ''' <summary>
    ''' The list is cleared before the checks, so old rows never stay on screen when the refresh
    ''' exits early.
    ''' </summary>
    Private Sub RefreshItems()
        ' *** Clear the list view ***
        lvwDuplicateFields.Items.Clear()
        ' *** Make sure the user has selected a module folder ***
        If strSelectedFolderDBTable = "" Then Exit Sub
        ' *** Check permissions ***
        If frmMain.ItemPermission(89) = 0 Then Exit Sub
        Call ListDupFieldsRefresh(lvwDuplicateFields, strSelectedFolderDBTable)
        ' *** Count Total Items ***
        Call StatusBarUpdate(lvwDuplicateFields, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub cmdAddMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAddMenu.LinkClicked
        Call cmdAdd_Click(sender, e)
    End Sub

    Private Sub cmdEditMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdEditMenu.LinkClicked
        Call cmdEdit_Click(sender, e)
    End Sub

    Private Sub cmdDeleteMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdDeleteMenu.LinkClicked
        Call cmdDelete_Click(sender, e)
    End Sub
End Class
