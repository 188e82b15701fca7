''' <summary>
''' Edits one user group whose ID is held in Me.Tag: its name, description and active flag, the
''' users that belong to it, and the security items it grants. Load builds the column layouts of the
''' four list views once. Tab changes, category clicks and the Prev/Next buttons then fill those
''' lists through shared refresh routines keyed on Me.Tag. The caller supplies its groups list view
''' and filter through the public fields; Prev/Next walk that list, and Update refreshes it before
''' closing. Membership and permission changes are sent as soon as they are made, while name,
''' description and active flag are saved only by Update.
''' </summary>
Public Class frmUserGroupEdit
    ''' <summary>
    ''' Filter text passed back to UserGroupListRefresh when Update refreshes the caller's list.
    ''' </summary>
    Public strGroupsEditFilter As String
    ''' <summary>
    ''' The caller's groups list, whose rows hold group IDs in their Text and are compared with
    ''' Me.Tag by Prev/Next; when Nothing, Update closes without a refresh.
    ''' </summary>
    Public objGroupsListView As ListView
    Public strGroupsEditGroupBy As String

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Yes runs the save path, which closes the form itself, so Exit Sub avoids a second Close;
        ' if validation fails there, the form stays open showing the status text, and No closes
        ' without saving.
        If MsgBox("Would you like to save any changes?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Save Changes") = MsgBoxResult.Yes Then
            cmdUpdate_Click(sender, e)
            Exit Sub
        End If
        Me.Close()
    End Sub
    ''' <summary>
    ''' Column headings are added only here, once per form; calling the heading routines again would
    ''' add duplicate columns.
    ''' </summary>
    Private Sub frmUserGroupEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Sets the color of the forms at runtime
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        frmUserGroupEdit_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark

        'Builds the initial data structure
        UsersHeading()
        SecurityCatHeading()
        SecurityCatItemHeading()
    End Sub
    ''' <summary>
    ''' An empty Tag means no group is loaded, so neither list is fetched.
    ''' </summary>
    Public Sub RefreshUsersForGroup()
        If Me.Tag.ToString = "" Then Exit Sub

        UsersInGroupListRefresh(lvwGroupUsers, Me.Tag, "")
        UsersListRefresh(lvwAllUsers, "")
    End Sub
    Private Sub UsersHeading()
        ' ID, E-Mail and Date Created have zero width, so they stay hidden but keep their data; ID
        ' is column 0, so an item's Text is the user ID that Add and Remove send.
        lvwAllUsers.View = View.Details
        lvwAllUsers.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwAllUsers.Columns.Add("Username", 150, HorizontalAlignment.Left)
        lvwAllUsers.Columns.Add("First Name", 150, HorizontalAlignment.Left)
        lvwAllUsers.Columns.Add("Last Name", 150, HorizontalAlignment.Left)
        lvwAllUsers.Columns.Add("E-Mail", 0, HorizontalAlignment.Left)
        lvwAllUsers.Columns.Add("Active", 70, HorizontalAlignment.Left)
        lvwAllUsers.Columns.Add("Date Created", 0, HorizontalAlignment.Left)

        ' Same column layout as lvwAllUsers, so the item Text is the user ID here as well.
        lvwGroupUsers.View = View.Details
        lvwGroupUsers.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwGroupUsers.Columns.Add("Username", 150, HorizontalAlignment.Left)
        lvwGroupUsers.Columns.Add("First Name", 150, HorizontalAlignment.Left)
        lvwGroupUsers.Columns.Add("Last Name", 150, HorizontalAlignment.Left)
        lvwGroupUsers.Columns.Add("E-Mail", 0, HorizontalAlignment.Left)
        lvwGroupUsers.Columns.Add("Active", 70, HorizontalAlignment.Left)
        lvwGroupUsers.Columns.Add("Date Created", 0, HorizontalAlignment.Left)
    End Sub

    Private Sub SecurityCatHeading()
        lvwCat.View = View.Details
        ' The hidden ID column comes first, so a row's Text is the category ID that lvwCat_Click
        ' converts to Integer.
        lvwCat.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwCat.Columns.Add("Category Name", 180, HorizontalAlignment.Left)
    End Sub

    Private Sub SecurityCatItemHeading()
        lvwCatItems.View = View.Details
        ' Here the name is column 0 and the ID is subitem 1, the index lvwCatItems_ItemChecked
        ' reads; CatID is subitem 2.
        lvwCatItems.Columns.Add("Item Name", 250, HorizontalAlignment.Left)
        lvwCatItems.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwCatItems.Columns.Add("CatID", 0, HorizontalAlignment.Left)
        ' Each check box toggles one permission for the group through lvwCatItems_ItemChecked.
        lvwCatItems.CheckBoxes = True
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim booActive As Integer
        Dim strValidate As String
        Dim lngItemID As Integer
        strValidate = ""
        ' A name that is empty or made only of blanks is rejected.
        If txtName.Text.Trim = "" Then strValidate = "Group Name" & vbCrLf
        ' strValidate gathers one line per missing field, and any text sorts after the empty
        ' string, so a missing field stops the save and is shown in lblStatus.
        If strValidate > "" Then
            strValidate = "Required fields: " & strValidate
            lblStatus.Text = strValidate
            Exit Sub
        End If

        'Determine if checkbox is checked
        If chkActive.Checked = True Then
            booActive = 1
        Else
            booActive = 0
        End If

        ' With no group ID there is nothing to update, so the form just closes.
        If Me.Tag = 0 Or Me.Tag Is Nothing Then
            Me.Close()
            Exit Sub
        End If

        ' A return of 0 is treated as an error; the message is shown, but the caller's list is
        ' still refreshed and the form still closes. A checked chkActive sends 1.
        lngItemID = frmMain.Users.UpdateUserGroup(Me.Tag, txtName.Text, txtDescription.Text, booActive)
        If lngItemID = 0 Then
            MsgBox("Item update error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
        End If

        If objGroupsListView Is Nothing Then
            Me.Close()
            Exit Sub
        Else
            ' Refreshes the caller's list with the filter it supplied, before the form closes.
            UserGroupListRefresh(objGroupsListView, strGroupsEditFilter)
        End If
        Me.Close()
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Dim lngGroupID As Integer

        ' Only the first selected user is added; its Text is the hidden ID column.
        If lvwAllUsers.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        lngGroupID = frmMain.Users.AddUserToGroup(lvwAllUsers.SelectedItems(0).Text, Me.Tag)
        If lngGroupID = 0 Then
            MsgBox("Item error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
        End If

        ' Both lists are reloaded whether or not the call succeeded.
        RefreshUsersForGroup()
    End Sub

    Private Sub cmdRem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRem.Click
        Dim lngGroupID As Integer
        If lvwGroupUsers.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        ' Only the first selected member is removed, by the ID in its Text.
        lngGroupID = frmMain.Users.DeleteUserFromGroup(lvwGroupUsers.SelectedItems(0).Text, Me.Tag)
        If lngGroupID = 0 Then
            MsgBox("Item error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
        End If

        RefreshUsersForGroup()
    End Sub

    Private Sub cmdPrev_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
        Dim intRecTrack As Integer
        Try

            ' With nothing selected in the caller's list, the row whose Text equals the current
            ' group ID is the starting point. On the first row, the current group stays shown.
            If objGroupsListView.SelectedItems.Count = 0 Then
                For intRecTrack = 0 To objGroupsListView.Items.Count - 1
                    If objGroupsListView.Items.Item(intRecTrack).Text = Me.Tag Then
                        If intRecTrack = 0 Then Exit Sub
                        ' Example: Me.Tag is 7 and row 3's Text is "7", so row 2 becomes selected.
                        ' If no row matches, nothing is selected, SelectedItems(0) below throws,
                        ' and the Catch shows the message.
                        objGroupsListView.Items(intRecTrack - 1).Selected = True
                        Exit For
                    End If
                Next
            Else
                For intRecTrack = 0 To objGroupsListView.Items.Count - 1
                    If objGroupsListView.Items(intRecTrack).Selected = True Then
                        If intRecTrack = 0 Then Exit Sub
                        ' With several rows selected, only the first is moved; the others stay
                        ' selected, and SelectedItems(0) below picks the topmost.
                        objGroupsListView.Items(intRecTrack).Selected = False
                        objGroupsListView.Items(intRecTrack - 1).Selected = True
                        Exit For
                    End If
                Next
            End If

            ' The newly selected row's ID is loaded, category items are cleared, and only the list
            ' on the open tab is refreshed; the other tab reloads when it is selected.
            LoadUserGroupForEdit(objGroupsListView.SelectedItems(0).Text, objGroupsListView, "", "")
            lvwCatItems.Items.Clear()
            Select Case tabDetail.SelectedTab.Tag
                Case "Users"
                    If Me.Tag.ToString = "" Then Exit Sub
                    RefreshUsersForGroup()
                Case "Security"
                    'Get a list of all security categories for the user
                    If Me.Tag.ToString = "" Then Exit Sub
                    UsersGroupCatListRefresh(lvwCat, "")
            End Select

        Catch ex As Exception
            MsgBox("Unable to load the group. " & ex.Message, MsgBoxStyle.Critical, "DorvoTor Error")
        End Try
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click

        Dim intRecTrack As Integer
        Try
            ' Same as cmdPrev_Click, moving down one row. On the last row, the current group
            ' stays shown.
            If objGroupsListView.SelectedItems.Count = 0 Then
                For intRecTrack = 0 To objGroupsListView.Items.Count - 1
                    If objGroupsListView.Items.Item(intRecTrack).Text = Me.Tag Then
                        ' Example: with 5 rows and row 4, the last, matching, the method exits and
                        ' nothing changes.
                        If intRecTrack = objGroupsListView.Items.Count - 1 Then Exit Sub
                        objGroupsListView.Items(intRecTrack + 1).Selected = True
                        Exit For
                    End If
                Next
            Else
                For intRecTrack = 0 To objGroupsListView.Items.Count - 1
                    If objGroupsListView.Items(intRecTrack).Selected = True Then
                        If intRecTrack = objGroupsListView.Items.Count - 1 Then Exit Sub
                        objGroupsListView.Items(intRecTrack).Selected = False
                        objGroupsListView.Items(intRecTrack + 1).Selected = True
                        Exit For
                    End If
                Next
            End If

            ' Same load and refresh steps as in cmdPrev_Click, for the row below.
            LoadUserGroupForEdit(objGroupsListView.SelectedItems(0).Text, objGroupsListView, "", "")
            lvwCatItems.Items.Clear()
            Select Case tabDetail.SelectedTab.Tag
                Case "Users"
                    If Me.Tag.ToString = "" Then Exit Sub
                    RefreshUsersForGroup()
                Case "Security"
                    'Get a list of all security categories for the user
                    If Me.Tag.ToString = "" Then Exit Sub
                    UsersGroupCatListRefresh(lvwCat, "")
            End Select
        Catch ex As Exception
            MsgBox("Unable to load the group. " & ex.Message, MsgBoxStyle.Critical, "DorvoTor Error")
        End Try
    End Sub

    Private Sub lvwCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwCat.Click
        If lvwCat.SelectedItems.Count = 0 Then Exit Sub

        ' Items are listed for the category in the hidden column 0 and the group in Me.Tag.
        UsersGroupCatItemListRefresh(lvwCatItems, CType(lvwCat.SelectedItems(0).Text, Integer), Me.Tag, "")
    End Sub

    ''' <summary>
    ''' Keeps lvwCatItems in step when the arrow keys change the selection, which the Click handler
    ''' does not see.
    ''' </summary>
    Private Sub lvwCat_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwCat.KeyUp
        If lvwCat.SelectedItems.Count = 0 Then Exit Sub

        UsersGroupCatItemListRefresh(lvwCatItems, CType(lvwCat.SelectedItems(0).Text, Integer), Me.Tag, "")
    End Sub

    Private Sub lvwCatItems_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lvwCatItems.ItemChecked
        Dim lngItemID As Integer
        Dim booActive As Integer
        ' While lvwCatItems is hidden, check changes are not sent to the server.
        If lvwCatItems.Visible = False Then Exit Sub

        ' Subitem 1 is the hidden ID column set up in SecurityCatItemHeading.
        lngItemID = CType(lvwCatItems.Items(e.Item.Index).SubItems(1).Text, Integer)

        'Determine if checkbox is checked
        If e.Item.Checked = True Then
            booActive = 1
        End If
        If e.Item.Checked = False Then
            booActive = 0
        End If

        ' The change is saved at once for the group in Me.Tag: a checked box sends 1, a cleared
        ' one 0. lngItemID is reused for the result, and 0 counts as an error.
        lngItemID = frmMain.Users.UpdateUserGroupPermissions(Me.Tag, lngItemID, booActive)
        If lngItemID = 0 Then
            MsgBox("Item error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
        End If
    End Sub

    Private Sub lvwAllUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwAllUsers.DoubleClick
        ' Double-clicking a user adds them, just as the Add button does.
        cmdAdd_Click(sender, e)
    End Sub

    Private Sub lvwGroupUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwGroupUsers.DoubleClick
        ' Double-clicking a member removes them, just as the Remove button does.
        cmdRem_Click(sender, e)
    End Sub

    Private Sub tabDetail_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles tabDetail.SelectedTabChanged
        ' Each tab loads its data only when shown, and not while no group is loaded.
        Select Case e.Tab.Tag
            Case "Users"
                If Me.Tag = "" Then Exit Sub
                RefreshUsersForGroup()
            Case "Security"
                If Me.Tag = "" Then Exit Sub
                UsersGroupCatListRefresh(lvwCat, "")
        End Select
    End Sub
    Private Sub editToolbar_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles editToolbar.ToolClick
        ' The Save and Close toolbar keys map onto the button handlers; any other key does
        ' nothing.
        Select Case e.Tool.Key
            Case "Save"
                cmdUpdate_Click(sender, e)
            Case "Close"
                cmdClose_Click(sender, e)
        End Select
    End Sub
End Class
