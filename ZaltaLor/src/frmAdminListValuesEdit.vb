''' <summary>
''' Edits one list value stored in the database table named by strEditListItemDBTable, and steps
''' through the rows of a ListView the caller supplies. The form's Tag holds the id of the item
''' being edited, with 0 meaning a new item. Saving goes through frmMain.AdminCustom and then
''' refreshes the ListView with ListValuesListRefresh. Prev and Next move the ListView selection and
''' reload the form with LoadListValueForEdit, passing the selected row's Text as the id.
''' </summary>
Public Class frmAdminListValuesEdit
    Public intEditListItemID As Integer
    Public strEditListItemDBTable As String
    ''' <summary>
    ''' Rows are matched to the edited item by comparing each item's Text with the form's Tag, so
    ''' the first column must hold the item id.
    ''' </summary>
    Public objListValuesListView As ListView

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmAdminListValuesEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form and its fill panel use the same Office 2007 selected-tab colour, so the panel
        ' blends into the form.
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        Me.frmAdminListValuesEdit_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        'value required checks
        Dim strValueRequiredErrorMessage As String
        Dim intOrderValue As Integer
        Dim intUpdateValue As Integer
        strValueRequiredErrorMessage = ""
        ' An empty Value adds a line to the message, and any non-empty message stops the save
        ' before the database is touched.
        If Me.txtValue.Text = "" Then
            strValueRequiredErrorMessage = "Value" & vbCr & vbLf
        End If

        If strValueRequiredErrorMessage > "" Then
            strValueRequiredErrorMessage = "The following fields are required: " & vbCr & vbLf & vbCr & vbLf & strValueRequiredErrorMessage
            MsgBox(strValueRequiredErrorMessage, MsgBoxStyle.Information, "Required Fields")
            Exit Sub
        End If
        ' Order text that is not numeric, or is outside the integer range, is saved as 0; CInt rounds decimals, so "2.5" becomes 2.
        If IsNumeric(Me.txtOrderValue.Text) AndAlso CDbl(Me.txtOrderValue.Text) >= Integer.MinValue AndAlso CDbl(Me.txtOrderValue.Text) <= Integer.MaxValue Then
            intOrderValue = CInt(Me.txtOrderValue.Text)
        Else
            intOrderValue = 0
        End If


        ' A Tag of 0 takes the add path; any other Tag is used as the id of the existing row to
        ' update.
        If Me.Tag = 0 Or Nothing Then
            'new item
            intUpdateValue = frmMain.AdminCustom.AddListValues(strEditListItemDBTable, Me.txtValue.Text, intOrderValue)
            ' Both AdminCustom calls return 0 on failure. A successful add returns the new id,
            ' which is stored in Tag so that a second Update click edits that row instead of
            ' adding it again.
            If intUpdateValue = 0 Then
                MsgBox("Item creation error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
            Else
                Me.Tag = intUpdateValue
            End If
        Else
            intUpdateValue = frmMain.AdminCustom.UpdateLisValues(strEditListItemDBTable, Me.Tag, Me.txtValue.Text, intOrderValue)
            If intUpdateValue = 0 Then
                MsgBox("Item update error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
            End If
        End If
        ' Without a ListView only the refresh is skipped; the save above has already run.
        If objListValuesListView Is Nothing Then Exit Sub
        Call ListValuesListRefresh(objListValuesListView, strEditListItemDBTable)
    End Sub
    Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
        Try 'stops errors - this simply prevents the program from crashing
            ' With nothing selected, the edited item is found by its id in Tag. On the first row
            ' Items(-1) throws, and the empty Catch leaves the form showing the same item.
            If objListValuesListView.SelectedItems.Count = 0 Then
                'nothing selected - select the item before the one being edited
                For i As Integer = 0 To objListValuesListView.Items.Count - 1
                    If objListValuesListView.Items(i).Text = Me.Tag Then
                        objListValuesListView.Items(i - 1).Selected = True
                        Exit For
                    End If
                Next
            Else
                For i As Integer = 0 To objListValuesListView.Items.Count - 1
                    If objListValuesListView.Items(i).Selected Then
                        ' Select the neighbour before deselecting, so it becomes the selected item read below
                        ' and a missing neighbour leaves the current row selected.
                        objListValuesListView.Items(i - 1).Selected = True
                        objListValuesListView.Items(i).Selected = False
                        Exit For
                    End If
                Next
            End If

            ' The newly selected row's Text becomes the id to load, and the ListView and table are
            ' passed along for later navigation.
            Call LoadListValueForEdit(objListValuesListView.SelectedItems.Item(0).Text, objListValuesListView, strEditListItemDBTable)
        Catch ex As System.Exception

        End Try
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        Try 'stops errors - this simply prevents the program from crashing
            ' Works like cmdPrev_Click but moves one row forward. On the last row Items(i + 1)
            ' throws before the deselect, so the current row stays selected and the form is
            ' unchanged.
            If objListValuesListView.SelectedItems.Count = 0 Then
                'nothing selected - select the item after the one being edited
                For i As Integer = 0 To objListValuesListView.Items.Count - 1
                    If objListValuesListView.Items(i).Text = Me.Tag Then
                        objListValuesListView.Items(i + 1).Selected = True
                        Exit For
                    End If
                Next
            Else
                For i As Integer = 0 To objListValuesListView.Items.Count - 1
                    If objListValuesListView.Items(i).Selected Then
                        objListValuesListView.Items(i + 1).Selected = True
                        objListValuesListView.Items(i).Selected = False
                        Exit For
                    End If
                Next
            End If

            Call LoadListValueForEdit(objListValuesListView.SelectedItems.Item(0).Text, objListValuesListView, strEditListItemDBTable)
        Catch ex As System.Exception

        End Try
    End Sub

End Class
