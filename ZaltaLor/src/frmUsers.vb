''' <summary>
''' A Windows Forms screen that lists users in a details-view ListView and routes add, edit, delete,
''' undelete and refresh actions to other forms and to modUsers and frmMain.Users. Each action is
''' gated by frmMain.ItemPermission for a numeric item ID, both when Load enables the link buttons
''' and again inside the action methods. Every path that changes the list or the selection ends with
''' StatusBarUpdate, so the total and selected counts stay current. Column clicks install a
''' SortClass sorter, and the form-level mIntSelectedCol remembers the last clicked column so that a
''' repeat click sets AltSort.
''' </summary>
Public Class frmUsers

    Private Sub frmUsers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.BackColor = Drawing.Color.White


        'Set the listview type
        lvwUsers.View = View.Details

        'Set listview column invisible and set column sorting property
        lvwUsers.Columns.Add("ID", 0, HorizontalAlignment.Left)
        ' The zero-width ID column added just before keeps each row's user ID in Item.Text, which
        ' EditItem and DeleteItems read, without showing it.
        lvwUsers.Columns.Add("Username", 150, HorizontalAlignment.Left)
        lvwUsers.Columns.Add("First Name", 150, HorizontalAlignment.Left)
        lvwUsers.Columns.Add("Last Name", 150, HorizontalAlignment.Left)
        lvwUsers.Columns.Add("E-Mail", 150, HorizontalAlignment.Left)
        lvwUsers.Columns.Add("Active", 70, HorizontalAlignment.Left)
        lvwUsers.Columns.Add("Date Created", 150, HorizontalAlignment.Left)


        'Set Access Permissions
        If frmMain.ItemPermission(intItemID:=1) = 1 Then
            ' Only a permission value of exactly 1 enables a link here; any other value disables
            ' it.
            cmdAdd.Enabled = True
        Else
            cmdAdd.Enabled = False
        End If

        If frmMain.ItemPermission(intItemID:=2) = 1 Then
            cmdEdit.Enabled = True
        Else
            cmdEdit.Enabled = False
        End If

        If frmMain.ItemPermission(intItemID:=3) = 1 Then
            ' One permission, item 3, governs both delete and undelete.
            cmdDelete.Enabled = True
            cmdUndelete.Enabled = True
        Else
            cmdDelete.Enabled = False
            cmdUndelete.Enabled = False
        End If

        If frmMain.ItemPermission(intItemID:=39) = 1 Then
            ' Item 39 governs viewing, so without it the list is never filled on load.
            cmdRefresh.Enabled = True
            'Load data in the users listview 
            Call modUsers.UsersListRefresh(objListView:=lvwUsers, strFilter:="")
        Else
            cmdRefresh.Enabled = False
        End If

        ' Runs whether or not the list was filled, so the counts appear even for an empty list.
        Call StatusBarUpdate(objListView:=lvwUsers, objLabelAll:=lblTotalItems, objLabelSelected:=lblTotalSelected)

    End Sub

    Private Sub lvwUsers_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs)

        Dim boolClickHeader As Boolean = False
        Dim objSortClick As New SortClass

        ' On an empty list, Items(0) throws, and the empty Catch leaves the existing sorter
        ' unchanged.
        Try

            'Set column object
            objSortClick.column = e.Column

            'Set column sorting type
            If IsNumeric(lvwUsers.Items(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                objSortClick.SortType = 3
            ElseIf IsDate(lvwUsers.Items(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                objSortClick.SortType = 2
            Else
                objSortClick.SortType = 1
            End If

            'Toggle boolean or turn it on.
            If mIntSelectedCol = e.Column Then
                objSortClick.AltSort = True
                mIntSelectedCol = -1

            Else
                mIntSelectedCol = e.Column
            End If

            'Create an instance of the column sorter
            lvwUsers.ListViewItemSorter = objSortClick

        Catch
        End Try

    End Sub

    Private Sub lvwUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Call EditItem()
    End Sub

    Private Sub lvwUsers_ColumnClick1(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwUsers.ColumnClick

        Dim boolClickHeader As Boolean = False
        Dim objSortClick As New SortClass

        ' With no rows, Items(0) throws and the silent Catch skips sorting entirely.
        Try

            'Set column object
            objSortClick.column = e.Column

            'Set column sorting type
            If IsNumeric(lvwUsers.Items(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                ' The sort type is chosen from the first row's cell in the clicked column only:
                ' for example "42" gives 3, a date string gives 2, and a name gives 1.
                objSortClick.SortType = 3
            ElseIf IsDate(lvwUsers.Items(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                objSortClick.SortType = 2
            Else
                objSortClick.SortType = 1
            End If

            'Toggle boolean or turn it on.
            If mIntSelectedCol = e.Column Then
                ' A repeat click on the same column sets AltSort and resets the field to -1, so
                ' the next click counts as new; clicks on column 2, 2, 2 give AltSort False, True,
                ' False.
                objSortClick.AltSort = True
                mIntSelectedCol = -1

            Else
                mIntSelectedCol = e.Column
            End If

            'Create an instance of the column sorter
            lvwUsers.ListViewItemSorter = objSortClick

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' A double-click follows the same selection and permission checks as the Edit link.
    ''' </summary>
    Private Sub lvwUsers_DoubleClick1(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwUsers.DoubleClick
        Call EditItem()
    End Sub

    Private Sub lvwUsers_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwUsers.KeyUp
        ' Selection can change from the keyboard as well as the mouse, so both events refresh the
        ' selected count.
        Call StatusBarUpdate(objListView:=lvwUsers, objLabelAll:=lblTotalItems, objLabelSelected:=lblTotalSelected)
    End Sub

    Private Sub lvwUsers_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvwUsers.MouseClick
        Call StatusBarUpdate(objListView:=lvwUsers, objLabelAll:=lblTotalItems, objLabelSelected:=lblTotalSelected)
    End Sub

    Private Sub RefreshItems()

        ' Only an explicit 0 blocks here, whereas Load enables the link only on 1.
        If frmMain.ItemPermission(intItemID:=39) = 0 Then Exit Sub

        'Reload data in the users listview 
        Call modUsers.UsersListRefresh(objListView:=lvwUsers, strFilter:="")

        Call StatusBarUpdate(objListView:=lvwUsers, objLabelAll:=lblTotalItems, objLabelSelected:=lblTotalSelected)

    End Sub

    Private Sub AddItem()

        If frmMain.ItemPermission(intItemID:=1) = 0 Then Exit Sub

        'Modal form mdi or dialog
        If frmMain.intEditViewMDI = 1 Then
            ' Whether the edit form opens as an MDI child or as a separate window follows
            ' frmMain's setting.
            frmUsersEdit.MdiParent = frmMain
        End If

        'Check window layout
        If frmMain.intEditViewMAX = 1 Then
            frmUsersEdit.WindowState = FormWindowState.Maximized
        End If

        'Set listview object
        frmUsersEdit.objUsersListView = lvwUsers

        'Set filter to previous filter
        frmUsersEdit.strUsersEditFilter = ""
        ' An add starts with no filter or grouping, unlike an edit, which passes its own values
        ' through LoadUserForEdit.
        frmUsersEdit.strUsersEditGroupBy = ""

        'Set refresh flag
        frmUsersEdit.Tag = 0

        'Show edit form
        frmUsersEdit.Show()
        ' Show followed by Focus brings the edit form forward even if it was already open.
        frmUsersEdit.Focus()

    End Sub

    Private Sub EditItem()

        'Check if a item is selected
        If lvwUsers.SelectedItems.Count = 0 Then Exit Sub

        ' Only the first selected row is edited when several are selected; its hidden ID text is
        ' passed as the user ID.
        If frmMain.ItemPermission(intItemID:=2) = 0 Then Exit Sub


        'Modal form mdi or dialog
        Call modUsers.LoadUserForEdit(intUserID:=lvwUsers.SelectedItems(0).Text, _
                                     objListView:=lvwUsers, _
                                     strGroupBy:="", _
                                     strFilter:="")

        'Update status bar
        Call StatusBarUpdate(objListView:=lvwUsers, objLabelAll:=lblTotalItems, objLabelSelected:=lblTotalSelected)

    End Sub

    Private Sub DeleteItems()

        Dim strIDs As String


        ' Empty lists and empty selections both return before any prompt, so the status bar is not
        ' updated on those paths.
        If lvwUsers.Items.Count = 0 Then Exit Sub

        'Check if a item is selected
        If lvwUsers.SelectedItems.Count = 0 Then Exit Sub


        Dim boolAdminSelected As Boolean = False
        For Each objSelectedItem As ListViewItem In lvwUsers.SelectedItems
            ' The row with ID "1" is the Administrator, and including it anywhere in the selection
            ' cancels the whole delete before confirmation.
            If objSelectedItem.Text = "1" Then boolAdminSelected = True
        Next
        If boolAdminSelected Then
            MsgBox(Prompt:="The Administrator Cannot be deleted.", _
                   Buttons:=MsgBoxStyle.Information, _
                   Title:="Delete")
            Exit Sub
        End If

        'Show confirmation message
        If MsgBox(Prompt:="Do you really want to delete the selected item(s)..?", _
                  Buttons:=MsgBoxStyle.Question + MsgBoxStyle.YesNo, _
                  Title:="Delete Item(s)") = MsgBoxResult.Yes Then

            'Check if a multiple items are selected
            If lvwUsers.SelectedItems.Count > 1 Then

                'Collect items for delete
                For X = 0 To lvwUsers.Items.Count - 1
                    ' Selected IDs are joined in list order with a trailing comma that is removed
                    ' afterwards; selecting IDs 4, 7 and 9 builds "4,7,9," and then "4,7,9". That
                    ' string goes as DeleteUser's second argument with 0 as the first, while a
                    ' single selection passes its ID first and 0 second.
                    If lvwUsers.Items(X).Selected = True Then
                        strIDs = strIDs & lvwUsers.Items(X).Text
                        strIDs = strIDs & ","
                    End If
                Next X

                'Remove last comma
                strIDs = strIDs.Remove(Len(strIDs) - 1, 1)

                'Delete user
                frmMain.Users.DeleteUser(0, strIDs, frmMain.intCurrentUserID)


            Else

                'Delete user
                frmMain.Users.DeleteUser(lvwUsers.SelectedItems(0).Text, _
                                         0, _
                                         frmMain.intCurrentUserID)
            End If


            'Refresh listview
            Call modUsers.UsersListRefresh(objListView:=lvwUsers, strFilter:="")

        End If

        'Update status bar
        Call StatusBarUpdate(objListView:=lvwUsers, objLabelAll:=lblTotalItems, objLabelSelected:=lblTotalSelected)

    End Sub

    ''' <summary>
    ''' Unlike the other actions, this method does not check a permission itself; access depends on
    ''' Load's enabling of the Undelete link.
    ''' </summary>
    Private Sub UndeleteItems()

        'Modal form mdi or dialog
        If frmMain.intEditViewMDI = 1 Then
            frmUsersUndelete.MdiParent = frmMain
        End If

        'Check window layout
        If frmMain.intEditViewMAX = 1 Then
            ' Uses the same MDI and maximize settings as AddItem, so the undelete window matches
            ' the edit window layout.
            frmUsersUndelete.WindowState = FormWindowState.Maximized
        End If

        'Show form
        frmUsersUndelete.Show()
        ' The list is not refreshed here, so restored users appear only after a later refresh.
        frmUsersUndelete.Focus()

    End Sub

    Private Sub cmdRefresh_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdRefresh.LinkClicked
        Call RefreshItems()
    End Sub

    Private Sub cmdAdd_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAdd.LinkClicked
        Call AddItem()
    End Sub

    Private Sub cmdEdit_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdEdit.LinkClicked
        Call EditItem()
    End Sub

    ''' <summary>
    ''' Each link handler simply delegates, so the permission and selection checks stay in one place
    ''' per action.
    ''' </summary>
    Private Sub cmdDelete_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdDelete.LinkClicked
        Call DeleteItems()
    End Sub

    Private Sub cmdUndelete_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdUndelete.LinkClicked
        Call UndeleteItems()
    End Sub

End Class
