Public Class frmAdminFolders

    ''' <summary>
    ''' Tag of the last clicked category node, used as the folder table name. It stays empty until a
    ''' node is clicked, and the Folders root has no Tag, so clicking it sets this to Nothing, which
    ''' compares equal to "" below.
    ''' </summary>
    Public strSelectedFolderDBTable As String

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmAdminFolders_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set Back Colors
        Me.BackColor = Color.White

        ' Expands the tree so the three category nodes can be clicked without opening the root
        ' first.
        tvwFolders.ExpandAll()

        'Set Folder ListView Columns
        Me.lvwFolders.View = View.Details
        ' The ID column has zero width so it stays hidden, yet its text is the row's Text that
        ' Edit and Delete convert with CInt.
        Me.lvwFolders.Columns.Add("ID", 0, HorizontalAlignment.Left)
        Me.lvwFolders.Columns.Add("Folder Name", 350, HorizontalAlignment.Left)
        Me.lvwFolders.Columns.Add("Folder Type", 200, HorizontalAlignment.Left)
        Me.lvwFolders.Columns.Add("Order", 0, HorizontalAlignment.Left)


        'Check For Permission
        If frmMain.ItemPermission(68) = 0 And frmMain.ItemPermission(32) = 0 Then
            ' Only when both permissions are missing. With just one, the handlers below still
            ' check per table, and the side-panel links are not disabled here.
            Me.cmdAdd.Enabled = False
            Me.cmdEdit.Enabled = False
            Me.cmdDelete.Enabled = False
        End If

        'Update Status Bar
        Call modAdminCustom.StatusBarUpdate(Me.lvwFolders, Me.lblTotalItems, Me.lblTotalSelected)
    End Sub

    ''' <summary>
    ''' The list is cleared before the permission check, so a category the user may not see is left
    ''' empty.
    ''' </summary>
    Private Sub tvwFolders_NodeMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwFolders.NodeMouseClick
        'Clear Folder List View
        Me.lvwFolders.Items.Clear()

        'Set The Selected Folder Type DB Item Folder
        strSelectedFolderDBTable = e.Node.Tag

        'Check For Permissions
        If strSelectedFolderDBTable = "leads_folders" Or strSelectedFolderDBTable = "oppertunities_folders" Then
            ' Permission 68 covers both lead and opportunity folders, and these strings must match
            ' the node Tags spelled in the designer.
            If frmMain.ItemPermission(68) = 0 Then Exit Sub
        ElseIf strSelectedFolderDBTable = "supportcase_folders" Then
            ' Permission 32 covers support case folders only.
            If frmMain.ItemPermission(32) = 0 Then Exit Sub
        End If

        'Refresh The Items For the Selected Folder
        Call modAdminCustom.AdminFolderListRefresh(Me.lvwFolders, e.Node.Tag)

        'Update Status Bar
        Call modAdminCustom.StatusBarUpdate(Me.lvwFolders, Me.lblTotalItems, Me.lblTotalSelected)
    End Sub

    ''' <summary>
    ''' With no table selected, neither permission branch matches, so the empty check below is what
    ''' stops it.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        'Check For Permissions
        If strSelectedFolderDBTable = "leads_folders" Or strSelectedFolderDBTable = "oppertunities_folders" Then
            If frmMain.ItemPermission(68) = 0 Then Exit Sub
        ElseIf strSelectedFolderDBTable = "supportcase_folders" Then
            If frmMain.ItemPermission(32) = 0 Then Exit Sub
        End If

        'Check to make sure there is a selected folder table
        If strSelectedFolderDBTable = "" Then Exit Sub

        'If MDI then
        If frmMain.intEditViewMDI = 1 Then
            frmAdminFoldersEdit.MdiParent = frmMain
        End If

        'Set Edit Form Vars to Add Mode
        frmAdminFoldersEdit.intEditFolderItemID = 0
        ' The edit window is the default instance, so a second Add reuses that same window and
        ' overwrites these values.
        frmAdminFoldersEdit.Tag = 0 '0 = Add Mode
        frmAdminFoldersEdit.strFolderItemDBTable = strSelectedFolderDBTable
        frmAdminFoldersEdit.objFoldersListView = Me.lvwFolders

        'Show The Folders Edit Window IN ADD MODE
        frmAdminFoldersEdit.Show()
        frmAdminFoldersEdit.Focus()
    End Sub

    ''' <summary>
    ''' Only the first selected row is opened, by its hidden ID.
    ''' </summary>
    Private Sub cmdEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        'Check For Permissions
        If strSelectedFolderDBTable = "leads_folders" Or strSelectedFolderDBTable = "oppertunities_folders" Then
            If frmMain.ItemPermission(68) = 0 Then Exit Sub
        ElseIf strSelectedFolderDBTable = "supportcase_folders" Then
            If frmMain.ItemPermission(32) = 0 Then Exit Sub
        End If

        'Check to make sure there is a selcted folder item
        If Me.lvwFolders.SelectedItems.Count = 0 Then Exit Sub

        'Check to make sure there is a selcted folder table
        If strSelectedFolderDBTable = "" Then Exit Sub

        'Check to make sure there is a selcted folder label text item
        If Me.lvwFolders.SelectedItems(0).Text = "" Then Exit Sub

        'Loads The Selected Folder Into EDIT MODE
        Call modAdminCustom.LoadAdminFolderForEdit(CInt(Me.lvwFolders.SelectedItems(0).Text), Me.lvwFolders, strSelectedFolderDBTable)

        'Update Status Bar
        Call modAdminCustom.StatusBarUpdate(Me.lvwFolders, Me.lblTotalItems, Me.lblTotalSelected)
    End Sub

    ''' <summary>
    ''' Every selected row is deleted by its hidden ID.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        'Check For Permissions
        If strSelectedFolderDBTable = "leads_folders" Or strSelectedFolderDBTable = "oppertunities_folders" Then
            If frmMain.ItemPermission(68) = 0 Then Exit Sub
        ElseIf strSelectedFolderDBTable = "supportcase_folders" Then
            If frmMain.ItemPermission(32) = 0 Then Exit Sub
        End If

        'Check to make sure there is a selcted folder item
        If Me.lvwFolders.SelectedItems.Count = 0 Then Exit Sub

        'Check to make sure there is a selcted folder table
        If strSelectedFolderDBTable = "" Then Exit Sub

        'Check to make sure there is a selcted folder label text item
        If Me.lvwFolders.SelectedItems(0).Text = "" Then Exit Sub

        'Confirm Items Deletion
        If MsgBox("Do you really want to delete the selected item(s)..?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete Item(s)") = MsgBoxResult.Yes Then
            'Delete Items
            For Each objItem As ListViewItem In Me.lvwFolders.SelectedItems
                If objItem.Text <> "" Then
                    frmMain.AdminCustom.DeleteAdminFolder(strSelectedFolderDBTable, CInt(objItem.Text))
                End If
            Next

            'Rebuild ListView
            Call modAdminCustom.AdminFolderListRefresh(Me.lvwFolders, strSelectedFolderDBTable)
        End If

        'Update Status Bar
        Call modAdminCustom.StatusBarUpdate(Me.lvwFolders, Me.lblTotalItems, Me.lblTotalSelected)
    End Sub

    ''' <summary>
    ''' Goes through the same permission and selection checks as the Edit button.
    ''' </summary>
    Private Sub lvwFolders_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwFolders.DoubleClick
        Call cmdEdit_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Keeps the selected count current when the selection is changed from the keyboard.
    ''' </summary>
    Private Sub lvwFolders_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwFolders.KeyUp
        'Update Status Bar
        Call modAdminCustom.StatusBarUpdate(Me.lvwFolders, Me.lblTotalItems, Me.lblTotalSelected)
    End Sub

    Private Sub lvwFolders_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvwFolders.MouseClick
        'Update Status Bar
        Call modAdminCustom.StatusBarUpdate(Me.lvwFolders, Me.lblTotalItems, Me.lblTotalSelected)
    End Sub


    '/////////////////////////////////////////////////////////////////////////////
    'Menu Actions

    Private Sub cmdRefreshMenu_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdRefreshMenu.LinkClicked
        Call RefreshItems()
    End Sub

    ''' <summary>
    ''' The list is cleared even when no table is selected, so Refresh always empties it first.
    ''' </summary>
    Private Sub RefreshItems()
        'Clear Folder List View
        Me.lvwFolders.Items.Clear()

        'Check to make sure there is a selected folder table
        If strSelectedFolderDBTable = "" Then Exit Sub

        'Check For Permissions
        If strSelectedFolderDBTable = "leads_folders" Or strSelectedFolderDBTable = "oppertunities_folders" Then
            If frmMain.ItemPermission(68) = 0 Then Exit Sub
        ElseIf strSelectedFolderDBTable = "supportcase_folders" Then
            If frmMain.ItemPermission(32) = 0 Then Exit Sub
        End If

        'Refresh The Items For the Selected Folder
        Call modAdminCustom.AdminFolderListRefresh(Me.lvwFolders, strSelectedFolderDBTable)

        'Update Status Bar
        Call modAdminCustom.StatusBarUpdate(Me.lvwFolders, Me.lblTotalItems, Me.lblTotalSelected)
    End Sub


    ''' <summary>
    ''' The side-panel links reuse the button handlers, so the same permission checks apply to them.
    ''' </summary>
    Private Sub cmdAddMenu_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAddMenu.LinkClicked
        Call cmdAdd_Click(sender, e)
    End Sub

    Private Sub cmdEditMenu_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdEditMenu.LinkClicked
        Call cmdEdit_Click(sender, e)
    End Sub

    Private Sub cmdDeleteMenu_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdDeleteMenu.LinkClicked
        Call cmdDelete_Click(sender, e)
    End Sub

End Class
