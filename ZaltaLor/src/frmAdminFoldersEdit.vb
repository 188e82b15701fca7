''' <summary>
''' Edits one folder record in the table named by strFolderItemDBTable, using the form's Tag as the
''' record ID, where 0 or Nothing means the folder is not saved yet. The caller sets the three
''' public fields before showing the form. cmdUpdate inserts or updates the record, stores a new ID
''' back into Tag and intEditFolderItemID, and then refreshes the caller's list view. Prev and Next
''' move the selection in that same list view and reload the form through LoadAdminFolderForEdit.
''' Restriction buttons and the custom-query option need a saved ID in Tag, and the checkbox
''' switches between the restriction list and a free-text query box.
''' </summary>
Public Class frmAdminFoldersEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set from the returned ID after an insert, so it matches Tag from then on; it is the ID
    ''' passed to the custom query form.
    ''' </summary>
    Public intEditFolderItemID As Integer
    Public strFolderItemDBTable As String
    ''' <summary>
    ''' The caller's folder list, which is refreshed after each save and walked by Prev and Next;
    ''' when it is Nothing, saving skips the refresh.
    ''' </summary>
    Public objFoldersListView As System.Windows.Forms.ListView

    Private Sub frmAdminFoldersEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        Me.frmAdminFoldersEdit_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark

        ' cmdUpdate later converts this combo's SelectedValue with CInt, so each listed entry
        ' needs a numeric value behind it.
        modUsers.ListUsernames(Me.cboFolderUser)
        Call RestrictionsHeaders()
    End Sub

    Private Sub RestrictionsHeaders()
        With Me.lvwRestrictions
            .View = View.Details

            ' A zero-width column hides the restriction ID in each item's Text, which cmdEdit and
            ' cmdDelete read and convert with CInt.
            .Columns.Add("ID", 0, HorizontalAlignment.Left)
            .Columns.Add("Restricted By", 120, HorizontalAlignment.Left)
            .Columns.Add("Operator", 100, HorizontalAlignment.Left)
            .Columns.Add("Value", 150, HorizontalAlignment.Left)
            .Columns.Add("And / Or", 120, HorizontalAlignment.Left)
        End With
    End Sub


    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim lngFolderID As Integer
        Dim intOrderValue As Integer
        Dim intCustomQuery As Integer
        Dim intUsername As Integer
        Dim strErrorText As String

        strErrorText = ""

        If Me.txtFolderName.Text = "" Then
            strErrorText = "Folder Name" & vbNewLine
        End If

        ' For strings, > "" is true for any non-empty text, so any collected field name blocks the
        ' save.
        If strErrorText > "" Then
            strErrorText = "The following fields are required: " & vbNewLine & vbNewLine & strErrorText
            MsgBox(strErrorText, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Required Fields")
            Exit Sub
        End If

        ' Text that is not numeric or is empty falls back to 0 instead of being rejected; numeric
        ' text with decimals is rounded by CInt, so "2.5" becomes 2 and "3.5" becomes 4.
        If IsNumeric(Me.txtOrderValue.Text) = True Then
            intOrderValue = CInt(Me.txtOrderValue.Text)
        Else
            intOrderValue = 0
        End If

        ' An empty combo, or one holding a single space, is stored as user 0.
        If Me.cboFolderUser.Text = "" Or Me.cboFolderUser.Text = " " Then
            intUsername = 0
        Else
            intUsername = CInt(Me.cboFolderUser.SelectedValue)
        End If

        If chkCustomQuery.Checked = True Then
            intCustomQuery = 1
        Else
            intCustomQuery = 0
        End If

        ' With no saved ID, the folder is inserted and its new ID is returned; otherwise Tag holds
        ' the existing ID and the row is updated.
        If Me.Tag = 0 Or Me.Tag Is Nothing Then
            lngFolderID = frmMain.AdminCustom.AddAdminFolders(Me.strFolderItemDBTable, 0, Me.txtFolderName.Text, Me.txtCustomQuery.Text, intUsername, intOrderValue, intCustomQuery)

            ' A returned 0 signals failure. On success the ID goes into both Tag and
            ' intEditFolderItemID, so clicking again updates the row instead of inserting a
            ' duplicate, and the restriction buttons start working.
            If lngFolderID = 0 Then
                MsgBox("Item creation error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "DorvoTor Error")
            Else
                Me.Tag = lngFolderID
                Me.intEditFolderItemID = lngFolderID
            End If
        Else
            lngFolderID = frmMain.AdminCustom.UpdateAdminFolder(Me.strFolderItemDBTable, CInt(Me.Tag), 0, Me.txtFolderName.Text, Me.txtCustomQuery.Text, intUsername, intOrderValue, intCustomQuery)

            ' The update also returns 0 on failure; Tag keeps the old ID either way.
            If lngFolderID = 0 Then
                MsgBox("Item update error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "DorvoTor Error")
            End If
        End If

        ' The list refresh runs even after a failure message, as long as a list view was supplied.
        If Me.objFoldersListView Is Nothing Then
            Exit Sub
        End If

        Call modAdminCustom.AdminFolderListRefresh(Me.objFoldersListView, Me.strFolderItemDBTable)
    End Sub

    Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
        Dim intCurrentPosition As Integer

        Try

            ' With nothing selected, the current folder is found by matching each item's Text
            ' against Tag. The row before it is selected, so on the first row Items(-1) raises an
            ' exception, the empty Catch absorbs it, and the form stays as it is.
            If Me.objFoldersListView.SelectedItems.Count = 0 Then
                For intCurrentPosition = 0 To Me.objFoldersListView.Items.Count - 1

                    If Me.objFoldersListView.Items(intCurrentPosition).Text = Me.Tag Then
                        Me.objFoldersListView.Items(intCurrentPosition - 1).Selected = True
                        Exit For
                    End If
                Next
            Else
                ' With a selection, the row before the first selected row is selected.
                For intCurrentPosition = 0 To Me.objFoldersListView.Items.Count - 1
                    If Me.objFoldersListView.Items(intCurrentPosition).Selected = True Then
                        ' The current row must be deselected before the load below, otherwise
                        ' SelectedItems(0) could still return the old row.
                        Me.objFoldersListView.Items(intCurrentPosition - 1).Selected = True
                        Me.objFoldersListView.Items(intCurrentPosition).Selected = False
                        Exit For
                    End If
                Next
            End If

            ' Reloads the form from the ID in the first selected item's Text; an empty selection
            ' or text that is not numeric also ends in the empty Catch.
            Call modAdminCustom.LoadAdminFolderForEdit(CInt(Me.objFoldersListView.SelectedItems(0).Text), Me.objFoldersListView, Me.strFolderItemDBTable)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        Dim intCurrentPosition As Integer

        Try

            ' Mirrors cmdPrev, but moves forward; on the last row Items(Count) raises an exception
            ' that the Catch absorbs.
            If Me.objFoldersListView.SelectedItems.Count = 0 Then
                For intCurrentPosition = 0 To Me.objFoldersListView.Items.Count - 1

                    If Me.objFoldersListView.Items(intCurrentPosition).Text = Me.Tag Then
                        Me.objFoldersListView.Items(intCurrentPosition + 1).Selected = True
                        Exit For
                    End If
                Next
            Else
                For intCurrentPosition = 0 To Me.objFoldersListView.Items.Count - 1
                    If Me.objFoldersListView.Items(intCurrentPosition).Selected = True Then
                        ' Here the current row is deselected before the next one is selected, so
                        ' SelectedItems(0) below returns the new row.
                        Me.objFoldersListView.Items(intCurrentPosition).Selected = False
                        Me.objFoldersListView.Items(intCurrentPosition + 1).Selected = True
                        Exit For
                    End If
                Next
            End If

            Call modAdminCustom.LoadAdminFolderForEdit(CInt(Me.objFoldersListView.SelectedItems(0).Text), Me.objFoldersListView, Me.strFolderItemDBTable)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdCustomQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Custom queries need a saved folder ID.
        If Me.Tag = 0 Then
            MsgBox("Please save the query first before using the custom option.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Custom Query")
            Exit Sub
        End If
        ' When intEditViewMDI is 1, the helper form opens as an MDI child of the main form.
        If frmMain.intEditViewMDI = 1 Then
            frmAdminFoldersCustomEdit.MdiParent = frmMain
        End If
        ' The helper form receives intEditFolderItemID, which holds the same ID as Tag once this
        ' form has saved.
        frmAdminFoldersCustomEdit.strCustomFolderDBTable = Me.strFolderItemDBTable
        frmAdminFoldersCustomEdit.intCustomFolderItemID = Me.intEditFolderItemID
        frmAdminFoldersCustomEdit.Show()
        frmAdminFoldersCustomEdit.Focus()
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' Restrictions belong to a saved folder, so Tag must already hold its ID.
        If Me.Tag = 0 Then
            MsgBox("Restrictions can be added once the folder has been added.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "DorvoTor")
            Exit Sub
        End If

        If Me.strFolderItemDBTable = "" Then Exit Sub

        If frmMain.intEditViewMDI = 1 Then
            frmAdminFoldersRestrictions.MdiParent = frmMain
        End If

        ' The restrictions form gets Tag 0, plus this form's list view and user combo objects and
        ' the folder ID from Tag.
        frmAdminFoldersRestrictions.Tag = 0
        frmAdminFoldersRestrictions.strFolderItemDBTable = Me.strFolderItemDBTable
        frmAdminFoldersRestrictions.objRestListView = Me.lvwRestrictions
        frmAdminFoldersRestrictions.intEditFolderItemID = CInt(Me.Tag)
        frmAdminFoldersRestrictions.objRestUserCombo = Me.cboFolderUser
        frmAdminFoldersRestrictions.Show()
        frmAdminFoldersRestrictions.Focus()
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        If Me.lvwRestrictions.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        If Me.strFolderItemDBTable = "" Then Exit Sub
        ' An empty hidden ID would make the CInt below fail, so the edit stops here.
        If Me.lvwRestrictions.SelectedItems(0).Text = "" Then
            Exit Sub
        End If

        ' Loads the chosen restriction, using its ID, the folder ID from Tag, and this form's list
        ' and user combo.
        modAdminCustom.LoadAdminFolderRestForEdit(CInt(Me.lvwRestrictions.SelectedItems(0).Text), CInt(Me.Tag), Me.lvwRestrictions, Me.strFolderItemDBTable, Me.cboFolderUser)
    End Sub

    Private Sub lvwRestrictions_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwRestrictions.DoubleClick
        ' A double-click goes through the same checks as the Edit button.
        Call cmdEdit_Click(sender, e)
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If Me.lvwRestrictions.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        If Me.strFolderItemDBTable = "" Then Exit Sub
        If Me.lvwRestrictions.SelectedItems(0).Text = "" Then
            Exit Sub
        End If

        ' Only the restriction in the first selected row is deleted; afterwards the list is
        ' rebuilt for the folder ID in Tag.
        If MsgBox("Do you really want to delete the selected item(s)..?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Delete Item(s)") = MsgBoxResult.Yes Then
            frmMain.AdminCustom.DeleteAdminFolderRest(Me.strFolderItemDBTable, CInt(Me.lvwRestrictions.SelectedItems(0).Text))
            modAdminCustom.AdminFolderQueryRefresh(CInt(Me.Tag), Me.strFolderItemDBTable, Me.lvwRestrictions)
        End If
    End Sub

    Private Sub chkCustomQuery_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCustomQuery.CheckedChanged
        ' When checked, the restriction list and its buttons are hidden or disabled in favour of
        ' the query text box. cmdUpdate still saves txtCustomQuery and the 1/0 flag whatever this
        ' box shows.
        If chkCustomQuery.Checked = True Then
            lvwRestrictions.Visible = False
            txtCustomQuery.Visible = True
            cmdAdd.Enabled = False
            cmdEdit.Enabled = False
            cmdDelete.Enabled = False
        Else
            lvwRestrictions.Visible = True
            txtCustomQuery.Visible = False
            cmdAdd.Enabled = True
            cmdEdit.Enabled = True
            cmdDelete.Enabled = True
        End If
    End Sub
End Class
