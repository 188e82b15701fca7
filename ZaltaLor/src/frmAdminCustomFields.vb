''' <summary>
''' Lists the custom fields of the database table tied to the clicked tree node, and lets the user
''' add, edit or delete them. Clicking a node stores its Tag in strSelectedFolderDBTable, which the
''' button, link and refresh handlers then read as the current table; an empty value makes them stop
''' early. Permission slot 31 in frmMain gates loading, adding, editing and deleting. Adding
''' configures and shows frmAdminCustomFieldsEdit, editing goes through LoadCustomFieldForEdit, and
''' the list and status labels are refreshed after changes.
''' </summary>
Public Class frmAdminCustomFields
    ''' <summary>
    ''' Starts as Nothing, which VB compares equal to "", so handlers treat it as no table chosen
    ''' until a node is clicked.
    ''' </summary>
    Public strSelectedFolderDBTable As String
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    Private Sub frmAdminCustomFields_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = Color.White

        tvwCustomFields.ExpandAll()

        With lvwCustomFields
            .View = View.Details
            ' Width 0 hides the ID column, yet it is the item's Text, which delete and edit
            ' convert with CInt to get the record id.
            .Columns.Add("ID", 0, HorizontalAlignment.Left)
            .Columns.Add("Field Name", 200, HorizontalAlignment.Left)
            .Columns.Add("Field Type", 150, HorizontalAlignment.Left)
        End With

        ' Disabling the buttons does not cover the link labels, so each handler also checks
        ' permission 31 itself.
        If frmMain.ItemPermission(31) = 0 Then
            cmdAdd.Enabled = False
            cmdEdit.Enabled = False
            cmdDelete.Enabled = False
        End If

        Call StatusBarUpdate(lvwCustomFields, lblTotalItems, lblTotalSelected)

    End Sub

    Private Sub tvwCustomFields_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvwCustomFields.NodeMouseClick
        lvwCustomFields.Items.Clear()
        ' The table name is kept even when permission is missing; only the listing is skipped.
        strSelectedFolderDBTable = CType(e.Node.Tag, String)

        If frmMain.ItemPermission(31) = 0 Then
            Exit Sub
        End If

        Call ListCustomFieldsRefresh(lvwCustomFields, CType(e.Node.Tag, String))
        Call StatusBarUpdate(lvwCustomFields, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim retval As MsgBoxResult

        If frmMain.ItemPermission(31) = 0 Then
            Exit Sub
        End If

        ' Needed because SelectedItems(0) is read below.
        If lvwCustomFields.SelectedItems.Count = 0 Then Exit Sub

        If strSelectedFolderDBTable = "" Then
            Exit Sub
        End If

        retval = MsgBox("Do you really want to delete the selected item(s)..?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete Item(s)")

        If retval = MsgBoxResult.Yes Then
            ' Only the ID of the first selected item is passed to the delete call.
            frmMain.AdminCustom.DeleteCustomFields(strSelectedFolderDBTable, CInt(lvwCustomFields.SelectedItems(0).Text))
            Call ListCustomFieldsRefresh(lvwCustomFields, strSelectedFolderDBTable)
        End If

        Call StatusBarUpdate(lvwCustomFields, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If frmMain.ItemPermission(31) = 0 Then
            Exit Sub
        End If

        If strSelectedFolderDBTable = "" Then
            Exit Sub
        End If

        ' With intEditViewMDI equal to 1 the editor opens inside the main MDI window; otherwise it
        ' is a separate window.
        If frmMain.intEditViewMDI = 1 Then
            frmAdminCustomFieldsEdit.MdiParent = frmMain
        End If

        ' These values are set on the editor before Show, so each open overwrites the table name
        ' and list view from the previous use.
        frmAdminCustomFieldsEdit.Tag = 0
        frmAdminCustomFieldsEdit.strEditCustomFieldDBTable = strSelectedFolderDBTable
        frmAdminCustomFieldsEdit.objCustomFieldListView = lvwCustomFields
        frmAdminCustomFieldsEdit.Show()
        frmAdminCustomFieldsEdit.Focus()
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        If frmMain.ItemPermission(31) = 0 Then
            Exit Sub
        End If

        If lvwCustomFields.SelectedItems.Count = 0 Then Exit Sub

        If strSelectedFolderDBTable = "" Then
            Exit Sub
        End If

        ' Passes the list and table along with the id, so the edit routine can work with this
        ' form's list.
        Call LoadCustomFieldForEdit(CInt(lvwCustomFields.SelectedItems(0).Text), lvwCustomFields, strSelectedFolderDBTable)
        Call StatusBarUpdate(lvwCustomFields, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub lvwCustomFields_DoubleClick(sender As Object, e As System.EventArgs) Handles lvwCustomFields.DoubleClick
        ' Double-click goes through the edit handler so the permission and selection checks still
        ' apply.
        cmdEdit_Click(sender, e)
    End Sub

    Private Sub lvwCustomFields_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles lvwCustomFields.KeyUp
        ' Keyboard selection changes would otherwise leave the selected count stale.
        Call StatusBarUpdate(lvwCustomFields, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub lvwCustomFields_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lvwCustomFields.MouseClick
        Call StatusBarUpdate(lvwCustomFields, lblTotalItems, lblTotalSelected)
    End Sub
    Private Sub cmdRefreshMenu_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdRefreshMenu.LinkClicked
        RefreshItems()
    End Sub
    Private Sub RefreshItems()
        ' Clearing first leaves the list empty when there is no table or no permission.
        lvwCustomFields.Items.Clear()

        If strSelectedFolderDBTable = "" Then
            Exit Sub
        End If

        If frmMain.ItemPermission(31) = 0 Then
            Exit Sub
        End If

        Call ListCustomFieldsRefresh(lvwCustomFields, strSelectedFolderDBTable)
        Call StatusBarUpdate(lvwCustomFields, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub cmdAddMenu_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAddMenu.LinkClicked
        ' Routed through the button handler so the link keeps the same checks.
        cmdAdd_Click(sender, e)
    End Sub

    Private Sub cmdEditMenu_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdEditMenu.LinkClicked
        cmdEdit_Click(sender, e)
    End Sub
    Private Sub cmdDeleteMenu_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdDeleteMenu.LinkClicked
        cmdDelete_Click(sender, e)
    End Sub
End Class
