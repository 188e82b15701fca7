Public Class frmAdminCustomFieldsListValues
    ''' <summary>
    ''' Callers set this and intListCustomFieldID before showing the form; while it is empty, Add,
    ''' Edit and Delete all do nothing.
    ''' </summary>
    Public strListCustomFieldDBTable As String
    ''' <summary>
    ''' Zero blocks Add and Edit, but Delete checks only the table name.
    ''' </summary>
    Public intListCustomFieldID As Integer

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        'Close the form
        Me.Close()
    End Sub

    Private Sub frmAdminCustomFieldsListValues_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        Me.frmAdminCustomFieldsListValues_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark

        With Me.lvwListValues
            .View = View.Details
            ' The ID column has width 0, so it stays hidden. It must stay first, because Delete
            ' and Edit read the ID from the item's Text and convert it with CInt.
            .Columns.Add("ID", 0, HorizontalAlignment.Left)
            .Columns.Add("Value", 200, HorizontalAlignment.Left)
        End With
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        'Delete selected item(s)
        If Me.lvwListValues.SelectedItems.Count = 0 Then Exit Sub
        'if no table and ID then leave
        If Me.strListCustomFieldDBTable = "" Then Exit Sub
        'confirm delete
        If MsgBox("Do you really want to delete the selected item(s)..?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Delete Item(s)") = vbYes Then
            'user confirms delete
            'delete selected items - by calling the code in the control form
            For Each objSelectedItem As ListViewItem In Me.lvwListValues.SelectedItems
                frmMain.AdminCustom.DeleteCustomFieldsListValue(Me.strListCustomFieldDBTable, CInt(objSelectedItem.Text))
            Next

            'Reload the listview
            ListCustomFieldListValueRefresh(Me.lvwListValues, Me.strListCustomFieldDBTable, Me.intListCustomFieldID)
        End If
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        'Add a new list item
        'if no table and ID then leave
        If Me.strListCustomFieldDBTable = "" Then Exit Sub
        'if no custom field selected then leave
        If Me.intListCustomFieldID = 0 Then Exit Sub

        ' An intEditViewMDI of 1 makes the edit window a child of frmMain, and this has to happen
        ' before Show.
        If frmMain.intEditViewMDI = 1 Then
            frmAdminCustomFieldsListValuesEdit.MdiParent = frmMain
        End If
        'Create the add form
        'show the form
        frmAdminCustomFieldsListValuesEdit.Tag = 0
        frmAdminCustomFieldsListValuesEdit.strEditCustomFieldListItemDBTable = Me.strListCustomFieldDBTable
        frmAdminCustomFieldsListValuesEdit.intEditCustomFieldListItemID = Me.intListCustomFieldID
        frmAdminCustomFieldsListValuesEdit.objCustomFieldListValuesListView = Me.lvwListValues
        frmAdminCustomFieldsListValuesEdit.Show()
        frmAdminCustomFieldsListValuesEdit.Focus()
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        'Edit the selected list item
        'if no table and ID then leave
        If Me.strListCustomFieldDBTable = "" Then Exit Sub
        'if no custom field selected then leave
        If Me.intListCustomFieldID = 0 Then Exit Sub
        'if no item selected then leave
        If Me.lvwListValues.SelectedItems.Count = 0 Then Exit Sub
        'load the edit item form with the list items data
        LoadCustomFieldListValueForEdit(CInt(Me.lvwListValues.SelectedItems(0).Text), Me.intListCustomFieldID, Me.lvwListValues, Me.strListCustomFieldDBTable)
    End Sub

    ''' <summary>
    ''' Double-click goes through cmdEdit_Click, so it gets the same table, field and selection
    ''' checks.
    ''' </summary>
    Private Sub lvwListValues_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwListValues.DoubleClick
        'make a double click the same as edit
        cmdEdit_Click(sender, e)
    End Sub
End Class
