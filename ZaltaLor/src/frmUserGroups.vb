''' <summary>
''' Shows user groups in a details list view and lets the user add, edit, delete and refresh them
''' through four link labels, each enabled from a frmMain.ItemPermission flag. Load builds the
''' columns, sets each link from its flag and fills the list with active groups only when flag 58 is
''' 1. The link, double-click and key or mouse handlers route into private methods, and those
''' methods update the total and selected labels through StatusBarUpdate. Adding and editing both
''' open a group through LoadUserGroupForEdit, then call frmUserGroupEdit.RefreshUsersForGroup.
''' Column sorting keeps the last clicked column in mIntSelectedCol between clicks.
''' </summary>
Public Class frmUserGroups
    Private Sub frmUserGroups_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Color.White

        lvwUserGroups.View = View.Details
        ' A width of 0 hides the ID column, but each item's Text still holds the group ID that the
        ' edit and delete methods read.
        lvwUserGroups.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwUserGroups.Columns.Add("Group Name", 150, HorizontalAlignment.Left)
        lvwUserGroups.Columns.Add("Description", 200, HorizontalAlignment.Left)
        lvwUserGroups.Columns.Add("Active", 70, HorizontalAlignment.Left)

        ' Load enables a link only when its flag is exactly 1, while RefreshItems and AddItem exit
        ' only when their flag is exactly 0.
        If frmMain.ItemPermission(38) = 1 Then
            cmdAdd.Enabled = True
        Else
            cmdAdd.Enabled = False
        End If

        If frmMain.ItemPermission(56) = 1 Then
            cmdEdit.Enabled = True
        Else
            cmdEdit.Enabled = False
        End If

        If frmMain.ItemPermission(57) = 1 Then
            cmdDelete.Enabled = True
        Else
            cmdDelete.Enabled = False
        End If

        If frmMain.ItemPermission(58) = 1 Then
            cmdRefresh.Enabled = True
            UserGroupListRefresh(lvwUserGroups, " where isactive=1")
        Else
            cmdRefresh.Enabled = False
        End If

        modAdminCustom.StatusBarUpdate(lvwUserGroups, lblTotalItems, lblTotalSelected)

    End Sub

    Private Sub lvwUserGroups_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwUserGroups.ColumnClick
        Dim blnDate As Boolean = False
        Dim rowSorter As New SortClass
        Try
            rowSorter.column = e.Column
            ' The sort kind is judged from the first row alone, and numeric is tested before date.
            ' On an empty list Items(0) throws, and the empty Catch leaves the current order
            ' unchanged.
            If IsNumeric(lvwUserGroups.Items(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                rowSorter.SortType = 3
            ElseIf IsDate(lvwUserGroups.Items(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                rowSorter.SortType = 2
            Else
                rowSorter.SortType = 1
            End If

            ' Clicking the same column twice sets AltSort and resets the tracker to -1, so a third
            ' click sorts normally again. For example, clicks on column 1 give normal, then
            ' AltSort, then normal.
            If mIntSelectedCol = e.Column Then
                rowSorter.AltSort = True
                mIntSelectedCol = -1
            Else
                mIntSelectedCol = e.Column
            End If
            ' Assigning a new sorter makes the list view re-sort at once.
            lvwUserGroups.ListViewItemSorter = rowSorter
        Catch
        End Try
    End Sub

    Private Sub lvwUserGroups_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwUserGroups.DoubleClick
        EditItem()
    End Sub

    Private Sub lvwUserGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwUserGroups.KeyUp
        modAdminCustom.StatusBarUpdate(lvwUserGroups, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub lvwUserGroups_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvwUserGroups.MouseClick
        modAdminCustom.StatusBarUpdate(lvwUserGroups, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub RefreshItems()
        If frmMain.ItemPermission(58) = 0 Then Exit Sub
        UserGroupListRefresh(lvwUserGroups, " where isactive=1")
        modAdminCustom.StatusBarUpdate(lvwUserGroups, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub AddItem()
        Dim lngNewGroupRowID As Integer

        If frmMain.ItemPermission(38) = 0 Then Exit Sub

        ' A placeholder group is stored first, and its returned row ID is what the editor is
        ' loaded with.
        lngNewGroupRowID = frmMain.Users.AddUserGroups("New Group Name", "", 0)
        LoadUserGroupForEdit(lngNewGroupRowID, lvwUserGroups, "", " where isactive=1")

        frmUserGroupEdit.chkActive.Checked = True
        frmUserGroupEdit.RefreshUsersForGroup()

    End Sub

    Private Sub EditItem()

        If lvwUserGroups.SelectedItems.Count = 0 Then Exit Sub

        If frmMain.ItemPermission(56) = 0 Then Exit Sub

        ' The ID comes from the hidden first column of the first selected item, converted with
        ' CInt.
        LoadUserGroupForEdit(CInt(lvwUserGroups.SelectedItems(0).Text), lvwUserGroups, "", " where isactive=1")
        frmUserGroupEdit.RefreshUsersForGroup()
    End Sub

    Private Sub DeleteItems()

        If lvwUserGroups.Items.Count = 0 Then Exit Sub
        If lvwUserGroups.SelectedItems.Count = 0 Then Exit Sub

        ' If any selected item has ID "1", the whole delete stops before the confirmation, so no
        ' other selected groups are deleted either.
        For Each itmSelected As ListViewItem In lvwUserGroups.SelectedItems
            If itmSelected.Text = "1" Then
                MsgBox("The Administrator Group Cannot be deleted.", MsgBoxStyle.Information, "Delete")
                Exit Sub
            End If
        Next

        Dim strIDs As String

        If MsgBox("Do you really want to delete the selected item(s)..?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Delete Item(s)") = MsgBoxResult.Yes Then
            ' With several items selected, the IDs are joined and 0 is passed as the single ID.
            ' With one item, its ID is passed and "0" is passed as the list. For selected IDs 4
            ' and 7, the loop builds "4,7," and the Remove call cuts it to "4,7".
            If lvwUserGroups.SelectedItems.Count > 1 Then
                For i As Integer = 0 To lvwUserGroups.Items.Count - 1
                    If lvwUserGroups.Items(i).Selected = True Then
                        strIDs = strIDs & lvwUserGroups.Items(i).Text
                        strIDs = strIDs & ","
                    End If
                Next
                strIDs = strIDs.Remove(Len(strIDs) - 1, 1)
                frmMain.Users.DeleteUserGroup(0, strIDs)
            Else
                frmMain.Users.DeleteUserGroup(CInt(lvwUserGroups.SelectedItems(0).Text), CStr(0))
            End If
            UserGroupListRefresh(lvwUserGroups, " where isactive=1")
        End If

        ' This also runs when the user answers No, so the selected count stays current.
        modAdminCustom.StatusBarUpdate(lvwUserGroups, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub cmdRefresh_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdRefresh.LinkClicked
        RefreshItems()
    End Sub

    Private Sub cmdAdd_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAdd.LinkClicked
        AddItem()
    End Sub

    Private Sub cmdEdit_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdEdit.LinkClicked
        EditItem()
    End Sub

    Private Sub cmdDelete_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdDelete.LinkClicked
        DeleteItems()
    End Sub

End Class
