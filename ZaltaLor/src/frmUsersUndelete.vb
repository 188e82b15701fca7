''' <summary>
''' Shows the users whose deleted flag is 1 and lets the operator restore the selected ones. Load
''' adds the columns and fills the list. Undelete sends the selected IDs to
''' frmMain.Users.UnDeleteUser, then refreshes this list and the list on frmUsers before closing.
''' Clicking a column header sets a SortClass on the list view, and the toolbar buttons are routed
''' to the same handlers as the command buttons.
''' </summary>
Public Class frmUsersUndelete
    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click

        UsersListRefresh(frmUsers.lvwUsers, "")
        Me.Close()

    End Sub

    Private Sub frmUsersUndelete_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        Me.frmUsersUndelete_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark

        lvwUsers.View = View.Details
        ' The ID column has width 0, so it is hidden, yet each item's Text holds the id that
        ' Undelete reads.
        lvwUsers.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwUsers.Columns.Add("User Name", 150, HorizontalAlignment.Left)
        lvwUsers.Columns.Add("First Name", 150, HorizontalAlignment.Left)
        lvwUsers.Columns.Add("Last Name", 150, HorizontalAlignment.Left)
        lvwUsers.Columns.Add("E-Mail", 150, HorizontalAlignment.Left)
        lvwUsers.Columns.Add("Active", 70, HorizontalAlignment.Left)
        lvwUsers.Columns.Add("Date Created", 150, HorizontalAlignment.Left)

        UndeleteUsersListRefresh()

    End Sub
    Private Sub UndeleteUsersListRefresh()

        Dim users As DataSet, user As DataRow, lstListView As ListViewItem
        users = frmMain.Users.ListUsers(" where deleted=1")

        lvwUsers.Items.Clear()
        ' The sorter is cleared before filling, so rows appear in dataset order and no earlier
        ' column sort carries over.
        lvwUsers.ListViewItemSorter = Nothing
        lvwUsers.BeginUpdate()
        lvwUsers.Visible = False

        For Each user In users.Tables("users").Rows

            lstListView = lvwUsers.Items.Add(user("id").ToString)
            lstListView.SubItems.Add(user("usernames").ToString)
            lstListView.SubItems.Add(user("firstname").ToString)
            lstListView.SubItems.Add(user("lastname").ToString)
            lstListView.SubItems.Add(user("email").ToString)
            ' The string is implicitly converted for the comparison with 1, and any other value
            ' shows "No".
            If user("isactive").ToString = 1 Then
                lstListView.SubItems.Add("Yes")
            Else
                lstListView.SubItems.Add("No")
            End If
            lstListView.SubItems.Add(user("datecreated").ToString)
        Next

        lvwUsers.EndUpdate()
        lvwUsers.Visible = True


    End Sub

    Private Sub cmdUndelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUndelete.Click

        Dim i As Integer, strId As String
        If lvwUsers.Items.Count = 0 Then Exit Sub
        If lvwUsers.SelectedItems.Count = 0 Then Exit Sub

        ' With several rows selected, for example ids 4 and 9, the loop builds "4,9,", then the
        ' trailing comma is removed and "4,9" is passed as the second argument with 0 as the
        ' first.
        If lvwUsers.SelectedItems.Count > 1 Then
            For i = 0 To lvwUsers.Items.Count - 1
                If lvwUsers.Items(i).Selected Then
                    strId = strId & lvwUsers.Items(i).Text
                    strId = strId & ","
                End If
            Next i
            strId = strId.Remove(Len(strId) - 1, 1)
            frmMain.Users.UnDeleteUser(0, strId)
        Else
            ' With a single selection, the id goes in the first argument and 0 in the second.
            frmMain.Users.UnDeleteUser(lvwUsers.SelectedItems(0).Text, 0)
        End If

        UndeleteUsersListRefresh()
        UsersListRefresh(frmUsers.lvwUsers, "")
        Me.Close()

    End Sub

    Private Sub lvwUsers_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwUsers.ColumnClick

        Dim blnClean As Boolean = False
        Dim vSort As New SortClass

        ' If the list is empty, Items(0) throws, the exception is swallowed, and the click changes
        ' nothing.
        Try
            vSort.column = e.Column
            ' Only the first row's text decides the sort type: 3 for numeric, 2 for date, 1 for
            ' text.
            If IsNumeric(lvwUsers.Items.Item(0).SubItems(e.Column()).Text.ToUpper().Trim) Then
                vSort.SortType = 3
            ElseIf IsDate(lvwUsers.Items.Item(0).SubItems(e.Column()).Text.ToUpper().Trim) Then
                vSort.SortType = 2
            Else
                vSort.SortType = 1
            End If
            ' A second click on the same column sets AltSort and resets mIntSelectedCol to -1, so
            ' a third click sorts the normal way again.
            If mIntSelectedCol = e.Column() Then
                vSort.AltSort = True
                mIntSelectedCol = -1
            Else
                mIntSelectedCol = e.Column()
            End If

            lvwUsers.ListViewItemSorter = vSort

        Catch ex As Exception
        End Try

    End Sub


    Private Sub editToolbar_ToolClick(ByVal sender As Object, _
    ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles editToolbar.ToolClick

        ' "Close" and "Close2" both close the form.
        Select Case e.Tool.Key
            Case "Close"
                cmdClose_Click(sender, e)
            Case "Undelete"
                cmdUndelete_Click(sender, e)
            Case "Close2"
                cmdClose_Click(sender, e)
        End Select

    End Sub
End Class
