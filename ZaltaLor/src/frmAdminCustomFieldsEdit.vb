''' <summary>
''' Edits one custom field definition for the table named in strEditCustomFieldDBTable, creating or
''' updating it through frmMain.AdminCustom and then refreshing a parent list view. Me.Tag holds the
''' field's ID, with 0 meaning the field is not yet saved, and the code expects the table name, list
''' view and Tag to be set before the form is used. The type combo decides which extra inputs are
''' visible. Update validates and defaults the inputs, saves them, and stores a newly created ID in
''' Tag so later clicks update that record. Prev and Next move the parent list's selection and
''' reload the neighbouring field through LoadCustomFieldForEdit, and List Items opens the
''' list-values form for a saved field.
''' </summary>
Public Class frmAdminCustomFieldsEdit
    ''' <summary>
    ''' Table name passed to every add, update and list-value call; List Items does nothing while it
    ''' is empty.
    ''' </summary>
    Public strEditCustomFieldDBTable As String
    ''' <summary>
    ''' Parent list whose item Text values are field IDs, matched against Me.Tag by Prev and Next;
    ''' the refresh after saving is skipped when this is Nothing.
    ''' </summary>
    Public objCustomFieldListView As ListView

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cboFieldType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFieldType.SelectedValueChanged
        ' Exact, case-sensitive match on the combo text; any other text, including empty, falls to
        ' Case Else and hides every type-specific control.
        Select Case cboFieldType.Text
            Case "TEXT"
                'Show Text Field Length
                lblDateFormat.Visible = False
                cboDateFormat.Visible = False
                lblTextLength.Visible = True
                txtTextLenght.Visible = True
                'List Items Button
                cmdListItems.Visible = False
            Case "CHECK"
                lblDateFormat.Visible = False
                cboDateFormat.Visible = False
                lblTextLength.Visible = False
                txtTextLenght.Visible = False
                'List Items Button
                cmdListItems.Visible = False
            ' Only LIST shows the List Items button, since its values are kept in a separate form.
            Case "LIST"
                lblDateFormat.Visible = False
                cboDateFormat.Visible = False
                lblTextLength.Visible = False
                txtTextLenght.Visible = False
                'List Items Button
                cmdListItems.Visible = True
            ' Only DATE shows the date format choice.
            Case "DATE"
                lblDateFormat.Visible = True
                cboDateFormat.Visible = True
                lblTextLength.Visible = False
                txtTextLenght.Visible = False
                'List Items Button
                cmdListItems.Visible = False
            Case Else
                lblDateFormat.Visible = False
                cboDateFormat.Visible = False
                lblTextLength.Visible = False
                txtTextLenght.Visible = False
                'List Items Button
                cmdListItems.Visible = False
        End Select
    End Sub

    Private Sub frmAdminCustomFieldsEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        frmAdminCustomFieldsEdit_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark

    End Sub
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim sMessage As String
        Dim intSuccess As Integer
        Dim intDateFormat As String
        'Check for required fields
        sMessage = ""
        ' Missing fields are collected rather than reported one at a time, so with both empty the
        ' message lists "Field Type" and "Field Label" on separate lines.
        If cboFieldType.Text = "" Then
            sMessage = "Field Type" & vbCrLf
        End If
        If txtFieldLabel.Text = "" Then
            sMessage = sMessage & "Field Label" & vbCrLf
        End If

        ' String comparison: any non-empty message is greater than "", so any missing field stops
        ' the save here.
        If sMessage > "" Then
            sMessage = "The following fields are required: " & vbCrLf & vbCrLf & sMessage
            MsgBox(sMessage, vbInformation, "Required Fields")
            Exit Sub
        End If
        'Check Item
        If IsNumeric(txtOrder.Text) = True Then
            'Copacetic
        Else
            ' Non-numeric order text, such as "abc" or an empty box, is replaced by 0 in the
            ' textbox itself, so the value sent on is numeric.
            txtOrder.Text = 0
        End If

        ' Format code is "1" only when the date format text is exactly "DATE" and "2" otherwise,
        ' whatever the field type, so a TEXT field is still sent "2".
        If cboDateFormat.Text = "DATE" Then
            intDateFormat = "1"
        Else
            intDateFormat = "2"
        End If
        'Set default value for text length
        If txtTextLenght.Text = "" Or txtTextLenght.Text = "0" Then
            txtTextLenght.Text = "150"
        End If
        'Create or update item?
        If Me.Tag = 0 Or Nothing Then
            'Create Item
            intSuccess = frmMain.AdminCustom.AddCustomField(strEditCustomFieldDBTable, txtFieldLabel.Text, txtFieldCode.Text, cboFieldType.Text, txtOrder.Text, intDateFormat, txtTextLenght.Text)
            ' A result of 0 means the add failed. Any other result is the new ID, kept in Tag so
            ' the next click takes the update path and List Items becomes usable.
            If intSuccess = 0 Then
                MsgBox("Item creation error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
            Else
                Me.Tag = intSuccess
            End If
        Else
            'Update Item
            intSuccess = frmMain.AdminCustom.UpdateCustomField(strEditCustomFieldDBTable, Me.Tag, txtFieldLabel.Text, txtFieldCode.Text, cboFieldType.Text, txtOrder.Text, intDateFormat, txtTextLenght.Text)
            ' A result of 0 means the update failed; Tag is left unchanged either way.
            If intSuccess = 0 Then
                MsgBox("Item update error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
            End If
        End If
        'Update Parent List
        If objCustomFieldListView Is Nothing Then
            Exit Sub
        End If
        If frmAdminCustomFields.strSelectedFolderDBTable = "" Then
            Exit Sub
        End If
        ListCustomFieldsRefresh(objCustomFieldListView, frmAdminCustomFields.strSelectedFolderDBTable)

    End Sub

    Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
        Dim intIterator As Integer
        Dim objException As Exception
        Try
            'If selected item is first or last, then set selected item different
            If objCustomFieldListView.SelectedItems.Count = 0 Then
                'No Selected Items (first time click)
                'Find and Select Previous
                For intIterator = 0 To (objCustomFieldListView.Items.Count - 1)
                    If objCustomFieldListView.Items(intIterator).Text = Me.Tag Then
                        'Select Previous Item
                        objCustomFieldListView.Items(intIterator - 1).Selected = True
                        Exit For
                    End If
                Next
            Else
                'At least one item is selected (normal)
                'Find and Select Previous
                For intIterator = 0 To (objCustomFieldListView.Items.Count - 1)
                    ' Only the first selected item is moved. The new item is selected before the
                    ' old one is cleared, and the first selected item is then loaded for editing.
                    If objCustomFieldListView.Items(intIterator).Selected = True Then
                        'Select Previous Item
                        'Select
                        objCustomFieldListView.Items(intIterator - 1).Selected = True
                        'Deselect
                        objCustomFieldListView.Items(intIterator).Selected = False
                        Exit For
                    End If
                Next
            End If
            'List item for edit
            LoadCustomFieldForEdit(objCustomFieldListView.SelectedItems(0).Text, objCustomFieldListView, strEditCustomFieldDBTable)
        Catch ex As Exception
            objException = ex
            ' Out-of-range errors from the list ends, or from an empty selection, are ignored
            ' silently; any other error is shown to the user.
            If Not TypeOf ex Is ArgumentOutOfRangeException Then MsgBox(objException.Message, MsgBoxStyle.Critical, "DorvoTor Error")
        End Try

    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        Dim intIterator As Integer
        Dim objException As Exception
        Try
            'If selected item is first or last, then set selected item different
            If objCustomFieldListView.SelectedItems.Count = 0 Then
                'No Selected Items (first time click)
                'Find and Select Next
                For intIterator = 0 To (objCustomFieldListView.Items.Count - 1)
                    If objCustomFieldListView.Items(intIterator).Text = Me.Tag Then
                        'Select Next Item
                        objCustomFieldListView.Items(intIterator + 1).Selected = True
                        Exit For
                    End If
                Next
            Else
                'At least one item is selected (normal)
                'Find and Select Next
                For intIterator = 0 To (objCustomFieldListView.Items.Count - 1)
                    ' Same walk as Prev but one step forward, again moving only the first selected
                    ' item.
                    If objCustomFieldListView.Items(intIterator).Selected = True Then
                        'Select Next Item
                        'Select
                        objCustomFieldListView.Items(intIterator + 1).Selected = True
                        'Deselect
                        objCustomFieldListView.Items(intIterator).Selected = False
                        Exit For
                    End If
                Next
            End If
            'List item for edit
            LoadCustomFieldForEdit(objCustomFieldListView.SelectedItems(0).Text, objCustomFieldListView, strEditCustomFieldDBTable)
        Catch ex As Exception
            objException = ex
            If Not TypeOf ex Is ArgumentOutOfRangeException Then MsgBox(objException.Message, MsgBoxStyle.Critical, "DorvoTor Error")
        End Try

    End Sub

    Private Sub cmdListItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdListItems.Click
        If strEditCustomFieldDBTable = "" Then
            Exit Sub
        End If
        'List Item Values
        If Me.Tag = 0 Then
            MsgBox("Please save the new field before adding list values.", vbInformation + vbOKOnly, "Custom Fields")
            Exit Sub
        End If
        ' The list-values form becomes an MDI child only when frmMain.intEditViewMDI is 1.
        If frmMain.intEditViewMDI = 1 Then
            frmAdminCustomFieldsListValues.MdiParent = frmMain
        End If
        ' The default instance of the list-values form is filled and given this field's ID and
        ' table before it is shown, so its actions apply to this field.
        ListCustomFieldListValueRefresh(frmAdminCustomFieldsListValues.lvwListValues, strEditCustomFieldDBTable, Me.Tag)
        frmAdminCustomFieldsListValues.Tag = 0

        frmAdminCustomFieldsListValues.intListCustomFieldID = Me.Tag
        frmAdminCustomFieldsListValues.strListCustomFieldDBTable = strEditCustomFieldDBTable
        frmAdminCustomFieldsListValues.Show()
        frmAdminCustomFieldsListValues.Focus()

    End Sub


End Class
