' Lets the user give one item, or a list of items, of a chosen kind to a user picked from a combo
' box, then redraws the caller's list. The caller sets the public fields before showing the form.
' On OK, strItemType selects both the table name passed to frmMain.AdminCustom.MultiAssign and the
' matching list refresh routine. After that the form closes.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars

Public Class frmAssignTo
    ''' <summary>
    ''' Must equal one of the Case strings in cmdOK_Click exactly; any other value assigns nothing,
    ''' but OK still closes the form.
    ''' </summary>
    Public strItemType As String
    ''' <summary>
    ''' A nonzero value means a single item is assigned and strItemListID is ignored; 0 means the
    ''' list in strItemListID is used instead.
    ''' </summary>
    Public intItemID As Integer
    Public strItemListID As String
    ''' <summary>
    ''' These four fields are passed unchanged to the refresh routine, so the caller's list redraws
    ''' with its own grouping and filter.
    ''' </summary>
    Public objItemsListView As ListView
    Public strItemsGroupBy As String
    Public strItemsFilter As String
    ''' <summary>
    ''' Only read for Leads, Opportunities and Support Cases, whose refresh routines also take a
    ''' folder ID.
    ''' </summary>
    Public intItemsEditFolderID As Integer

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    Private Sub frmAssignTo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Initialise
        Me.BackColor = Office2007ColorTable.Colors.TabSelectedGradientDark
        Me.frmAssignTo_Fill_Panel.BackColor = Office2007ColorTable.Colors.TabSelectedGradientDark

        ' The combo is filled before SelectedValue is set, since there must be entries to select
        ' from; the current user ends up as the default choice.
        ListUsernames(cboAssign)
        Me.cboAssign.SelectedValue = frmMain.intCurrentUserID.ToString

    End Sub
    ''' <summary>
    ''' If the combo text is empty, the handler returns without assigning and leaves the form open.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' Multi Assign Routine

        If Me.cboAssign.Text = "" Then Exit Sub

        ' Each branch passes the ID or the list, never both. For example, "Leads" with intItemID
        ' 42 calls MultiAssign(42, 0, user, "leads"), while intItemID 0 calls MultiAssign(0,
        ' strItemListID, user, "leads").
        Select Case Me.strItemType
            Case "To Do" ' We are doing a to do item
                If Me.intItemID = 0 Then
                    frmMain.AdminCustom.MultiAssign(0, Me.strItemListID, Me.cboAssign.SelectedValue, "todo_list")
                Else
                    frmMain.AdminCustom.MultiAssign(Me.intItemID, 0, Me.cboAssign.SelectedValue, "todo_list")
                End If
                ToDoListRefresh(Me.objItemsListView, Me.strItemsGroupBy, Me.strItemsFilter)

            Case "Activities" ' We are doing an activity
                If Me.intItemID = 0 Then
                    frmMain.AdminCustom.MultiAssign(0, Me.strItemListID, Me.cboAssign.SelectedValue, "activities")
                Else
                    frmMain.AdminCustom.MultiAssign(Me.intItemID, 0, Me.cboAssign.SelectedValue, "activities")
                End If
                ActivitiesListRefresh(Me.objItemsListView, Me.strItemsGroupBy, Me.strItemsFilter)

            Case "Leads" ' We are doing a lead
                If Me.intItemID = 0 Then
                    frmMain.AdminCustom.MultiAssign(0, Me.strItemListID, Me.cboAssign.SelectedValue, "leads")
                Else
                    frmMain.AdminCustom.MultiAssign(Me.intItemID, 0, Me.cboAssign.SelectedValue, "leads")
                End If
                LeadsListRefresh(Me.objItemsListView, Me.strItemsGroupBy, Me.strItemsFilter, Me.intItemsEditFolderID)

            Case "Opportunities" ' We are doing an oppertunity
                If Me.intItemID = 0 Then
                    frmMain.AdminCustom.MultiAssign(0, Me.strItemListID, Me.cboAssign.SelectedValue, "oppertunities")
                Else
                    frmMain.AdminCustom.MultiAssign(Me.intItemID, 0, Me.cboAssign.SelectedValue, "oppertunities")
                End If
                OppListRefresh(Me.objItemsListView, Me.strItemsGroupBy, Me.strItemsFilter, Me.intItemsEditFolderID)

            Case "Accounts" ' We are doing an account/customer
                If Me.intItemID = 0 Then
                    frmMain.AdminCustom.MultiAssign(0, Me.strItemListID, Me.cboAssign.SelectedValue, "customers")
                Else
                    frmMain.AdminCustom.MultiAssign(Me.intItemID, 0, Me.cboAssign.SelectedValue, "customers")
                End If
                AccountsListRefresh(Me.objItemsListView, Me.strItemsGroupBy, Me.strItemsFilter)

            Case "Contacts" ' We are doing an contact
                If Me.intItemID = 0 Then
                    frmMain.AdminCustom.MultiAssign(0, Me.strItemListID, Me.cboAssign.SelectedValue, "contacts")
                Else
                    frmMain.AdminCustom.MultiAssign(Me.intItemID, 0, Me.cboAssign.SelectedValue, "contacts")
                End If
                ContactsListRefresh(Me.objItemsListView, Me.strItemsGroupBy, Me.strItemsFilter)

            Case "Support Cases" ' We are doing a support case
                If Me.intItemID = 0 Then
                    frmMain.AdminCustom.MultiAssign(0, Me.strItemListID, Me.cboAssign.SelectedValue, "supportcases")
                Else
                    frmMain.AdminCustom.MultiAssign(Me.intItemID, 0, Me.cboAssign.SelectedValue, "supportcases")
                End If
                ' Unlike the other refresh calls, this one takes the folder ID before the filter.
                SupportCaseListRefresh(Me.objItemsListView, Me.strItemsGroupBy, Me.intItemsEditFolderID, Me.strItemsFilter)

        End Select

        ' Unload Window
        Me.Close()

    End Sub

#Region "ToolBars"

    ''' <summary>
    ''' The toolbar's Close tool reuses the Close button handler, so both paths close the form the
    ''' same way without assigning anything.
    ''' </summary>
    Private Sub editToolbar_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles editToolbar.ToolClick

        Select Case e.Tool.Key

            Case "Close"
                cmdClose_Click(sender, e)

        End Select

    End Sub

#End Region

End Class
