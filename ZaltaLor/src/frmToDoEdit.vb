''' <summary>
''' Adds or edits a to-do. Tag is the to-do id, 0 for a new one; the list (and the calendar) it
''' was opened from is refreshed after a save. The Public box is the one LoadToDoForEdit calls
''' chkPrivate: it holds ispublic.
''' </summary>
Public Class frmToDoEdit
    Public objToDoListView As ListView
    Public strToDoEditFilter As String
    Public strToDoEditGroupBy As String
    Public intToDoUpdateCalendar As Integer

    Private Sub frmToDoEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        ListToDoImportance(cboImportance)
        ListUsernames(cboAssign)
        ' Load runs inside Show, so when LoadToDoForEdit opens the form Tag is not yet set; these
        ' defaults are applied to edits as well and then replaced by the loaded row.
        If Me.Tag = 0 Or Me.Tag Is Nothing Then
            cboAssign.SelectedValue = frmMain.intCurrentUserID.ToString
            chkPrivate.Checked = (frmMain.intDEFTODOPublic = 1)
            chkCompleted.Checked = (frmMain.intDEFTODOCompleted = 1)
            LoadTimeDropDown(cboHour, cboMin, cboAMPM)
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim intResult As Integer
        Dim strErrStatus As String = ""
        Dim strDate As String
        Dim strTime As String
        Dim strDateCompleted As String = ""

        ' Only empty text or a single space counts as blank. Missing fields are joined, so both
        ' empty gives "Summary; Assigned To; ".
        If txtSummary.Text = "" Or txtSummary.Text = " " Then strErrStatus = "Summary; "
        If cboAssign.Text = "" Or cboAssign.Text = " " Then strErrStatus &= "Assigned To; "
        If strErrStatus > "" Then
            lblStatus.Text = "Required Fields: " & strErrStatus
            Exit Sub
        End If

        ' The date is sent as day/month/year with no zero padding, so day 5 of month 3 gives
        ' "5/3/" followed by the year.
        strDate = dtpDate.Value.Day & "/" & dtpDate.Value.Month & "/" & dtpDate.Value.Year
        ' A 9, 30, PM choice gives "9:30:00 PM", the form LoadToDoForEdit splits on the colon.
        strTime = cboHour.Text & ":" & cboMin.Text & ":00 " & cboAMPM.Text
        ' A completed to-do gets today's date, including on each later save. When unchecked, the
        ' completed date is sent empty.
        If chkCompleted.Checked Then strDateCompleted = Date.Now.Day & "/" & Date.Now.Month & "/" & Date.Now.Year

        If Me.Tag = 0 Or Me.Tag Is Nothing Then
            ' Only new items are checked for duplicates, and the user may still continue.
            Dim strDupData As String = frmMain.ToDo.CheckToDoDuplicateData(txtSummary.Text, txtDescription.Text)
            If strDupData > "" Then
                If MsgBox("Duplicate values have been found in the following field(s): " & vbCrLf & vbCrLf & strDupData & vbCrLf & vbCrLf & "Would you like to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Duplicate Values") = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            intResult = frmMain.ToDo.AddToDo(txtSummary.Text, txtDescription.Text, IIf(chkPrivate.Checked, 1, 0), cboAssign.SelectedValue, frmMain.intCurrentUserID, strDate, strTime, IIf(chkCompleted.Checked, 1, 0), Val(cboImportance.SelectedValue), strDateCompleted, 0)
            ' A result of 0 means the add failed. The form stays open so the input is kept.
            If intResult = 0 Then
                MsgBox("Item creation error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
                Exit Sub
            End If
            Me.Tag = intResult
        Else
            ' UpdateToDo also reports failure as 0 and returns before any refresh.
            intResult = frmMain.ToDo.UpdateToDo(Me.Tag, txtSummary.Text, txtDescription.Text, IIf(chkPrivate.Checked, 1, 0), cboAssign.SelectedValue, frmMain.intCurrentUserID, strDate, strTime, IIf(chkCompleted.Checked, 1, 0), Val(cboImportance.SelectedValue), strDateCompleted, 0)
            If intResult = 0 Then
                MsgBox("Item update error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
                Exit Sub
            End If
        End If

        ' The caller's grouping and filter are reused, so the list looks as it did before the
        ' edit.
        If objToDoListView IsNot Nothing Then
            ToDoListRefresh(objToDoListView, strToDoEditGroupBy, strToDoEditFilter)
        End If
        If intToDoUpdateCalendar = 1 Then
            frmActivitiesEdit.RefreshCalendar()
        End If
        ' The form is reached here only after a successful save, because every failure exits
        ' earlier.
        Me.Close()
    End Sub

End Class
