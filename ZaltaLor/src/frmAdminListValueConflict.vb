''' <summary>
''' A form that resolves a list value which records still use. On load it shows the old value's name
''' in a disabled box and fills a second box with the choices from the same list. Update moves every
''' record from the old ID to the chosen ID, deletes the old list value only if that move returned
''' no error, refreshes the given ListView and then closes. The four public fields are never
''' assigned here, so they must be set before the form loads.
''' </summary>
Public Class frmAdminListValueConflict
    Public strDBTableUpdateItems As String
    Public intOldID As Integer
    Public strOldValueName As String
    Public objListItemsView As System.Windows.Forms.ListView
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        'check required fields are entered 
        'and if not, display a warning message and exit
        Dim strRes As String
        Dim strRequiredFieldsErrMsg As String
        strRequiredFieldsErrMsg = ""
        ' VB treats an empty string as equal to Nothing, so an empty box or a single space counts
        ' as missing.
        If cboNewValue.Text = Nothing Or cboNewValue.Text = " " Then strRequiredFieldsErrMsg = "New Value" + vbCrLf
        ' A string greater than "" is any non-empty one, so this runs only when a field was
        ' missing.
        If strRequiredFieldsErrMsg > "" Then
            strRequiredFieldsErrMsg = "The following fields are required: " + vbCrLf & vbCrLf + strRequiredFieldsErrMsg
            MsgBox(strRequiredFieldsErrMsg, MsgBoxStyle.Information, "Required Fields")
            Exit Sub
        End If

        ' Each list table is matched to the table and column that refer to it. For example, with
        ' old ID 3 and chosen ID 7, activities_types runs "update activities set typeid=7 where
        ' typeid=3".
        Select Case strDBTableUpdateItems
            Case "activities_types"
                strRes = frmMain.AdminCustom.QueryExecuteDB("update activities set typeid=" & cboNewValue.SelectedValue & " where typeid=" & intOldID)
            Case "todo_importance"
                strRes = frmMain.AdminCustom.QueryExecuteDB("update todo_list set importanceid=" & cboNewValue.SelectedValue & " where importanceid=" & intOldID)
            Case "oppertunities_status"
                strRes = frmMain.AdminCustom.QueryExecuteDB("update oppertunities set statusid=" & cboNewValue.SelectedValue & " where statusid=" & intOldID)
            Case "supportcase_status"
                strRes = frmMain.AdminCustom.QueryExecuteDB("update supportcases set statusid=" & cboNewValue.SelectedValue & " where statusid=" & intOldID)
            Case "customers_cat"
                strRes = frmMain.AdminCustom.QueryExecuteDB("update customers set catid=" & cboNewValue.SelectedValue & " where catid=" & intOldID)
            ' An unknown table name yields an error text, so the delete below is skipped and the
            ' message is shown.
            Case Else
                strRes = "Error - No List Value Table Selected."
        End Select
        ' Runs only when the update step succeeds, so records are repointed before the old value is deleted.
        If strRes = "" Then frmMain.AdminCustom.DeleteLisValues(strDBTableUpdateItems, intOldID)
        If strRes > "" Then
            MsgBox(strRes, MsgBoxStyle.Exclamation, "Error")
        End If
        ' The list is refreshed whether or not the update succeeded.
        ListValuesListRefresh(objListItemsView, strDBTableUpdateItems)
        Me.Close()
    End Sub
    Private Sub frmAdminListValueConflict_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        frmAdminListValueConflict_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        ' For an unknown table the new value box stays empty, so Update stops at the required
        ' field check.
        Select Case strDBTableUpdateItems
            Case "activities_types"
                cboCurrentValue.Text = strOldValueName
                ListActivityTypes(cboNewValue)
            Case "todo_importance"
                cboCurrentValue.Text = strOldValueName
                ListToDoImportance(cboNewValue)
            Case "oppertunities_status"
                cboCurrentValue.Text = strOldValueName
                ListOppStatus(cboNewValue)
            Case "supportcase_status"
                cboCurrentValue.Text = strOldValueName
                ListSupportCaseStatus(cboNewValue)
            Case "customers_cat"
                cboCurrentValue.Text = strOldValueName
                ListAccountsCategories(cboNewValue)
        End Select
        cboCurrentValue.Enabled = False
    End Sub
End Class
