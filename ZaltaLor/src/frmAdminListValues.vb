''' <summary>
''' An admin screen for maintaining lookup-list values, where each tree node's Tag holds the name of
''' a database table. Clicking a node stores that table name and loads its rows into the list view,
''' and Add, Edit, Delete and Refresh all work against the stored name. Every action exits early
''' when permission entry 59 is 0 or no table has been chosen. Add and a delete conflict both open
''' shared forms and hand them the table name and this list view. The link-label menu and
''' double-click handlers reuse the button handlers, and the status labels are recomputed from the
''' list view after most actions.
''' </summary>
Public Class frmAdminListValues

    ''' <summary>
    ''' Empty until a node is clicked, and Add, Edit, Delete and RefreshItems all exit while it is
    ''' "". It is assigned before the permission check, so it is set even for users who cannot load
    ''' the list.
    ''' </summary>
    Public strSelectedFolderDBTable As String 'Selected folder  in the treeview which contains another DB table

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmAdminListValues_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.BackColor = Color.White

        Me.tvwListValues.ExpandAll()

        Me.lvwListValues.View = View.Details 'Set the View
        ' ID and Order have width 0, so they are hidden but still present. Edit and Delete read
        ' the ID from the item Text (column 0), and Delete reads the value name from SubItems(1).
        Me.lvwListValues.Columns.Add("ID", 0, HorizontalAlignment.Left)
        Me.lvwListValues.Columns.Add("Value", 350, HorizontalAlignment.Left)
        Me.lvwListValues.Columns.Add("Order", 0, HorizontalAlignment.Left)

        'Check if user has permission to work with this item
        If frmMain.ItemPermission(59) = 0 Then 'read only

            ' Only the buttons are disabled here. The link-label menu handlers call the same
            ' methods, which is why each handler checks permission 59 again.
            Me.cmdAdd.Enabled = False
            Me.cmdEdit.Enabled = False
            Me.cmdDelete.Enabled = False

        End If

        modAdminCustom.StatusBarUpdate(lvwListValues, lblTotalItems, lblTotalSelected)


    End Sub

#Region "TREE VIEW"

    Private Sub tvwListValues_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwListValues.NodeMouseClick

        ' The list is cleared before the permission check, so a user without permission sees an
        ' empty list after any click.
        Me.lvwListValues.Items.Clear()
        strSelectedFolderDBTable = e.Node.Tag

        'Check if user has permission to work with this item
        If frmMain.ItemPermission(59) = 0 Then 'NO PERMISSION
            Exit Sub
        End If

        modAdminCustom.ListValuesListRefresh(lvwListValues, e.Node.Tag)
        modAdminCustom.StatusBarUpdate(lvwListValues, lblTotalItems, lblTotalSelected)


    End Sub

#End Region

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click

        'Check if user has permission to work with this item
        If frmMain.ItemPermission(59) = 0 Then 'No Permission
            Exit Sub
        End If
        If strSelectedFolderDBTable = "" Then
            Exit Sub
        End If

        ' When intEditViewMDI is 1, the edit form becomes an MDI child of frmMain. Otherwise it
        ' opens as a separate window.
        If frmMain.intEditViewMDI = 1 Then
            ' View Setup is MDI

            frmAdminListValuesEdit.MdiParent = frmMain

        End If

        ' The edit form receives ID 0 and Tag 0, the current table name, and a reference to the
        ' live list view control rather than a copy of its items.
        frmAdminListValuesEdit.intEditListItemID = 0
        frmAdminListValuesEdit.Tag = 0
        frmAdminListValuesEdit.strEditListItemDBTable = strSelectedFolderDBTable 'Pass the table name
        frmAdminListValuesEdit.objListValuesListView = Me.lvwListValues

        frmAdminListValuesEdit.Show()
        frmAdminListValuesEdit.Focus()

    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click

        'Check if user has permission to work with this item
        If frmMain.ItemPermission(59) = 0 Then 'No Permission
            Exit Sub
        End If
        ' The Count check must come before any access to SelectedItems(0), which would fail on an
        ' empty selection.
        If Me.lvwListValues.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        If strSelectedFolderDBTable = "" Then
            Exit Sub
        End If
        If Me.lvwListValues.SelectedItems(0).Text = "" Then
            Exit Sub
        End If

        ' With several rows selected, only the first one is passed on for editing.
        modAdminCustom.LoadListValueForEdit(lvwListValues.SelectedItems(0).Text, lvwListValues, strSelectedFolderDBTable)
        modAdminCustom.StatusBarUpdate(lvwListValues, lblTotalItems, lblTotalSelected)


    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        'Check if user has permission to work with this item
        If frmMain.ItemPermission(59) = 0 Then 'No Permission
            Exit Sub
        End If

        If Me.lvwListValues.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        If strSelectedFolderDBTable = "" Then
            Exit Sub
        End If
        If Me.lvwListValues.SelectedItems(0).Text = "" Then
            Exit Sub
        End If

        ' Although the prompt says item(s), only SelectedItems(0) is checked and deleted below.
        If MsgBox("Do you really want to delete the selected item(s)..?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Delete Item(s)") = MsgBoxResult.Yes Then

            Dim intReturnCode As Integer

            'Check if the List Value can be deleted - Business Object
            intReturnCode = frmMain.AdminCustom.CheckDeleteLisValues(Me.strSelectedFolderDBTable, Me.lvwListValues.SelectedItems(0).Text)

            ' A return code of 0 deletes the value and reloads the list. Any other code opens the
            ' conflict form instead, passing the table name, the value name from column 1 and the
            ' ID from column 0.
            If intReturnCode = 0 Then
                'Delete List Value - Business Object
                frmMain.AdminCustom.DeleteLisValues(strSelectedFolderDBTable, lvwListValues.SelectedItems(0).Text)

                modAdminCustom.ListValuesListRefresh(lvwListValues, strSelectedFolderDBTable)

            Else

                'Delete items?
                If frmMain.intEditViewMDI = 1 Then
                    ' View Setup is MDI

                    frmAdminListValueConflict.MdiParent = frmMain

                End If

                frmAdminListValueConflict.strDBTableUpdateItems = strSelectedFolderDBTable    'Pass the DB table name
                frmAdminListValueConflict.strOldValueName = lvwListValues.SelectedItems(0).SubItems(1).Text
                frmAdminListValueConflict.intOldID = lvwListValues.SelectedItems(0).Text
                frmAdminListValueConflict.objListItemsView = lvwListValues

                frmAdminListValueConflict.Show()
                frmAdminListValueConflict.Focus()

            End If

        End If

        ' This runs whether the user answered Yes or No, so the selection counts are refreshed
        ' either way.
        modAdminCustom.StatusBarUpdate(lvwListValues, lblTotalItems, lblTotalSelected)

    End Sub

    Private Sub lvwListValues_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwListValues.DoubleClick
        ' Double-click goes through the same permission and selection checks as the Edit button.
        cmdEdit_Click(sender, e)
    End Sub

#Region "MENU"

    Private Sub cmdAddMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAddMenu.LinkClicked
        cmdAdd_Click(sender, e)
    End Sub

    Private Sub cmdEditMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdEditMenu.LinkClicked
        cmdEdit_Click(sender, e)
    End Sub

    Private Sub cmdDeleteMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdDeleteMenu.LinkClicked
        cmdDelete_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Reloads from the stored table name rather than a tree node. It checks the table name first,
    ''' then permission.
    ''' </summary>
    Private Sub RefreshItems()

        If strSelectedFolderDBTable = "" Then
            Exit Sub
        End If

        'Check if user has permission to work with this item
        If frmMain.ItemPermission(59) = 0 Then
            Exit Sub
        End If

        modAdminCustom.ListValuesListRefresh(lvwListValues, strSelectedFolderDBTable)
        modAdminCustom.StatusBarUpdate(lvwListValues, lblTotalItems, lblTotalSelected)


    End Sub

    Private Sub cmdRefreshMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdRefreshMenu.LinkClicked
        RefreshItems()
    End Sub

#End Region

    ''' <summary>
    ''' Selection changes made with the keyboard are reflected in the selected-count label.
    ''' </summary>
    Private Sub lvwListValues_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwListValues.KeyUp
        modAdminCustom.StatusBarUpdate(lvwListValues, lblTotalItems, lblTotalSelected)
    End Sub

    ''' <summary>
    ''' Selection changes made with the mouse are handled the same way.
    ''' </summary>
    Private Sub lvwListValues_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvwListValues.MouseClick
        modAdminCustom.StatusBarUpdate(lvwListValues, lblTotalItems, lblTotalSelected)
    End Sub

End Class
