' Drives a dialog for editing one saved report definition, using the form's Tag as the report ID.
' Load sets up the list layouts and enables Preview from a permission flag. After that, checking
' fields, adding or removing group-by sections and leaving the detail editors each write straight
' away through frmMain.Reports or helpers such as UpdateReportField, then reload the affected
' list. The shared intLoading flag holds those writes back while Load runs. Save checks the header
' values, gets the group-by option from DistReportOption, updates the report row, refreshes the
' caller's report list if one was given and closes.
Imports ZaltaLor.modReports

Public Class frmReportsEdit
    ''' <summary>
    ''' Report list on the opening form. When it is set, a completed save reloads it with the
    ''' non-deleted reports before this form closes.
    ''' </summary>
    Public objReportListView As ListView
    Public strReportEditFilter As String
    Public strReportEditGroupBy As String
    ''' <summary>
    ''' "List" means the report has no group-by option. DistReportOption then returns "" and the
    ''' Report Option check in cmdUpdate_Click is skipped.
    ''' </summary>
    Public strReportType As String
    ''' <summary>
    ''' While this is 1, the change, click and LostFocus handlers skip their database calls. Load
    ''' sets it first and must clear it last, or no later edit would be saved.
    ''' </summary>
    Public intLoading As Integer

    Private Sub frmReportsEdit_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        frmReportsEdit_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        intLoading = 1

        LoadFieldsHeading()
        LoadSectionsHeading()
        ' The notice stays visible until a Report On subject is chosen.
        If Me.cboReportOn.Text = "" Then
            lblNotifyToSelectReportOn.Visible = True
        Else
            lblNotifyToSelectReportOn.Visible = False
        End If
        'permission
        If frmMain.ItemPermission(67) = 1 Then
            cmdPreview.Enabled = True
        Else
            cmdPreview.Enabled = False
        End If
        intLoading = 0
    End Sub

    ''' <summary>
    ''' Only Field is visible. ID and DBName have width 0, so they stay hidden but are still
    ''' readable as SubItems(1) and SubItems(2). The handlers below depend on those indexes.
    ''' </summary>
    Private Sub LoadFieldsHeading()
        lvwFields.View = View.Details
        lvwFields.Columns.Add("Field", 150, HorizontalAlignment.Left)
        lvwFields.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwFields.Columns.Add("DBName", 0, HorizontalAlignment.Left)
    End Sub

    ''' <summary>
    ''' The column order differs from lvwFields. ID is column 0, so an item's Text is the section
    ''' ID, and DBName is SubItems(2).
    ''' </summary>
    Private Sub LoadSectionsHeading()
        lvwGroupBy.View = View.Details
        lvwGroupBy.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwGroupBy.Columns.Add("Field", 110, HorizontalAlignment.Left)
        lvwGroupBy.Columns.Add("DBName", 0, HorizontalAlignment.Left)
    End Sub

    ''' <summary>
    ''' The month and year pickers are only enabled while date filtering is on. Their text is still
    ''' passed to UpdateReport either way.
    ''' </summary>
    Private Sub chkFilterDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFilterDate.CheckedChanged
        If chkFilterDate.Checked = True Then
            lblFromMonth.Enabled = True
            lblToMonth.Enabled = True
            lblFromYear.Enabled = True
            lblToYear.Enabled = True
            cboFromMonth.Enabled = True
            cboToMonth.Enabled = True
            cboFromYear.Enabled = True
            cboToYear.Enabled = True
        Else
            lblFromMonth.Enabled = False
            lblToMonth.Enabled = False
            lblFromYear.Enabled = False
            lblToYear.Enabled = False
            cboFromMonth.Enabled = False
            cboToMonth.Enabled = False
            cboFromYear.Enabled = False
            cboToYear.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' On Yes the work passes to cmdUpdate_Click. That closes the form only after validation and
    ''' the update succeed, so a failed save leaves it open. On No the form closes without saving
    ''' the header values. Field and section edits were already written when they were made.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        If Not MsgBox("Would you like to save any changes?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Save Changes") = MsgBoxResult.Yes Then
            Me.Close()
        Else
            Call cmdUpdate_Click(sender, e)
        End If
    End Sub


    Private Sub cboReportOn_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cboReportOn.KeyUp
        If intLoading = 0 Then ReportSetReportOn(Me.cboReportOn.Text, Me.Tag)
        txtFieldHeader.Text = ""
        txtFieldWidth.Text = ""
        cboFieldAlign.Text = ""
        chkFieldTotalField.Checked = False
        txtGroupByTitle.Text = ""
        chkGroupByIncTotalRow.Checked = False
        If Me.cboReportOn.Text = "" Then
            lblNotifyToSelectReportOn.Visible = True
        Else
            lblNotifyToSelectReportOn.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Does the same work as the KeyUp handler. A new subject is sent with the report ID to
    ''' ReportSetReportOn unless the form is loading. The field and group-by editors are cleared
    ''' because their old values no longer belong to a selected item.
    ''' </summary>
    Private Sub cboReportOn_TextChanged(sender As Object, e As System.EventArgs) Handles cboReportOn.TextChanged, cboReportOn.SelectedIndexChanged
        If intLoading = 0 Then ReportSetReportOn(Me.cboReportOn.Text, Me.Tag)
        txtFieldHeader.Text = ""
        txtFieldWidth.Text = ""
        cboFieldAlign.Text = ""
        chkFieldTotalField.Checked = False
        txtGroupByTitle.Text = ""
        chkGroupByIncTotalRow.Checked = False
        If Me.cboReportOn.Text = "" Then
            lblNotifyToSelectReportOn.Visible = True
        Else
            lblNotifyToSelectReportOn.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Turns the field selected in lvwFields into a group-by section. It passes the field's DBName
    ''' (SubItems(2)) and display text, with zeros for the remaining values, then reloads
    ''' lvwGroupBy.
    ''' </summary>
    Private Sub cmdAddGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddGroup.Click
        Dim intReportSectionAddID As Integer

        ' A Tag of 0 means there is no report to attach sections to. The editors are cleared
        ' before the selection check, so they also empty when nothing is selected.
        If Me.Tag = 0 Then Exit Sub
        txtGroupByTitle.Text = ""
        chkGroupByIncTotalRow.Checked = False

        If lvwFields.SelectedItems.Count = 0 Then Exit Sub

        intReportSectionAddID = frmMain.Reports.AddReportSection(Me.Tag, _
                    lvwFields.SelectedItems(0).SubItems(2).Text, _
                    lvwFields.SelectedItems(0).Text, _
                    0, 0, 0)

        Call LoadReportGroupBy(Me.Tag, Me.lvwGroupBy)
    End Sub

    ''' <summary>
    ''' Deletes the selected section by the ID held in its hidden column 0, then reloads the
    ''' group-by list so the removed row disappears.
    ''' </summary>
    Private Sub cmdRemoveGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveGroup.Click
        Dim intReportSectionDelID As Integer

        If Me.Tag = 0 Then Exit Sub
        txtGroupByTitle.Text = ""
        chkGroupByIncTotalRow.Checked = False

        If lvwGroupBy.SelectedItems.Count = 0 Then Exit Sub

        intReportSectionDelID = frmMain.Reports.DeleteReportSection(lvwGroupBy.SelectedItems(0).SubItems(0).Text, "0")

        Call LoadReportGroupBy(Me.Tag, Me.lvwGroupBy)
    End Sub

    ''' <summary>
    ''' With no selection the field editors are cleared. Otherwise the editors are filled for the
    ''' field whose ID is in hidden column 1.
    ''' </summary>
    Private Sub lvwFields_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwFields.Click

        If lvwFields.SelectedItems.Count = 0 Then
            txtFieldHeader.Text = ""
            txtFieldWidth.Text = ""
            chkFieldTotalField.Checked = False
            cboFieldAlign.Text = ""

            Exit Sub
        End If
        If intLoading = 0 Then LoadReportFieldForEdit(lvwFields.SelectedItems(0).SubItems(1).Text)

    End Sub

    ''' <summary>
    ''' Checking a field adds it to the report with an empty string, "LEFT" and 0 as starting
    ''' values. Unchecking deletes it by the ID in SubItems(1). Either way the list is reloaded from
    ''' the report.
    ''' </summary>
    Private Sub lvwFields_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lvwFields.ItemChecked
        Dim intFieldAddID As Integer
        Dim intFieldDelID As Integer
        If intLoading = 0 Then
            If e.Item.Checked Then
                intFieldAddID = frmMain.Reports.AddReportField(Me.Tag, e.Item.SubItems(2).Text, e.Item.SubItems(0).Text, "", "LEFT", 0)
                Call LoadReportFields(Me.Tag, lvwFields)
            End If
            If e.Item.Checked = False Then
                intFieldDelID = frmMain.Reports.DeleteReportField(e.Item.SubItems(1).Text, 0)
                Call LoadReportFields(Me.Tag, lvwFields)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each of the four field-editor LostFocus handlers sends the whole row, so leaving any one of
    ''' them saves all four values. For example, header "Amount", width "80", align "RIGHT" and
    ''' Total ticked give UpdateReportField(id, Tag, dbname, "Amount", "80", "RIGHT", 1).
    ''' </summary>
    Private Sub txtFieldHeader_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFieldHeader.LostFocus
        If lvwFields.SelectedItems.Count = 0 Then Exit Sub
        Dim TotalFieldValue As Integer
        If chkFieldTotalField.Checked = True Then
            TotalFieldValue = 1
        Else
            TotalFieldValue = 0
        End If
        If intLoading = 0 Then Call UpdateReportField(lvwFields.SelectedItems(0).SubItems(1).Text, Me.Tag, lvwFields.SelectedItems(0).SubItems(2).Text, Me.txtFieldHeader.Text, Me.txtFieldWidth.Text, Me.cboFieldAlign.Text, TotalFieldValue)
    End Sub

    ''' <summary>
    ''' Same full-row write as txtFieldHeader_LostFocus, with the checkbox mapped to 1 or 0.
    ''' </summary>
    Private Sub txtFieldWidth_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFieldWidth.LostFocus
        If lvwFields.SelectedItems.Count = 0 Then Exit Sub
        Dim TotalFieldValue As Integer
        If chkFieldTotalField.Checked = True Then
            TotalFieldValue = 1
        Else
            TotalFieldValue = 0
        End If
        If intLoading = 0 Then Call UpdateReportField(lvwFields.SelectedItems(0).SubItems(1).Text, Me.Tag, lvwFields.SelectedItems(0).SubItems(2).Text, Me.txtFieldHeader.Text, Me.txtFieldWidth.Text, Me.cboFieldAlign.Text, TotalFieldValue)
    End Sub

    Private Sub cboFieldAlign_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFieldAlign.LostFocus
        If lvwFields.SelectedItems.Count = 0 Then Exit Sub
        Dim TotalFieldValue As Integer
        If chkFieldTotalField.Checked = True Then
            TotalFieldValue = 1
        Else
            TotalFieldValue = 0
        End If
        If intLoading = 0 Then Call UpdateReportField(lvwFields.SelectedItems(0).SubItems(1).Text, Me.Tag, lvwFields.SelectedItems(0).SubItems(2).Text, Me.txtFieldHeader.Text, Me.txtFieldWidth.Text, Me.cboFieldAlign.Text, TotalFieldValue)
    End Sub

    ''' <summary>
    ''' Saves on leaving the checkbox rather than on each toggle. A tick only reaches the database
    ''' once focus moves away.
    ''' </summary>
    Private Sub chkFieldTotalField_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFieldTotalField.LostFocus
        If lvwFields.SelectedItems.Count = 0 Then Exit Sub
        Dim TotalFieldValue As Integer
        If chkFieldTotalField.Checked = True Then
            TotalFieldValue = 1
        Else
            TotalFieldValue = 0
        End If
        If intLoading = 0 Then Call UpdateReportField(lvwFields.SelectedItems(0).SubItems(1).Text, Me.Tag, lvwFields.SelectedItems(0).SubItems(2).Text, Me.txtFieldHeader.Text, Me.txtFieldWidth.Text, Me.cboFieldAlign.Text, TotalFieldValue)
    End Sub

    ''' <summary>
    ''' Section ID comes from the item Text (column 0) and DBName from SubItems(2). The last two
    ''' arguments are always 0 here. The include-total checkbox is sent as 1 or 0.
    ''' </summary>
    Private Sub txtGroupByTitle_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGroupByTitle.LostFocus
        If lvwGroupBy.SelectedItems.Count = 0 Then Exit Sub
        Dim IncTotalRowValue As Integer
        If chkGroupByIncTotalRow.Checked = True Then
            IncTotalRowValue = 1
        Else
            IncTotalRowValue = 0
        End If

        If intLoading = 0 Then Call UpdateReportSection(lvwGroupBy.SelectedItems(0).Text, Me.Tag, lvwGroupBy.SelectedItems(0).SubItems(2).Text, Me.txtGroupByTitle.Text, IncTotalRowValue, 0, 0)
    End Sub

    Private Sub chkGroupByIncTotalRow_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkGroupByIncTotalRow.LostFocus
        If lvwGroupBy.SelectedItems.Count = 0 Then Exit Sub
        Dim IncTotalRowValue As Integer
        If chkGroupByIncTotalRow.Checked = True Then
            IncTotalRowValue = 1
        Else
            IncTotalRowValue = 0
        End If

        If intLoading = 0 Then Call UpdateReportSection(lvwGroupBy.SelectedItems(0).Text, Me.Tag, lvwGroupBy.SelectedItems(0).SubItems(2).Text, Me.txtGroupByTitle.Text, IncTotalRowValue, 0, 0)
    End Sub

    ''' <summary>
    ''' Loads the selected section's values into the group-by editors by its ID. An empty selection
    ''' just clears them.
    ''' </summary>
    Private Sub lvwGroupBy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwGroupBy.Click
        If lvwGroupBy.SelectedItems.Count = 0 Then
            txtGroupByTitle.Text = ""
            chkGroupByIncTotalRow.Checked = False
            Exit Sub
        End If
        If intLoading = 0 Then LoadReportGroupForEdit(lvwGroupBy.SelectedItems(0).Text)
    End Sub

    ''' <summary>
    ''' Saves the report header only. Fields and sections are written separately by their own
    ''' handlers.
    ''' </summary>
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim intFilterActiveOnly As Integer
        Dim intUser As Integer
        Dim intDateCreated As Integer
        Dim intResult As Integer
        Dim strGroupByDistName As String
        Dim intTotalRowValue As Integer
        Dim strMissingRequiredValues As String
        strMissingRequiredValues = ""

        strGroupByDistName = DistReportOption()
        ' A value that is empty or a single space counts as missing. Each missing item adds "Name;
        ' " to the list.
        If txtTitle.Text = "" Or txtTitle.Text = " " Then strMissingRequiredValues &= "Title; "
        If cboReportOn.Text = "" Or cboReportOn.Text = " " Then strMissingRequiredValues &= "Report On; "

        If Me.strReportType = "List" Then
            'No group by, So do nothing
        ElseIf strGroupByDistName = "" Or strGroupByDistName = " " Then
            strMissingRequiredValues &= "Report Option; "
        End If

        ' Any non-empty string compares greater than "", so one missing item stops the save. For
        ' example, with no title and no subject, lblStatus shows "Required fields: Title; Report
        ' On; " and the form stays open.
        If strMissingRequiredValues > "" Then
            strMissingRequiredValues = "Required fields: " & strMissingRequiredValues
            lblStatus.Text = strMissingRequiredValues
            Exit Sub
        End If

        If chkFilterDate.Checked = True Then
            intDateCreated = 1
        Else
            intDateCreated = 0
        End If
        If chkFilterActive.Checked = True Then
            intFilterActiveOnly = 1
        Else
            intFilterActiveOnly = 0
        End If
        If chkTotalRow.Checked = True Then
            intTotalRowValue = 1
        Else
            intTotalRowValue = 0
        End If
        ' A public report is stored with user 0. A private one is stored with the current user's
        ' ID.
        If chkPublic.Checked = True Then
            intUser = 0
        Else
            intUser = frmMain.intCurrentUserID
        End If
        ' A non-numeric width is reset to "0" before anything else reads the text box.
        If IsNumeric(txtFieldWidth.Text) = False Then txtFieldWidth.Text = "0"
        If Not (Me.Tag = 0 Or Nothing) Then

            Dim strResult As String
            ' The title is checked for duplicates, and the user can cancel. Cancelling leaves the
            ' form open and writes nothing.
            strResult = frmMain.Reports.CheckReportDuplicateData(txtTitle.Text)
            If strResult > "" Then
                If MsgBox("Duplicate values have been found in the following field(s): " & vbNewLine & vbNewLine & strResult & vbNewLine & vbNewLine & "Would you like to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Duplicate Values") = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            ' Font "Arial" and size "10" are always sent. The current user ID is passed again,
            ' separately from intUser, so a public report still records who saved it.
            intResult = frmMain.Reports.UpdateReport( _
                                Me.Tag, _
                                intUser, _
                                txtTitle.Text, _
                                Me.strReportType, _
                                cboReportOn.Text, _
                                strGroupByDistName, _
                                intDateCreated, _
                                cboFromMonth.Text, _
                                cboFromYear.Text, _
                                cboToMonth.Text, _
                                cboToYear.Text, _
                                "Arial", _
                                "10", _
                                intTotalRowValue, _
                                0, _
                                frmMain.intCurrentUserID, _
                                intFilterActiveOnly)

            ' A result of 0 means the update failed. The form then stays open after this message
            ' so the edits are kept.
            If intResult = 0 Then
                MsgBox("Item update error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
                Exit Sub
            End If
        End If

        ' Refreshing only happens when the opener supplied a list view. The " where deleted=0"
        ' filter limits it to reports not marked deleted.
        If Not objReportListView Is Nothing Then
            Call ReportListRefresh(objReportListView, "", " where deleted=0")
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the group-by option text for the chosen subject, or "" for List reports and for any
    ''' subject not matched below.
    ''' </summary>
    Private Function DistReportOption() As String

        'No Group By Option Here
        If Me.strReportType = "List" Then Return ""

        'Group By Option Reports

        Select Case Me.cboReportOn.Text

            ' The inner Select Case branches contain no statements, so the result depends only on
            ' the subject. Each subject returns its own combo, for example "Leads" returns
            ' cboDistLeads.Text and "Activities" returns cboDistAct.Text.
            Case "Activities"
                Select Case Me.cboDistAct.Text
                    Case "Activities By Type"
                    Case "Activities By Date"
                    Case "Activities By Assigned User"
                    Case "Activities By Duration"
                End Select
                Return Me.cboDistAct.Text

            Case "Accounts"
                Select Case Me.cboDistAct.Text
                    Case "Accounts By Category"
                    Case "Accounts By Assigned User"
                    Case "Accounts By Country"
                    Case "Accounts By Town"
                    Case "Accounts By Zip Code"
                    Case "Accounts By Partner / Non Partner"
                End Select
                Return Me.cboDistAccount.Text


            Case "Contacts"
                Select Case Me.cboDistAct.Text
                    Case "Contacts By Account"
                    Case "Contacts By Assigned User"
                    Case "Contacts By Zip Code"
                End Select
                Return Me.cboDistContacts.Text

            Case "Leads"
                Select Case Me.cboDistAct.Text
                    Case "Leads By Product"
                    Case "Leads By Assigned User"
                    Case "Leads By Country"
                    Case "Leads By Status"
                    Case "Leads By Requirement"
                End Select
                Return Me.cboDistLeads.Text

            Case "Opportunities"
                Select Case Me.cboDistAct.Text
                    Case "Opportunities By Product"
                    Case "Opportunities By Assigned User"
                    Case "Opportunities By Country"
                    Case "Opportunities By Status"
                    Case "Opportunities By Ranking"
                    Case "Opportunities By Close %"
                    Case "Opportunities By Requirement"
                    Case "Opportunities By Sales Status"
                    Case "Opportunities By Deal Value"
                End Select
                Return Me.cboDistOpps.Text

            Case "Products"
                Select Case Me.cboDistAct.Text
                    Case "Products By Company"
                    Case "Products By Account"
                End Select
                Return Me.cboDistProduct.Text

            Case "Support Cases"
                Select Case Me.cboDistAct.Text

                    Case "Cases By Status"
                    Case "Cases By Products"
                    Case "Cases By Assigned User"
                    Case "Cases By Account"
                End Select
                Return Me.cboDistCases.Text

        End Select
        ' For a non-List report this empty result makes cmdUpdate_Click add "Report Option" to the
        ' missing fields.
        Return ""
    End Function

    ''' <summary>
    ''' Preview needs a saved report ID. It passes the Tag and Nothing to GenerateReport.
    ''' </summary>
    Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click
        If Me.Tag = 0 Then Exit Sub
        GenerateReport(Me.Tag, Nothing)
    End Sub

    Private Sub cmdMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoveDown.Click

    End Sub

    Private Sub cmdMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoveUp.Click

    End Sub

    ''' <summary>
    ''' Toolbar keys run the same handlers as the buttons. Save goes through the full validation,
    ''' and Close asks about saving first. "Check Title" runs the main form's spell-check dialog on
    ''' the title box.
    ''' </summary>
    Private Sub editToolbar_ToolClick(sender As Object, e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles editToolbar.ToolClick

        Select Case e.Tool.Key

            Case "Close"
                Call cmdClose_Click(sender, e)

            Case "Save"
                Call cmdUpdate_Click(sender, e)

            Case "Spelling"

            Case "Check Title"
                frmMain.spellCheck.ShowSpellCheckDialog(txtTitle)

            Case "Preview"
                Call cmdPreview_Click(sender, e)

        End Select

    End Sub
End Class
