' Collects an outcome, an active flag, a status, a reason and a close date for one opportunity,
' and passes them to frmMain.Sales.PromoteOppToAcc to promote it to an account. The caller fills
' the public fields first: the opportunity id and name, plus a list view and a contact, account or
' folder context used afterwards to refresh the list. The won, lost and suspended option handlers
' show or hide the reason box, and the clear link unchecks all three options.
Option Strict Off
Option Explicit On

Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win

Public Class frmSalesOppPromote

	''' <summary>
	''' Set by the caller. When it is left Nothing, the promotion is still saved, but no list is
	''' refreshed and the form stays open.
	''' </summary>
	Public objOppListView As ListView
	Public intOppContactID As Integer
	Public intOppAccountID As Integer
	Public strOppEditGroupBy As String
	Public strOppEditFilter As String
	Public intOppEditFolderID As Integer
  Public intPromoteOppID As Integer
  Public strPromoteOppName As String

  Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
    Close()
  End Sub
  Private Sub cmdPromote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPromote.Click
    Dim intStatusWon As Int32
    Dim intStatusLost As Int32
    Dim intStatusSusp As Int32
    Dim strStatusOrig As String
    Dim strResult As String
    Dim strSQLDate As String
    Dim strActive As Integer
    ' An id of 0 means no opportunity was supplied, so nothing is saved.
    If intPromoteOppID = 0 Then
      Exit Sub
    End If
    If chkActive.Checked = True Then
      'opportunity is active
      strActive = 1
    Else
      'opportunity is inactive
      strActive = 0
    End If
    ' Each outcome becomes its own 1 or 0 flag, so with none checked all three flags are sent as
    ' 0.
    If optWon.Checked = True Then
      'opportunity won
      strStatusOrig = Now.Day & "/" & Month(Now) & "/" & Year(Now)
      intStatusWon = 1
    Else
      strStatusOrig = ""
      intStatusWon = 0
    End If
    If optLost.Checked = True Then
      'opportunity Lost
      strStatusOrig = Now.Day & "/" & Month(Now) & "/" & Year(Now)
      intStatusLost = 1
    Else
      strStatusOrig = ""
      intStatusLost = 0
    End If
    If optSusp.Checked = True Then
      'opportunity Suspended
      strStatusOrig = Now.Day & "/" & Month(Now) & "/" & Year(Now)
      intStatusSusp = 1
    Else
      strStatusOrig = ""
      intStatusSusp = 0
    End If
    ' The date is built without zero padding, so day 5 of month 3 gives "5/3/" followed by the
    ' year.
    strSQLDate = dtpCloseDate.Value.Day & "/" & Month(dtpCloseDate.Value) & "/" & Year(dtpCloseDate.Value)
   
    'now save the opportunity to DB
    strResult = frmMain.Sales.PromoteOppToAcc(intPromoteOppID, strPromoteOppName, frmMain.intCurrentUserID, intStatusWon, intStatusLost, intStatusSusp, txtReason.Text, CInt(cboStatus.SelectedValue), strSQLDate, strActive)
    ' Any text returned by the promotion is shown as a warning, and the list refresh still runs
    ' afterwards.
    If strResult > "" Then
      MsgBox(strResult, MsgBoxStyle.Exclamation)
    End If
    If objOppListView Is Nothing Then
      Exit Sub
    End If
    ' A contact id takes precedence over an account id. Only the folder-based fallback also closes
    ' the edit form and this form.
    If intOppContactID > 0 Then
      ContactOppListRefresh(objOppListView, strOppEditGroupBy, intOppContactID)
    ElseIf intOppAccountID > 0 Then
      AccountOppListRefresh(objOppListView, strOppEditGroupBy, intOppAccountID)
    Else
      OppListRefresh(objOppListView, strOppEditGroupBy, strOppEditFilter, intOppEditFolderID)
      frmSalesOppEdit.Close() 'close old opportunity too
      Me.Close()
    End If
  End Sub
  Private Sub frmSalesOppPromote_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		'Change the color of the form and its panel
    Me.BackColor = Office2007ColorTable.Colors.TabSelectedGradientDark
    frmSalesOppPromote_Fill_Panel.BackColor = Office2007ColorTable.Colors.TabSelectedGradientDark

    'load combo box with saved list of opportunity statuses
    ListOppStatus(cboStatus)

  End Sub
  ''' <summary>
  ''' Unchecking whichever option was set fires its CheckedChanged handler, which hides the reason
  ''' label and box.
  ''' </summary>
  Private Sub lblClearStatus_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblClearStatus.LinkClicked
    'clear all 3 options
    optWon.Checked = False
    optLost.Checked = False
    optSusp.Checked = False
  End Sub
  Private Sub optSusp_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optSusp.CheckedChanged

    ' The reason fields are shown only while this option is checked. The same pattern repeats for
    ' the lost and won options.
    If optSusp.Checked = True Then
      lblStatusReason.Visible = True
      txtReason.Visible = True
    Else
      lblStatusReason.Visible = False
      txtReason.Visible = False
    End If

  End Sub
  Private Sub optLost_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optLost.CheckedChanged

    If optLost.Checked = True Then
      lblStatusReason.Visible = True
      txtReason.Visible = True
    Else
      lblStatusReason.Visible = False
      txtReason.Visible = False
    End If

  End Sub
  Private Sub optWon_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optWon.CheckedChanged

    If optWon.Checked = True Then
      lblStatusReason.Visible = True
      txtReason.Visible = True
    Else
      lblStatusReason.Visible = False
      txtReason.Visible = False
    End If

  End Sub
End Class
