''' <summary>
''' Shows support cases as a folder tree beside a list view, with preview panes for the selected
''' case and commands to add, edit, delete, assign and go to cases. Load builds the list columns,
''' fills the folder tree, enables commands from frmMain.ItemPermission and loads the list. Choosing
''' a tree node sets intSelectedFolderID and reloads the list. Selecting a row calls StartPreview,
''' which fetches the preview data on the UI thread; BackgroundWorkerDetails unpacks four strings
''' and its completion handler shows them. The add, edit and assign paths pass the list view,
''' grouping and folder to other forms so those forms can reload this list the same way.
''' </summary>
Public Class frmSupportCases
    'Members
    Public strSupportCaseGroupBy As String
    ''' <summary>
    ''' Folder whose cases are listed, taken from a tree node's Tag. It keeps the Integer default of
    ''' 0 until a node is chosen, so the first load in Load uses folder 0.
    ''' </summary>
    Public intSelectedFolderID As Integer
    ''' <summary>
    ''' The UI thread fills this before starting the worker. The worker reads it and sets it to
    ''' Nothing, and the four preview strings carry the results back.
    ''' </summary>
    Private dsDetails As DataSet
    ''' <summary>
    ''' Written by DoWork and read by RunWorkerCompleted, which runs only after DoWork has returned,
    ''' so the two never touch these at the same time.
    ''' </summary>
    Dim strSummary As String
    Dim strDescription As String
    Dim strResolution As String
    Dim strWorkaround As String
    ''' <summary>
    ''' Set when the selection changes while the worker is still running. The completion handler
    ''' clears it and starts one more preview, so several quick selection changes lead to a single
    ''' final preview.
    ''' </summary>
    Private booPreviewPending As Boolean

    ''' <summary>
    ''' Callers must make sure at least one row is selected. The preview uses the first selected
    ''' row's hidden ID column. The dataset is filled here on the UI thread and the worker only
    ''' unpacks it. While the worker is busy, dsDetails is left alone and only the pending flag is
    ''' set.
    ''' </summary>
    Private Sub StartPreview()
        If Me.BackgroundWorkerDetails.IsBusy Then
            booPreviewPending = True
        Else
            dsDetails = frmMain.CustomerService.GetSupportCasePreview(lvwSupportCases.SelectedItems(0).Text)
            Me.BackgroundWorkerDetails.RunWorkerAsync()
        End If
    End Sub

    Private Sub frmSupportCases_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.BackColor = Color.White
        lvwSupportCases.View = View.Details
        ' The width-0 ID column is hidden, but its text is the Item.Text that the preview, edit,
        ' delete and assign code use as the case ID, so it must stay the first column.
        lvwSupportCases.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwSupportCases.Columns.Add("Case Number", 100, HorizontalAlignment.Left)
        lvwSupportCases.Columns.Add("Status", 130, HorizontalAlignment.Left)
        lvwSupportCases.Columns.Add("Product", 130, HorizontalAlignment.Left)
        lvwSupportCases.Columns.Add("Summary", 300, HorizontalAlignment.Left)
        lvwSupportCases.Columns.Add("Assigned To", 150, HorizontalAlignment.Left)
        lvwSupportCases.Columns.Add("Date Created", 130, HorizontalAlignment.Left)
        lvwSupportCases.Columns.Add("Description", 0, HorizontalAlignment.Left)

        strSupportCaseGroupBy = ""

        ' Fills the folder tree before any list load, so the user has folders to pick from.
        SupportCaseFoldersRefresh(tvwTreeview, "", "")

        ' These permission blocks run in order and each writes cmdGoTo. The last block sets it in
        ' both branches, so the final state of cmdGoTo matches ItemPermission(44) alone. For
        ' example, if 19 is granted and 44 is not, cmdGoTo ends disabled.
        If frmMain.ItemPermission(18) = 1 Then
            Me.cmdAdd.Enabled = True
        Else
            Me.cmdAdd.Enabled = False
            Me.cmdGoTo.Enabled = False
        End If

        If frmMain.ItemPermission(19) = 1 Then
            Me.cmdEdit.Enabled = True
            Me.cmdGoTo.Enabled = True
        Else
            Me.cmdEdit.Enabled = False
            Me.cmdGoTo.Enabled = False
        End If

        If frmMain.ItemPermission(20) = 1 Then
            Me.cmdDelete.Enabled = True
        Else
            Me.cmdDelete.Enabled = False
        End If

        ' The case list is loaded only when this permission is granted. Otherwise the list stays
        ' empty and the status bar shows the empty list.
        If frmMain.ItemPermission(44) = 1 Then
            Me.cmdRefresh.Enabled = True
            Me.cmdGoTo.Enabled = True
            SupportCaseListRefresh(lvwSupportCases, strSupportCaseGroupBy, intSelectedFolderID, "")
        Else
            Me.cmdRefresh.Enabled = False
            Me.cmdGoTo.Enabled = False
        End If

        'When all loaded refresh the status bar
        StatusBarUpdate(lvwSupportCases, lblTotalItems, lblTotalSelected)
    End Sub
    Private Sub mnuShowLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShowLeft.Click
        SplitContainer1.Panel1Collapsed = False
    End Sub
    Private Sub mnuHideLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHideLeft.Click
        SplitContainer1.Panel1Collapsed = True
    End Sub
    ''' <summary>
    ''' The menu items call the same helpers as the link labels, so the permission check in each
    ''' helper applies to both.
    ''' </summary>
    Private Sub mnuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click
        'Refresh
        RefreshItems()
    End Sub
    Private Sub mnuAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdd.Click
        'Add
        AddItem()
    End Sub
    Private Sub mnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit.Click
        'Edit
        EditItem()
    End Sub
    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        'Delete
        DeleteItems()
    End Sub
    Private Sub mnuGoTo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGoTo.Click
        GotoItem()
    End Sub
    ''' <summary>
    ''' Regroups the rows already loaded instead of reloading them. The stored key keeps later
    ''' refreshes and the edit and assign forms on the same grouping.
    ''' </summary>
    Private Sub mnuGroupStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupStatus.Click
        If frmMain.ItemPermission(44) = 1 Then
            strSupportCaseGroupBy = "Status"
            CreateSupportListViewGroups(lvwSupportCases, "Status")

            'When all loaded refresh the status bar
            StatusBarUpdate(lvwSupportCases, lblTotalItems, lblTotalSelected)
        End If
    End Sub
    Private Sub mnuGroupProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupProduct.Click
        If frmMain.ItemPermission(44) = 1 Then
            strSupportCaseGroupBy = "Product"
            CreateSupportListViewGroups(lvwSupportCases, "Product")

            'When all loaded refresh the status bar
            StatusBarUpdate(lvwSupportCases, lblTotalItems, lblTotalSelected)
        End If
    End Sub
    Private Sub mnuGroupAssigned_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupAssigned.Click
        If frmMain.ItemPermission(44) = 1 Then
            strSupportCaseGroupBy = "Assigned"
            CreateSupportListViewGroups(lvwSupportCases, "Assigned")

            'When all loaded refresh the status bar
            StatusBarUpdate(lvwSupportCases, lblTotalItems, lblTotalSelected)
        End If
    End Sub
    ''' <summary>
    ''' Removing the grouping reloads the list from the source with an empty key instead of clearing
    ''' the groups in place.
    ''' </summary>
    Private Sub mnuGroupNone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGroupNone.Click
        If frmMain.ItemPermission(44) = 1 Then
            strSupportCaseGroupBy = ""
            SupportCaseListRefresh(lvwSupportCases, "", intSelectedFolderID, "")

            'When all loaded refresh the status bar
            StatusBarUpdate(lvwSupportCases, lblTotalItems, lblTotalSelected)
        End If
    End Sub
    ''' <summary>
    ''' Only the last row's values are kept when the preview table has several rows. If anything
    ''' throws, the error is swallowed and any of the four preview strings not yet read stay empty.
    ''' </summary>
    Private Sub BackgroundWorkerDetails_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerDetails.DoWork
        'Worker for show the background preview
        strSummary = ""
        strDescription = ""
        strResolution = ""
        strWorkaround = ""
        Try
            ' If the table is missing, Tables returns Nothing and the loop throws. That error is
            ' swallowed, dsDetails is not cleared, and the next StartPreview overwrites it anyway.
            ' ToString turns DBNull values into empty strings.
            For Each dr As DataRow In dsDetails.Tables("supportcasepreview").Rows
                strSummary = dr.Item("summary").ToString
                strDescription = dr.Item("description").ToString
                strResolution = dr.Item("resolution").ToString
                strWorkaround = dr.Item("workaround").ToString
            Next

            'Clear dSet
            dsDetails = Nothing
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the UI thread. The summary goes in as plain text and the other three as rich text.
    ''' If one rich-text assignment throws, the boxes after it keep their previous content.
    ''' </summary>
    Private Sub BackgroundWorkerDetails_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerDetails.RunWorkerCompleted
        Me.txtSummary.Text = strSummary

        Try
            Me.txtDescription.RichText = strDescription
            Me.txtResolution.RichText = strResolution
            Me.txtWorkaround.RichText = strWorkaround
        Catch ex As Exception
        End Try

        ' Checks the selection again before replaying the preview, because the user may have
        ' cleared it while the worker was running.
        If booPreviewPending Then
            booPreviewPending = False
            If lvwSupportCases.SelectedItems.Count > 0 Then StartPreview()
        End If

    End Sub
    Private Sub mnuEditDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEditDetails.Click
        EditItem()
    End Sub
    Private Sub mnuDeleteDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDeleteDetails.Click
        DeleteItems()
    End Sub
    ''' <summary>
    ''' Any key released in the tree reloads the list for the currently selected node, so moving
    ''' with the arrow keys also changes the folder. Tag is converted to Integer implicitly.
    ''' </summary>
    Private Sub tvwTreeview_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvwTreeview.KeyUp
        If frmMain.ItemPermission(44) = 1 Then
            intSelectedFolderID = tvwTreeview.SelectedNode.Tag
            SupportCaseListRefresh(lvwSupportCases, strSupportCaseGroupBy, intSelectedFolderID, "")

            'When all loaded refresh the status bar
            StatusBarUpdate(lvwSupportCases, lblTotalItems, lblTotalSelected)
        End If
    End Sub
    ''' <summary>
    ''' Uses e.Node instead of SelectedNode, because the selection may not have changed yet when
    ''' this event fires.
    ''' </summary>
    Private Sub tvwTreeview_NodeMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwTreeview.NodeMouseClick
        If frmMain.ItemPermission(44) = 1 Then
            intSelectedFolderID = e.Node.Tag
            SupportCaseListRefresh(lvwSupportCases, strSupportCaseGroupBy, intSelectedFolderID, "")

            'When all loaded refresh the status bar
            StatusBarUpdate(lvwSupportCases, lblTotalItems, lblTotalSelected)
        End If
    End Sub
    Private Sub lvwSupportCases_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwSupportCases.Click
        ' CancelAsync only asks the worker to stop, so IsBusy can still be true inside
        ' StartPreview. In that case the click only sets the pending flag.
        If Me.BackgroundWorkerDetails.IsBusy Then
            Me.BackgroundWorkerDetails.CancelAsync()
        End If

        ' With no row selected, the click clears all four preview panes instead of starting a
        ' preview.
        If lvwSupportCases.SelectedItems.Count > 0 Then
            StartPreview()

            'When all loaded refresh the status bar
            StatusBarUpdate(lvwSupportCases, lblTotalItems, lblTotalSelected)
        Else
            txtSummary.Text = ""
            txtDescription.Text = ""
            txtResolution.Text = ""
            txtWorkaround.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Picks the comparer type from the first row's text in the clicked column: numeric text gives
    ''' 3, a date gives 2, anything else gives 1. For example, "1024" gives 3 and "Open" gives 1. On
    ''' an empty list Items(0) throws, the error is caught, and the list is not sorted.
    ''' </summary>
    Private Sub lvwSupportCases_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwSupportCases.ColumnClick
        Dim booSuccess As Boolean

        Dim itemComparer As New SortClass
        Try
            'Sort column clicked
            itemComparer.column = e.Column

            'Default return as string sort
            booSuccess = False

            If IsNumeric(lvwSupportCases.Items(0).SubItems(e.Column).Text.ToUpper.Trim) = True Then
                itemComparer.SortType = 3
            ElseIf IsDate(lvwSupportCases.Items(0).SubItems(e.Column).Text.ToUpper.Trim) = True Then
                itemComparer.SortType = 2
            Else
                itemComparer.SortType = 1
            End If

            ' Clicking the same column again sets AltSort and resets the stored column to -1, so a
            ' third click sorts that column the normal way again.
            If mIntSelectedCol = e.Column Then
                itemComparer.AltSort = True
                mIntSelectedCol = -1
            Else
                mIntSelectedCol = e.Column
            End If

            ' Set the ListViewItemSorter property to a new ListViewItemComparer
            ' object. Setting this property immediately sorts the 
            ' ListView using the ListViewItemComparer object.
            lvwSupportCases.ListViewItemSorter = itemComparer
        Catch
            'No worries
        End Try
    End Sub
    ''' <summary>
    ''' When several rows are selected, only the first selected row is opened for editing.
    ''' </summary>
    Private Sub lvwSupportCases_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwSupportCases.DoubleClick
        If Me.BackgroundWorkerDetails.IsBusy Then Me.BackgroundWorkerDetails.CancelAsync()
        EditItem()
    End Sub
    ''' <summary>
    ''' Works like the click handler, but when nothing is selected it leaves the preview panes
    ''' unchanged.
    ''' </summary>
    Private Sub lvwSupportCases_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwSupportCases.KeyUp
        If Me.BackgroundWorkerDetails.IsBusy Then
            Me.BackgroundWorkerDetails.CancelAsync()
        End If

        If lvwSupportCases.SelectedItems.Count > 0 Then
            StartPreview()

            'When all loaded refresh the status bar
            StatusBarUpdate(lvwSupportCases, lblTotalItems, lblTotalSelected)
        End If
    End Sub
    ''' <summary>
    ''' Passes the list view, grouping, filter and folder to frmAssignTo so that form can reload
    ''' this list with the same view.
    ''' </summary>
    Private Sub cmdAssignTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAssignTo.Click
        If frmMain.ItemPermission(19) = 1 Then
            If lvwSupportCases.SelectedItems.Count() = 0 Then
                Exit Sub
            Else
                'Load the assign to screen
                frmAssignTo.Show()
                frmAssignTo.Focus()

                'Provide the parameters
                frmAssignTo.strItemType = "Support Cases"
                frmAssignTo.objItemsListView = lvwSupportCases
                frmAssignTo.strItemsGroupBy = strSupportCaseGroupBy
                frmAssignTo.strItemsFilter = ""
                frmAssignTo.intItemsEditFolderID = intSelectedFolderID

                'Assign To
                'Check if single of multiple items
                If lvwSupportCases.SelectedItems.Count > 1 Then
                    Dim i As Integer
                    Dim strItemsListID As String

                    'Multiple items, build the ID scope and populate the Assign To field
                    For i = 0 To lvwSupportCases.Items.Count - 1
                        If lvwSupportCases.Items(i).Selected = True Then
                            strItemsListID &= lvwSupportCases.Items(i).Text
                            strItemsListID &= ","
                        End If
                    Next

                    'Remove last comma
                    strItemsListID = strItemsListID.Remove(Len(strItemsListID) - 1, 1)

                    frmAssignTo.strItemListID = strItemsListID
                Else
                    'Single item. Populate
                    frmAssignTo.intItemID = lvwSupportCases.SelectedItems(0).Text
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses the edit permission and the MDI and maximize preferences from frmMain. No selected case
    ''' is passed to the form it opens.
    ''' </summary>
    Private Sub GotoItem()
        'Opens the dialog to where the item will be
        If frmMain.ItemPermission(19) = 1 Then
            'Open as MDI or popup
            If frmMain.intEditViewMDI = 1 Then
                frmSupportCaseGoTo.MdiParent = frmMain
            End If

            'Open as maximised or normal
            If frmMain.intEditViewMAX = 1 Then
                frmSupportCaseGoTo.WindowState = FormWindowState.Maximized
            End If

            'Open the form
            frmSupportCaseGoTo.Show()
            frmSupportCaseGoTo.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Reloads the list with the current grouping and folder, so the view stays the same.
    ''' </summary>
    Private Sub RefreshItems()
        If frmMain.ItemPermission(44) = 1 Then
            SupportCaseListRefresh(lvwSupportCases, strSupportCaseGroupBy, intSelectedFolderID, "")

            'When all loaded refresh the status bar
            StatusBarUpdate(lvwSupportCases, lblTotalItems, lblTotalSelected)
        End If
    End Sub
    ''' <summary>
    ''' Passes the list view, grouping and folder so the edit form can reload this list after
    ''' saving. Tag is set to 0 before Show.
    ''' </summary>
    Private Sub AddItem()
        If frmMain.ItemPermission(18) = 1 Then
            'Open as MDI or popup
            If frmMain.intEditViewMDI = 1 Then
                frmSupportCaseEdit.MdiParent = frmMain
            End If

            'Open as maximised or normal
            If frmMain.intEditViewMAX = 1 Then
                frmSupportCaseEdit.WindowState = FormWindowState.Maximized
            End If

            'Pass object to editing form for update
            frmSupportCaseEdit.objSupportCaseListView = lvwSupportCases
            frmSupportCaseEdit.strSupportCaseEditFilter = ""
            frmSupportCaseEdit.strSupportEditCaseGroupBy = strSupportCaseGroupBy
            frmSupportCaseEdit.intSupportEditFolderID = intSelectedFolderID
            frmSupportCaseEdit.Tag = 0
            frmSupportCaseEdit.Show()
            frmSupportCaseEdit.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Only the first selected row is loaded, even when several are selected.
    ''' </summary>
    Private Sub EditItem()
        If frmMain.ItemPermission(19) = 1 Then
            If lvwSupportCases.SelectedItems.Count() = 0 Then
                Exit Sub
            Else
                LoadSupportCaseForEdit(lvwSupportCases.SelectedItems(0).Text, lvwSupportCases, strSupportCaseGroupBy, intSelectedFolderID, "")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Several selected rows are sent as a comma-separated list with 0 as the single ID. One row is
    ''' sent as its ID with "0" as the list. The list reloads only after the user confirms, but the
    ''' status bar updates even when the user answers No.
    ''' </summary>
    Private Sub DeleteItems()
        If frmMain.ItemPermission(20) = 1 Then
            If lvwSupportCases.SelectedItems.Count() = 0 Then
                Exit Sub
            Else
                If MsgBox("Do you really want to delete the selected item(s)..?", vbQuestion + vbYesNo, "Delete Item(s)") = vbYes Then
                    'Check if single of multiple items
                    If lvwSupportCases.SelectedItems.Count > 1 Then
                        Dim i As Integer
                        Dim strItemsListID As String

                        'Multiple items, build the ID scope and delete
                        For i = 0 To lvwSupportCases.Items.Count - 1
                            If lvwSupportCases.Items(i).Selected = True Then
                                strItemsListID &= lvwSupportCases.Items(i).Text
                                strItemsListID &= ","
                            End If
                        Next

                        'Remove last comma
                        strItemsListID = strItemsListID.Remove(Len(strItemsListID) - 1, 1)

                        'Delete Product 
                        frmMain.CustomerService.DeleteSupportCase(0, strItemsListID)
                    Else
                        'Single item, select the item to use and delete
                        frmMain.CustomerService.DeleteSupportCase(lvwSupportCases.SelectedItems(0).Text, "0")
                    End If

                    'Refresh the List
                    SupportCaseListRefresh(lvwSupportCases, strSupportCaseGroupBy, intSelectedFolderID, "")
                End If
            End If

            'When all loaded refresh the status bar
            StatusBarUpdate(lvwSupportCases, lblTotalItems, lblTotalSelected)
        End If
    End Sub
    ''' <summary>
    ''' The link labels mirror the menu items and call the same helpers.
    ''' </summary>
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
    Private Sub cmdAssign_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAssign.LinkClicked
        ' Forwards the LinkLabel arguments to the button handler, which accepts any EventArgs and
        ' does not use them.
        cmdAssignTo_Click(sender, e)
    End Sub
    Private Sub cmdGoTo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdGoTo.LinkClicked
        GotoItem()
    End Sub
End Class
