' Routes each click on the lead edit form's toolbar to its action by tool key: close, save,
' e-mail, promote the lead to an opportunity, activity report, spell checks of three text boxes,
' or the action plan generator. The lead's ID is held in Tag, and most lead actions quietly do
' nothing while it is 0 or Nothing. With Option Strict Off, Tag can be compared and passed on as a
' number.
Option Strict Off
Option Explicit On

Imports Infragistics.Win.UltraWinToolbars

Partial Public Class frmSalesLeadEdit
    Inherits System.Windows.Forms.Form

#Region " Variable Declarations "

#End Region

#Region " Editor Toolbar Code "

    ''
    ' Editor Toolbar Clickevent handler
    ''
    Private Sub editToolbar_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles editToolbar.ToolClick

        Select Case e.Tool.Key

            Case "Close"
                cmdClose_Click(sender, e)

            Case "Save"
                cmdUpdate_Click(sender, e)

            Case "Send E-Mail"
                If Me.Tag = 0 Or Me.Tag Is Nothing Then Exit Sub

                ' The mail form is given the lead ID and the address before Show, so both are in
                ' place when it opens.
                frmEMailSend.intMailLeadID = Me.Tag
                frmEMailSend.txtTo.Text = txtEMail.Text
                frmEMailSend.Show()

            Case "Promote To Opp"
                Dim strResult As String

                ' Permission 28 controls promotion, and a value of 0 ignores the click without a
                ' message.
                If frmMain.ItemPermission(28) = 0 Then Exit Sub

                If Me.Tag = 0 Or Me.Tag Is Nothing Then Exit Sub

                If MsgBox("Promote Lead To Opportunity..?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Promote Lead") = vbYes Then

                    ' Attempt to dump the record into sales table
                    strResult = frmMain.Sales.PromoteLeadToOpp(Me.Tag, txtLeadName.Text, cboAssign.SelectedValue)

                    ' A non-empty result is shown as a warning, and the list refresh below still
                    ' runs after it.
                    If strResult > "" Then
                        MsgBox(strResult, MsgBoxStyle.Exclamation)
                    End If

                    If objLeadListView Is Nothing Then Exit Sub

                    ' If the editor came from an opportunity, only that opportunity's lead list is
                    ' refreshed and the form stays open. Otherwise the main list is refreshed with
                    ' its saved grouping, filter and folder, and the form closes.
                    If intLeadOppID > 0 Then
                        Call OppLeadsListRefresh(objLeadListView, intLeadOppID)
                    Else
                        Call LeadsListRefresh(objLeadListView, strLeadEditGroupBy, strLeadEditFilter, intLeadEditFolderID)
                        Me.Close()
                    End If

                End If


            ' This key does nothing here; spell checks run through the three "Check" keys below.
            Case "Spelling"                             '' on click of spell check button.

            Case "Activity Report"

                If Me.Tag = 0 Or Me.Tag Is Nothing Then Exit Sub

                GenerateLeadActivityReport(Me.Tag, txtLeadName.Text)

            Case "Check Requirement"                                        ' Set the Correct Text Box
                frmMain.spellCheck.ShowSpellCheckDialog(txtLeadReq)

            Case "Check Address"                                        ' Set the Correct Text Box
                frmMain.spellCheck.ShowSpellCheckDialog(txtAddress)

            Case "Check Note"                                           ' Set the Correct Text Box
                frmMain.spellCheck.ShowSpellCheckDialog(txtLeadNotes)

            Case "Set Action Plan"

                If Me.Tag = 0 Or Me.Tag Is Nothing Then Exit Sub

                If frmMain.ItemPermission(95) = 1 Then

                    frmActionPlanGenerate.Show()
                    frmActionPlanGenerate.Focus()

                    ' These values are set after Show, so the generator form is already open when
                    ' it receives them.
                    frmActionPlanGenerate.strItemType = "Leads"                                 ' for generic
                    frmActionPlanGenerate.objItemsListView = objLeadListView

                    frmActionPlanGenerate.strItemListID = Me.Tag

                End If

        End Select

    End Sub


#End Region

End Class
