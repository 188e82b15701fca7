''' <summary>
''' Lets the user pick an action plan, preview its items and generate them for a list of records of
''' one kind. The caller sets strItemType and strItemListID before the form is used. Load fills the
''' plan combo while intLoadPlans is 1, so the selection-change handler skips refreshing during the
''' fill. Each later plan choice reloads lvwPlanItems through modActivities.
''' </summary>
Public Class frmActionPlanGenerate

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

        Dim strKey As String
        strKey = e.Tool.Key

        Select Case strKey
            Case "Close"
                Me.Close()
        End Select

    End Sub

    Private Sub frmActionPlanGenerate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        Me.frmActionPlanGenerate_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        ' Raised around the fill because filling the combo can raise SelectedValueChanged before a
        ' real choice exists.
        intLoadPlans = 1
        modActivities.ListActionPlans(Me.cboActionPlans)
        intLoadPlans = 0

        Me.lvwPlanItems.View = View.Details
        ' A width of 0 keeps the ID column out of sight.
        Me.lvwPlanItems.Columns.Add("ID", 0, HorizontalAlignment.Left)
        Me.lvwPlanItems.Columns.Add("Type", 150, HorizontalAlignment.Left)
        Me.lvwPlanItems.Columns.Add("Reference", 150, HorizontalAlignment.Left)
        Me.lvwPlanItems.Columns.Add("Due Date", 100, HorizontalAlignment.Left)
        Me.lvwPlanItems.Columns.Add("Time Due", 100, HorizontalAlignment.Left)
        Me.lvwPlanItems.Columns.Add("Assigned To", 150, HorizontalAlignment.Left)

    End Sub

    Private Sub cboActionPlans_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboActionPlans.SelectedValueChanged
        If intLoadPlans = 0 Then
            modActivities.ActionPlanItemsListRefresh(Me.lvwPlanItems, CInt(Me.cboActionPlans.SelectedValue))
        End If
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        ' Blank or single-space text means no plan is chosen, so the click does nothing and the
        ' form stays open.
        If (Me.cboActionPlans.Text = "") Or (Me.cboActionPlans.Text = " ") Then
            Exit Sub
        End If
        ' A plan with no items has nothing to generate.
        If Me.lvwPlanItems.Items.Count = 0 Then
            Exit Sub
        End If
        Dim strRes As String = ""
        ' The ID list goes in the argument slot for its type, with empty strings elsewhere; for
        ' example "Leads" fills the third slot. Any other type returns silently and leaves the
        ' form open.
        Select Case strItemType
            Case Is = "Accounts"
                strRes = frmMain.Activities.GenerateActionPlanItems(CInt(Me.cboActionPlans.SelectedValue), Me.strItemListID, "", "", "", frmMain.intCurrentUserID)
            Case Is = "Contacts"
                strRes = frmMain.Activities.GenerateActionPlanItems(CInt(Me.cboActionPlans.SelectedValue), "", Me.strItemListID, "", "", frmMain.intCurrentUserID)
            Case Is = "Leads"
                strRes = frmMain.Activities.GenerateActionPlanItems(CInt(Me.cboActionPlans.SelectedValue), "", "", Me.strItemListID, "", frmMain.intCurrentUserID)
            Case Is = "Opps"
                strRes = frmMain.Activities.GenerateActionPlanItems(CInt(Me.cboActionPlans.SelectedValue), "", "", "", Me.strItemListID, frmMain.intCurrentUserID)
            Case Else
                Exit Sub
        End Select
        ' Any non-empty result is shown as an error, and the form closes on either outcome.
        If strRes > "" Then
            MsgBox(strRes, MsgBoxStyle.Critical, "Generate Action Plan")
        Else
            MsgBox("Action Plan Generation Completed.", MsgBoxStyle.Information, "Generate Action Plan")
        End If
        Me.Close()
    End Sub

    Public strItemType As String
    Public strItemListID As String
    Public objItemsListView As ListView

    ''' <summary>
    ''' 1 while the plan combo is being filled and 0 otherwise.
    ''' </summary>
    Private intLoadPlans As Integer
End Class
