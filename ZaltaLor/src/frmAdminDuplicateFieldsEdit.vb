''' <summary>
''' Edits one duplicate-field entry for the table named in strEditDupFieldDBTable, with the record
''' ID kept in Tag (0 for a new entry). The caller must set both public fields before the form
''' loads, because Load fills cboField from that table. Next and Prev move the selection in the
''' caller's list view and reload the form through LoadDupFieldForEdit. Update adds or updates the
''' entry through frmMain.AdminCustom, then refreshes the caller's list and closes.
''' </summary>
Public Class frmAdminDuplicateFieldsEdit
    ''' <summary>
    ''' Table name passed to ListDupFieldCombo, LoadDupFieldForEdit, AddDuplicateField and
    ''' UpdateDuplicateField.
    ''' </summary>
    Public strEditDupFieldDBTable As String
    ''' <summary>
    ''' May be Nothing, in which case Update closes without refreshing a list.
    ''' </summary>
    Public objDupFieldListView As ListView

    Private Sub frmAdminDuplicateFieldsEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        frmAdminDuplicateFieldsEdit_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark

        Call ListDupFieldCombo(strEditDupFieldDBTable, cboField)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        Dim i As Integer

        Try
            ' With nothing selected, the row whose text equals Tag is taken as the current one and
            ' the row after it is selected; for example, if item 2 matches, item 3 is selected.
            If objDupFieldListView.SelectedItems.Count = 0 Then
                For i = 0 To objDupFieldListView.Items.Count - 1
                    If objDupFieldListView.Items(i).Text = Me.Tag Then
                        objDupFieldListView.Items(i + 1).Selected = True
                        Exit For
                    End If
                Next i
            Else
                For i = 0 To objDupFieldListView.Items.Count - 1
                    If objDupFieldListView.Items(i).Selected = True Then
                        ' The old row is deselected only when a next row exists; on the last row,
                        ' Items(i + 1) raises and the Catch leaves that row selected.
                        If i + 1 < objDupFieldListView.Items.Count Then objDupFieldListView.Items(i).Selected = False
                        objDupFieldListView.Items(i + 1).Selected = True
                        Exit For
                    End If
                Next i
            End If

            ' The old row is deselected first because it has the lower index, so SelectedItems(0)
            ' would otherwise still return it and reload the same entry.
            Call LoadDupFieldForEdit(objDupFieldListView.SelectedItems(0).Text, objDupFieldListView, strEditDupFieldDBTable)
        Catch ex As Exception
            'just for the on form load error (when there is no selected item)
        End Try
    End Sub

    Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
        Dim i As Integer

        Try
            If objDupFieldListView.SelectedItems.Count = 0 Then
                For i = 0 To objDupFieldListView.Items.Count - 1
                    If objDupFieldListView.Items(i).Text = Me.Tag Then
                        ' Mirrors Next: the row before the one matching Tag is selected; at row 0,
                        ' Items(-1) raises and the Catch ends the click.
                        objDupFieldListView.Items(i - 1).Selected = True
                        Exit For
                    End If
                Next i
            Else
                For i = 0 To objDupFieldListView.Items.Count - 1
                    If objDupFieldListView.Items(i).Selected = True Then
                        ' On the first row, the row stays selected and Items(-1) raises into the
                        ' Catch.
                        If i > 0 Then objDupFieldListView.Items(i).Selected = False
                        objDupFieldListView.Items(i - 1).Selected = True
                        Exit For
                    End If
                Next i
            End If

            Call LoadDupFieldForEdit(objDupFieldListView.SelectedItems(0).Text, objDupFieldListView, strEditDupFieldDBTable)
        Catch ex As Exception
            'just for the on form load error (when there is no selected item)
        End Try
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim strError As String
        Dim lngRecordID As Integer
        Dim blnChecked As Integer
        'check for required fields
        strError = ""
        ' Only the field is required; each missing name is added on its own line of the message.
        If cboField.Text = "" Then strError = strError & "Field" & vbNewLine

        If strError > "" Then
            strError = "The following fields are required: " & vbNewLine & vbNewLine & strError
            MsgBox(strError, MsgBoxStyle.Information, "Required Fields")
            Exit Sub
        End If

        ' The checkbox is sent to the admin calls as 1 or 0.
        If chkCheck.Checked = True Then
            blnChecked = 1
        Else
            blnChecked = 0
        End If

        If Me.Tag = 0 Or Nothing Then
            ' A returned ID of 0 is treated as failure; otherwise the ID goes into Tag so later
            ' saves take the update branch.
            lngRecordID = frmMain.AdminCustom.AddDuplicateField(strEditDupFieldDBTable, cboField.SelectedValue, cboField.Text, blnChecked)
            If lngRecordID = 0 Then
                MsgBox("Item creation error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
            Else
                Me.Tag = lngRecordID
            End If
        Else
            ' Tag supplies the ID of the entry being updated.
            lngRecordID = frmMain.AdminCustom.UpdateDuplicateField(strEditDupFieldDBTable, Me.Tag, cboField.SelectedValue, _
                                                    cboField.Text, blnChecked)
            If lngRecordID = 0 Then
                MsgBox("Item update error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
            End If
        End If

        If objDupFieldListView Is Nothing Then
            Me.Close()
            Exit Sub
        End If

        ' The refresh uses the parent form's selected table, not strEditDupFieldDBTable; an empty
        ' name skips the refresh.
        If frmAdminDuplicateFields.strSelectedFolderDBTable = "" Then
            Me.Close()
            Exit Sub
        End If

        Call ListDupFieldsRefresh(objDupFieldListView, frmAdminDuplicateFields.strSelectedFolderDBTable)

        Me.Close()
    End Sub

End Class
