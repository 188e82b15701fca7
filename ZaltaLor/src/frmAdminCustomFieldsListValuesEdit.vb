Public Class frmAdminCustomFieldsListValuesEdit
    ''' <summary>
    ''' Set by the caller before showing the form. The Tag holds the ID of the entry being edited;
    ''' zero means it is not yet on the server.
    ''' </summary>
    Public intEditCustomFieldListItemID As Integer
    Public strEditCustomFieldListItemDBTable As String
    ''' <summary>
    ''' May be left as Nothing; Update then just closes, but Prev and Next rely on it.
    ''' </summary>
    Public objCustomFieldListValuesListView As ListView
    
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim intUpdateReturn As Integer
        Dim intOrderByValue As Integer
        Dim strRequiredFields As String
        strRequiredFields = ""

        If txtValue.Text = "" Then
            strRequiredFields = "Field Value" & vbCrLf
        End If

        ' String comparison; true whenever any required field name was collected.
        If strRequiredFields > "" Then
            'There are required fields
            strRequiredFields = "The following fields are required: " & vbCrLf & vbCrLf & strRequiredFields
            MsgBox(strRequiredFields, MsgBoxStyle.Information, "Required Fields")
            Exit Sub
        End If

        ' IsNumeric accepts decimals, which CInt rounds to even: "3.5" becomes 4 and "2.5" becomes
        ' 2. Text that is not numeric sorts as 0.
        If IsNumeric(txtOrderValue.Text) Then
            intOrderByValue = CInt(txtOrderValue.Text)
        Else
            intOrderByValue = 0
        End If

        If Me.Tag = 0 Or Nothing Then
            'Add new code value, since the item being passed has no code value
            intUpdateReturn = frmMain.AdminCustom.AddCustomFieldListValue(strEditCustomFieldListItemDBTable, intEditCustomFieldListItemID, txtValue.Text, intOrderByValue)
            ' The add call returns the new entry's ID, or 0 on failure. Either way the code below
            ' still refreshes the list and closes the form.
            If intUpdateReturn = 0 Then
                'there was an error
                MsgBox("Item creation error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
            Else
                'The item was added to the database. Save the item ID to the tag of the form 
                ' so that we can now update it if the user clicks "update" again instead of "save"
                Me.Tag = intUpdateReturn
            End If
        Else
            'update the code value
            intUpdateReturn = frmMain.AdminCustom.UpdateCustomFieldListValue(strEditCustomFieldListItemDBTable, CInt(Me.Tag), intEditCustomFieldListItemID, txtValue.Text, intOrderByValue)
            ' A zero return means the update failed on the server.
            If intUpdateReturn = 0 Then
                'there was an error
                MsgBox("Item update error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
            End If
        End If

        'Refresh the list values listview
        'Check if we are using a list values listview within a separate form
        If objCustomFieldListValuesListView Is Nothing Then
            'We're not. Just close the form
            Me.Close()
            Exit Sub
        End If

        'This code is called when we are using a separate customfield listview within another form
        ListCustomFieldListValueRefresh(objCustomFieldListValuesListView, strEditCustomFieldListItemDBTable, intEditCustomFieldListItemID)

        Me.Close()
    End Sub

    Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
        'Select the desired value
        Try
            ' With no selection, the current entry is found by matching the item text, which holds
            ' the ID, against the Tag.
            If objCustomFieldListValuesListView.SelectedItems.Count = 0 Then
                'Nothing has been selected. Get the Current value based on the Tag of this form
                'The current item has the same text as the Tag, which is the ID associated with this item
                For i As Integer = 0 To objCustomFieldListValuesListView.Items.Count - 1
                    If objCustomFieldListValuesListView.Items(i).Text = Me.Tag Then
                        ' At the first entry this index is -1 and throws; the Catch below then
                        ' leaves the form unchanged.
                        objCustomFieldListValuesListView.Items(i - 1).Selected = True
                        Exit For
                    End If
                Next
            Else
                'Something has already been selected
                'Get the selected item and set it to unselected and use the index of the selected item - 1
                'and set it to "selected"
                For i As Integer = 0 To objCustomFieldListValuesListView.Items.Count - 1
                    If objCustomFieldListValuesListView.Items(i).Selected = True Then
                        objCustomFieldListValuesListView.Items(i).Selected = False
                        objCustomFieldListValuesListView.Items(i - 1).Selected = True
                        Exit For
                    End If
                Next
            End If
            ' The selected item's text must parse as an integer ID.
            LoadCustomFieldListValueForEdit(CInt(objCustomFieldListValuesListView.SelectedItems(0).Text), intEditCustomFieldListItemID, objCustomFieldListValuesListView, strEditCustomFieldListItemDBTable)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        'Select the desired value
        Try
            If objCustomFieldListValuesListView.SelectedItems.Count = 0 Then
                'Nothing has been selected. Get the Current value based on the Tag of this form
                'The current item has the same text as the Tag, which is the ID associated with this item
                For i As Integer = 0 To objCustomFieldListValuesListView.Items.Count - 1
                    If objCustomFieldListValuesListView.Items(i).Text = Me.Tag Then
                        ' At the last entry this index is past the end and throws; the Catch below
                        ' then leaves the form unchanged.
                        objCustomFieldListValuesListView.Items(i + 1).Selected = True
                        Exit For
                    End If
                Next
            Else
                'Something has already been selected
                'Get the selected item and set it to unselected and use the index of the selected item + 1
                'and set it to "selected"
                For i As Integer = 0 To objCustomFieldListValuesListView.Items.Count - 1
                    If objCustomFieldListValuesListView.Items(i).Selected = True Then
                        objCustomFieldListValuesListView.Items(i).Selected = False
                        objCustomFieldListValuesListView.Items(i + 1).Selected = True
                        Exit For
                    End If
                Next
            End If
            LoadCustomFieldListValueForEdit(CInt(objCustomFieldListValuesListView.SelectedItems(0).Text), intEditCustomFieldListItemID, objCustomFieldListValuesListView, strEditCustomFieldListItemDBTable)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmAdminCustomFieldsListValuesEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The panel is set as well, because it fills the form and would otherwise cover the form's
        ' colour.
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        frmAdminCustomFieldsListValuesEdit_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
    End Sub
End Class
