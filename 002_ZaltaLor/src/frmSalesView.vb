Imports Microsoft.Office.Interop
Imports Infragistics.Win.UltraWinTabControl


Partial Public Class frmSalesView
    Inherits System.Windows.Forms.Form

    Friend WithEvents UltraExplorerBarContainerControl3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents tabSalesView As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents splitLeads As System.Windows.Forms.SplitContainer
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents splitOpps As System.Windows.Forms.SplitContainer
    Friend WithEvents tabDetailView As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl9 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl10 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lvwLeadActivities As System.Windows.Forms.ListView
    Friend WithEvents cmdEditLeadAct As System.Windows.Forms.Button
    Friend WithEvents cmdAddLeadAct As System.Windows.Forms.Button
    Friend WithEvents cmdEditOppLead As System.Windows.Forms.Button
    Friend WithEvents cmdAddOppLead As System.Windows.Forms.Button
    Friend WithEvents lvwOppLeads As System.Windows.Forms.ListView
    Friend WithEvents cmdEditOppAct As System.Windows.Forms.Button
    Friend WithEvents cmdAddOppAct As System.Windows.Forms.Button
    Friend WithEvents lvwOppActivities As System.Windows.Forms.ListView
    Friend WithEvents cmdEditOppCont As System.Windows.Forms.Button
    Friend WithEvents cmdAddOppCont As System.Windows.Forms.Button
    Friend WithEvents lvwOppContacts As System.Windows.Forms.ListView
    Friend WithEvents cmdSalesFunnel As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdSendMailMenu As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdSendMailLeads As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdSendMailOpps As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdActionPlan As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdActionPlanLeads As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdActionPlanOpps As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Builds the screen once: folder trees, list columns, command permissions and the starting
    ''' detail tab. intLoading stays 0 until every step below has run and only then becomes 1.
    ''' </summary>
    Private Sub frmSalesView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Me.BackColor = Color.White

        'Set you are loading the screen to 0
        intLoading = 0

        'Lets add the leads folders to the treeview
        Call LeadsFoldersRefresh(tvwLeads, "", "")
        Call OppsFoldersRefresh(tvwOpps, "", "")

        'Lets add the column headings for the Leads listview
        With lvwLeads
            ' Column headers are shown only in Details view. Other views would hide the columns
            ' added below.
            .View = View.Details
            ' A zero width keeps the ID in the first column without showing it. That column is the
            ' item's Text, so the visible fields are subitems starting at index 1.
            .Columns.Add("ID", 0, HorizontalAlignment.Left)
            .Columns.Add("Lead Name", 150, HorizontalAlignment.Left)
            .Columns.Add("Assigned To", 150, HorizontalAlignment.Left)
            .Columns.Add("Phone", 100, HorizontalAlignment.Left)
            .Columns.Add("E-Mail", 200, HorizontalAlignment.Left)
            .Columns.Add("Requirments", 150, HorizontalAlignment.Left)
            .Columns.Add("Country", 100, HorizontalAlignment.Left)
            .Columns.Add("State", 150, HorizontalAlignment.Left)
            .Columns.Add("ZIP", 150, HorizontalAlignment.Left)
            .Columns.Add("Date Created", 100, HorizontalAlignment.Left)
        End With

        'Set the group by to nothing
        strLeadsGroupBy = ""

        'Set the Shared Sales module to 0
        intSALShared = 0

        'Assign the permissions for the Sales module
        If frmMain.ItemPermission(25) = 1 Then
            ' The command is enabled only when the permission value is exactly 1. Any other value,
            ' including ones outside 0 and 1, disables it.
            cmdAdd.Enabled = True
        Else
            cmdAdd.Enabled = False
        End If

        If frmMain.ItemPermission(26) = 1 Then
            cmdEdit.Enabled = True
        Else
            cmdEdit.Enabled = False
        End If

        If frmMain.ItemPermission(27) = 1 Then
            cmdDelete.Enabled = True
        Else
            cmdDelete.Enabled = False
        End If

        'Assign the permissions for the Action Plans module
        If frmMain.ItemPermission(95) = 0 Then
            ' Unlike the other checks, only a value of exactly 0 disables here. Any other value
            ' leaves the link as the designer set it, and there is no branch that enables it.
            cmdActionPlan.Enabled = False
        End If

        If frmMain.ItemPermission(46) = 1 Then
            cmdRefresh.Enabled = True
        Else
            cmdRefresh.Enabled = False
        End If

        'Set the filter to show all leads to begin with
        cboFilter.SelectedIndex = 0

        'Lets add the column headings for the Opps listview
        With lvwOpp
            ' Details view is needed here as well, for the opportunity headers to show.
            .View = View.Details
            ' This list has the same hidden ID column. The headers are added in the order the row
            ' fields are expected, so reordering them shifts every column.
            .Columns.Add("ID", 0, HorizontalAlignment.Left)
            .Columns.Add("Status", 150, HorizontalAlignment.Left)
            .Columns.Add("Name", 150, HorizontalAlignment.Left)
            .Columns.Add("Assigned To", 150, HorizontalAlignment.Left)
            .Columns.Add("Value", 100, HorizontalAlignment.Left)
            .Columns.Add("Ranking", 80, HorizontalAlignment.Left)
            .Columns.Add("% Close", 80, HorizontalAlignment.Left)
            .Columns.Add("E-Mail", 200, HorizontalAlignment.Left)
            .Columns.Add("Country", 100, HorizontalAlignment.Left)
            .Columns.Add("State", 150, HorizontalAlignment.Left)
            .Columns.Add("ZIP", 150, HorizontalAlignment.Left)
            .Columns.Add("Date Created", 100, HorizontalAlignment.Left)
        End With

        'Set the group by to nothing
        strOppsGroupBy = ""

        'Set the tabDetailView for Opps to Lead activities which is visible
        tabDetailView.Tabs("tabLeadActivities").Visible = True
        ' The opportunity tabs start hidden, so lead activities is the only detail tab shown when
        ' the screen opens.
        tabDetailView.Tabs("tabOppLeads").Visible = False
        tabDetailView.Tabs("tabOppActivities").Visible = False
        tabDetailView.Tabs("tabOppContacts").Visible = False

        'Lets set the headings in the Detail View for the first time
        Call LoadBottomDetailHeadings("")

        'Lets set the status bar of the form
        Call StatusBarUpdate(lvwLeads, lblTotalItems, lblTotalSelected)


        'Set you are finished loading the screen to 1
        intLoading = 1

    End Sub


End Class
