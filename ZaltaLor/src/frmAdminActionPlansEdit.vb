' Edits one action plan and its list of plan items. Tag holds the plan's ID, with zero meaning the
' plan is not yet saved. Saving calls AddActionPlan or UpdateActionPlan and then refreshes the
' caller's plan list if one was supplied. Items can only be added once the plan has an ID, because
' the item editor is given that ID and this form's item list so it can refresh it.
Option Explicit On

Imports Infragistics.Win

Public Class frmAdminActionPlansEdit

    ''' <summary>
    ''' Plan list on the calling form. When left as Nothing, saving closes the form without
    ''' refreshing any list.
    ''' </summary>
    Public objActionPlansListView As ListView
    ''' <summary>
    ''' Filter passed back to ActionPlanListRefresh so the caller's list keeps the same filter after
    ''' a save.
    ''' </summary>
    Public strActionPlanEditFilter As String


    Private Sub frmAdminActionPlansEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Office2007ColorTable.Colors.TabSelectedGradientDark
        frmAdminActionPlansEdit_Fill_Panel.BackColor = Office2007ColorTable.Colors.TabSelectedGradientDark

        ' Fills the user combo so cboPlanUser.SelectedValue can be read as the user ID when
        ' saving.
        ListUsernames(cboPlanUser)

        'Load the plan headings
        LoadPlanHeadings()

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub LoadPlanHeadings()

        ' Columns are added on each load, so the grid starts with one set of columns per instance
        ' of the form.
        lvwPlanItems.View = View.Details

        ' The zero-width ID column is hidden but its text is the item ID that edit and delete read
        ' from SelectedItems(0).Text.
        lvwPlanItems.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwPlanItems.Columns.Add("Type", 150, HorizontalAlignment.Left)
        lvwPlanItems.Columns.Add("Reference", 150, HorizontalAlignment.Left)
        lvwPlanItems.Columns.Add("Due Date", 100, HorizontalAlignment.Left)
        lvwPlanItems.Columns.Add("Time Due", 100, HorizontalAlignment.Left)
        lvwPlanItems.Columns.Add("Assigned To", 150, HorizontalAlignment.Left)

    End Sub

    Private Sub chkStartWhenExecuted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStartWhenExecuted.CheckedChanged
        ' When the plan starts on execution, the start date is sent as an empty string, so the
        ' picker is disabled.
        If chkStartWhenExecuted.Checked = True Then
            dtpStartDate.Enabled = False
        Else
            dtpStartDate.Enabled = True
        End If
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click

        Dim intActive As Integer
        Dim intUser As Integer
        Dim intActionPlanID As Integer
        Dim intSkipWeekends As Integer
        Dim strErrors As String = ""
        Dim strStartDate As String

        'Check required fields
        If txtName.Text = "" Or txtName.Text = " " Then strErrors = "Plan Name; "

        'Check for required fields
        If strErrors > "" Then
            strErrors = "Required fields: " & strErrors
            lblStatusMain.Text = strErrors
            Exit Sub
        End If

        If chkActive.Checked = True Then intActive = 1 Else intActive = 0
        If chkSkipWeekends.Checked = True Then intSkipWeekends = 1 Else intSkipWeekends = 0
        If cboPlanUser.Text = "" Or cboPlanUser.Text = " " Then intUser = 0 Else intUser = CInt(cboPlanUser.SelectedValue)
        ' The date is built as day/month/year with no zero padding, so day 5 of month 3 becomes
        ' "5/3/" followed by the year.
        If chkStartWhenExecuted.Checked = True Then strStartDate = "" Else strStartDate = dtpStartDate.Value.Day & "/" & dtpStartDate.Value.Month & "/" & dtpStartDate.Value.Year

        ' Zero in Tag means a new plan; the ID returned by AddActionPlan is stored back in Tag, so
        ' saving again updates instead of adding.
        If Me.Tag = 0 Or Nothing Then

            'Add a new item
            intActionPlanID = frmMain.Activities.AddActionPlan(txtName.Text, txtDescription.Text, intActive, intUser, intSkipWeekends, strStartDate, 0)

            ' A returned ID of zero is treated as a failed insert, and the form stays open.
            If intActionPlanID = 0 Then
                MsgBox("Item creation error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
                Exit Sub
            Else
                Me.Tag = intActionPlanID
            End If

        Else

            'Update an existing item
            intActionPlanID = frmMain.Activities.UpdateActionPlan(CInt(Me.Tag), txtName.Text, txtDescription.Text, intActive, intUser, intSkipWeekends, strStartDate, 0)

            ' UpdateActionPlan returns zero on failure, and the form then stays open so the edits
            ' are not lost.
            If intActionPlanID = 0 Then
                MsgBox("Item update error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
                Exit Sub
            End If
        End If

        If objActionPlansListView Is Nothing Then
            Me.Close()
            Exit Sub
        End If

        'Refresh the plans list
        ActionPlanListRefresh(objActionPlansListView, strActionPlanEditFilter)

        Me.Close()

    End Sub

    ''' <summary>
    ''' Items need a saved plan ID, so nothing happens until the plan has been saved once.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click

        'Check in an ID has been set
        If Me.Tag = 0 Or Nothing Then Exit Sub

        ' The item editor gets this form's item list so it can refresh it after saving an item.
        frmAdminActionPlansItemsEdit.objActionPlanItems = lvwPlanItems
        frmAdminActionPlansItemsEdit.intActionPlanID = CInt(Me.Tag)
        frmAdminActionPlansItemsEdit.Show()
        frmAdminActionPlansItemsEdit.Focus()

    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click

        ' Only the first selected item is edited, using the hidden ID column as its ID.
        If lvwPlanItems.SelectedItems.Count = 0 Then Exit Sub

        'Lodad the item for editing
        LoadActionPlanItemForEdit(CInt(lvwPlanItems.SelectedItems(0).Text), CInt(Me.Tag), lvwPlanItems, "")

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        Dim intCounter As Integer
        Dim intLength As Integer
        Dim strListItemIDs As String

        If lvwPlanItems.SelectedItems.Count = 0 Then Exit Sub

        'Ask the user if they are sure before we delete anything
        If MsgBox("Do you really want to delete the selected item(s)..?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete Item(s)") = MsgBoxResult.Yes Then

            'Determine if we are deleting one item or more
            If lvwPlanItems.SelectedItems.Count > 1 Then

                'Loop through the items and places their ids in a comma delimeted string
                For intCounter = 0 To lvwPlanItems.Items.Count - 1
                    ' Selected IDs are joined with a trailing comma, for example IDs 12 and 15
                    ' give "12,15," and the last comma is then removed to give "12,15".
                    If lvwPlanItems.Items(intCounter).Selected = True Then
                        strListItemIDs = strListItemIDs & lvwPlanItems.Items(intCounter).Text
                        strListItemIDs = strListItemIDs & ","
                    End If
                Next

                'Remove the extra comma which is at the end
                intLength = Len(strListItemIDs)
                ' Only reached when more than one item is selected, so the string is never empty
                ' here.
                strListItemIDs = strListItemIDs.Remove(intLength - 1, 1)

                'Delete the selected items
                frmMain.Activities.DeleteActionPlanItem(0, strListItemIDs)

            Else

                'Delete the selected item
                frmMain.Activities.DeleteActionPlanItem(CInt(lvwPlanItems.SelectedItems(0).Text), 0)

            End If
        End If

        'Refresh the item list
        ActionPlanItemsListRefresh(lvwPlanItems, CInt(Me.Tag))

    End Sub

    Private Sub lvwPlanItems_ColumnClick(ByVal sender As Object, _
                                   ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwPlanItems.ColumnClick

        'Sort column in ascending order
        Dim blAltSort As Boolean = False
        ' The sort type comes from the first row's text in the clicked column, checked as numeric
        ' (3), then date (2), then text (1). An empty list throws on Items(0), and the empty Catch
        ' leaves the list unsorted.
        Dim lvwColumnSorter As New SortClass
        Try

            ' Set the SortKey to the Column clicked
            lvwColumnSorter.column = e.Column

            'Set the sort type
            If IsNumeric(lvwPlanItems.Items(0).SubItems(e.Column).Text.ToUpper.Trim) = True Then
                lvwColumnSorter.SortType = 3
            ElseIf IsDate(lvwPlanItems.Items(0).SubItems(e.Column).Text.ToUpper.Trim) = True Then
                lvwColumnSorter.SortType = 2
            Else
                lvwColumnSorter.SortType = 1
            End If

            ' Clicking the same column twice in a row sets AltSort and resets the tracked column
            ' to -1, so a third click sorts the normal way again.
            If mIntSelectedCol = e.Column Then
                lvwColumnSorter.AltSort = True
                mIntSelectedCol = -1
            Else
                mIntSelectedCol = e.Column
            End If

            ' Assign the comparer to the ListView.
            Me.lvwPlanItems.ListViewItemSorter = lvwColumnSorter
        Catch
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' A double-click reuses the Edit button's handler, so the same selection check applies.
    ''' </summary>
    Private Sub lvwPlanItems_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwPlanItems.DoubleClick
        cmdEdit_Click(sender, e)
    End Sub


    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            Case "Close"
                Me.Close()
        End Select
    End Sub
End Class
