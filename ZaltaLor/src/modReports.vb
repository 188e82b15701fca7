' Builds the report screens and the report output. It fills a list of reports, loads one stored
' report definition into the edit form, and turns a definition into an HTML page. Report rows,
' their fields (reports_fields) and their grouping sections (reports_sections) come from
' frmMain.Reports as data sets, and each one is read from a table named "report". For editing,
' LoadReportForEdit fills the form and calls ReportSetReportOn, which lists the columns the module
' offers and then marks the stored ones through LoadReportFields and LoadReportGroupBy. For
' output, GenerateReport reads the definition and asks GenerateReportSQL for the base query. It
' adds a WHERE built from the active/deleted filter and the month filter, maps fields and sections
' onto the report engine, and writes report.htm under frmMain.strTempFilePath.
Imports System.Data
Imports Infragistics.Win.UltraWinTabControl
Module modReports
    ''' <summary>
    ''' Rebuilds objListView from frmMain.Reports.ListReport(strFilter) with one item per row: the
    ''' report id as item text, then title, type and a Public/Private column. strFilter goes to
    ''' ListReport unchanged, so ListReport decides what it matches. The grouping step runs only
    ''' after the loop, so it always sees the complete item set.
    ''' </summary>
    Public Sub ReportListRefresh(ByVal objListView As ListView, ByVal strGroupBy As String, ByVal strFilter As String)

        'Get list of reports and load into listview control
        Dim objDataSet As DataSet
        Dim objDataRow As DataRow
        Dim objListViewItem As ListViewItem

        objDataSet = frmMain.Reports.ListReport(strFilter)
        objListView.Items.Clear()
        ' Dropping the sorter before adding keeps the items in the order the data set returns
        ' them. It also stops the control from re-sorting after every single Add while the list is
        ' filled.
        objListView.ListViewItemSorter = Nothing
        ' BeginUpdate and hiding the control together hold back repainting while the items are
        ' added. EndUpdate and Visible = True after the loop must stay paired with these two
        ' lines, or the list is left frozen or hidden.
        objListView.BeginUpdate()
        objListView.Visible = False

        ' Rows come from the table named "report". Every data set that this module gets from
        ' frmMain.Reports is read through that name, whatever query produced it.
        For Each objDataRow In objDataSet.Tables("report").Rows
            ' Items.Add returns the new item, so the sub-items below attach to this row in column
            ' order: title, then type, then Public/Private. The report id stays in the item text,
            ' which is where it can be read back for a selected row.
            objListViewItem = objListView.Items.Add(objDataRow.Item("id").ToString)
            objListViewItem.SubItems.Add(objDataRow.Item("report_title").ToString)
            objListViewItem.SubItems.Add(objDataRow.Item("report_type").ToString)
            ' assignedto is converted to a number for this comparison. A value of 0 is shown as
            ' Public and any other value as Private, the same rule that LoadReportForEdit applies
            ' to chkPublic.
            If objDataRow.Item("assignedto").ToString = 0 Then
                objListViewItem.SubItems.Add("Public")
            Else
                objListViewItem.SubItems.Add("Private")
            End If
        Next
        objListView.EndUpdate()
        objListView.Visible = True

        objDataSet = Nothing
        objDataRow = Nothing

        'Sets Lisview Groups
        modReports.CreateReportListViewGroups(objListView, strGroupBy)

    End Sub
    ''' <summary>
    ''' Shows the edit form and fills it from the data set returned by
    ''' frmMain.Reports.GetReportForEdit(intReportID). It also stores the list view, filter and
    ''' grouping passed in on the form's own fields. The controls are filled between setting
    ''' intLoading to 1 and back to 0. The column and section lists are then rebuilt for the stored
    ''' module through ReportSetReportOn.
    ''' </summary>
    Public Sub LoadReportForEdit(ByVal intReportID As Integer, ByVal objListView As ListView, ByVal strGroupBy As String, ByVal strFilter As String)
        'Load Main report data into controls
        If frmMain.intEditViewMDI = 1 Then
            ' The MDI and maximise options on frmMain are applied before Show, so the form opens
            ' straight away as an MDI child and in its final window state.
            frmReportsEdit.MdiParent = frmMain
        End If

        'Open in maximised window if needed
        If frmMain.intEditViewMAX = 1 Then
            frmReportsEdit.WindowState = FormWindowState.Maximized
        End If
        
        ' frmReportsEdit is the form's default instance, so this method, ReportSetReportOn and the
        ' other editors in this module all work on the same open form.
        frmReportsEdit.Show()
        frmReportsEdit.Focus()

        'Set report form listview to that passed through
        frmReportsEdit.objReportListView = objListView
        ' The filter and grouping are kept as they were passed in; this method uses them again
        ' only for the grouping step at its end.
        frmReportsEdit.strReportEditFilter = strFilter
        frmReportsEdit.strReportEditGroupBy = strGroupBy

        ' intLoading stays 1 while the controls are filled by code and is reset at the end.
        ' ReportSetReportOn also sets it to 1 and back to 0 before it returns, so after the first
        ' call inside the loop the flag is already 0.
        frmReportsEdit.intLoading = 1
        Dim objDataset As Dataset
        Dim objDataRow As DataRow

        ' Only rows of the "report" table are read. An id with no row leaves the title, check
        ' boxes and combos holding whatever they showed before, and ReportSetReportOn is not
        ' called.
        objDataset = frmMain.Reports.GetReportForEdit(intReportID)

        For Each objDataRow In objDataset.Tables("report").Rows
            ' Tag keeps the report id as text on the form itself.
            frmReportsEdit.Tag = objDataRow.Item("id").ToString()
            frmReportsEdit.txtTitle.Text = objDataRow.Item("report_title").ToString
            ' The same module text chooses the column list in ReportSetReportOn and the option
            ' combo in ReportDisOption, so all three must use identical names.
            frmReportsEdit.cboReportOn.Text = objDataRow.Item("report_module").ToString
            frmReportsEdit.strReportType = objDataRow.Item("report_type").ToString

            ' Flag columns such as filterdate are compared as numbers after ToString, so 1 ticks
            ' the box and any other number clears it. The month and year combos are filled only
            ' when the date filter is on, so a report without it keeps the previous combo text.
            If objDataRow.Item("filterdate").ToString = 1 Then
                frmReportsEdit.chkFilterDate.Checked = True
                ' A stored month or year may be a number or the marker "<Current Month>" /
                ' "<Current Year>". The marker is copied into the combo as stored and is resolved
                ' to today's value only when GenerateReportDateFilter runs.
                frmReportsEdit.cboFromMonth.Text = objDataRow.Item("filterfrommonth").ToString
                frmReportsEdit.cboFromYear.Text = objDataRow.Item("filterfromyear").ToString
                frmReportsEdit.cboToMonth.Text = objDataRow.Item("filtertomonth").ToString
                frmReportsEdit.cboToYear.Text = objDataRow.Item("filtertoyear").ToString
            Else
                frmReportsEdit.chkFilterDate.Checked = False
            End If

            If objDataRow.Item("totalrow").ToString = 1 Then
                frmReportsEdit.chkTotalRow.Checked = True
            Else
                frmReportsEdit.chkTotalRow.Checked = False
            End If

            If objDataRow.Item("filteractive").ToString = 1 Then
                frmReportsEdit.chkFilterActive.Checked = True
            Else
                frmReportsEdit.chkFilterActive.Checked = False
            End If

            ' An assignedto of 0 means public, the same rule that gives the Public label in
            ' ReportListRefresh.
            If objDataRow.Item("assignedto").ToString = 0 Then
                frmReportsEdit.chkPublic.Checked = True
            Else
                frmReportsEdit.chkPublic.Checked = False
            End If

            ' A "List" report hides the first tab and any other type hides the second. The report
            ' option is handed to ReportDisOption only for types other than "List", together with
            ' the module that selects which combo receives it.
            If objDataRow.Item("report_type").ToString = "List" Then
                'Hide group by tab
                DirectCast(frmReportsEdit.tabDetail, Infragistics.Win.UltraWinTabControl.UltraTabControlBase).Tabs(0).TabPage.Tab.Visible = False
            Else
                'Hide fields tab
                DirectCast(frmReportsEdit.tabDetail, Infragistics.Win.UltraWinTabControl.UltraTabControlBase).Tabs(1).TabPage.Tab.Visible = False
                'Set appropriate report option
                ReportDisOption(objDataRow.Item("report_option").ToString, objDataRow.Item("report_module").ToString)
            End If

            ' Rebuilds the available columns and the section list for the stored module and report
            ' id. The id is read back from its text form with CInt.
            ReportSetReportOn(objDataRow.Item("report_module").ToString, CInt(objDataRow.Item("id").ToString))

        Next

        objDataset = Nothing
        objDataRow = Nothing
 
        'Sets Lisview Groups
        modReports.CreateReportListViewGroups(objListView, strGroupBy)

        ' Cleared last, after the grouping step, so nothing that runs after this method returns
        ' sees the flag raised.
        frmReportsEdit.intLoading = 0
    End Sub
    ''' <summary>
    ''' Fills lvwFields with every column the chosen module can show, makes that module's option
    ''' group visible and hides the six others. Each item is a label with two sub-items: a "0"
    ''' placeholder, which LoadReportFields replaces with a stored field id, and the table.column
    ''' text that is matched against reports_fields.fieldname. After the list is built, the stored
    ''' fields are ticked and the section list is reloaded for intReportID.
    ''' </summary>
    Public Sub ReportSetReportOn(ByVal strReportOn As String, ByVal intReportID As Integer)
        ' Clear comes first, so changing the module replaces the list instead of appending to it.
        ' The list stays hidden and its updates are held back until the Select Case has added
        ' every item.
        frmReportsEdit.lvwFields.Items.Clear()
        frmReportsEdit.lvwFields.Visible = False
        frmReportsEdit.lvwFields.BeginUpdate()

        ' Set to 1 here and back to 0 at the end, whether this runs on its own or from
        ' LoadReportForEdit.
        frmReportsEdit.intLoading = 1

        'Loads available fields to listview
        Dim objListviewItem As ListViewItem

        ' Module names must match these Case labels exactly. Any other value hides every group and
        ' adds no columns, which leaves lvwFields empty, so LoadReportFields then has nothing to
        ' tick.
        Select Case strReportOn

            Case "Activities"
                frmReportsEdit.grpAccounts.Visible = False
                frmReportsEdit.grpActivities.Visible = True
                frmReportsEdit.grpCases.Visible = False
                frmReportsEdit.grpContacts.Visible = False
                frmReportsEdit.grpProducts.Visible = False
                frmReportsEdit.grpSalesLeads.Visible = False
                frmReportsEdit.grpSalesOpp.Visible = False

                ' GenerateReport keeps only the part after the dot as the report column. Here
                ' activities_types.typename becomes typename, which the Activities list query in
                ' GenerateReportSQL selects under that name.
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Type")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("activities_types.typename")
                ' Only the part after the dot reaches the report. GenerateReport reads assignedto,
                ' which the Activities list query returns as the alias of users.usernames.
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Assigned To")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("users.assignedto")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Reference")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("activities.reference")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Description")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("activities.description")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Date Due")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("activities.datedue")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Time Due")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("activities.timedue")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Duration")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("activities.duration")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Private")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("activities.isprivate")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Completed")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("activities.completed")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Date Created")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("activities.datecreated")

            Case "Accounts"
                ' Each module branch sets all seven group boxes, so exactly one of them is visible
                ' afterwards whichever group was shown before.
                frmReportsEdit.grpAccounts.Visible = True
                frmReportsEdit.grpActivities.Visible = False
                frmReportsEdit.grpCases.Visible = False
                frmReportsEdit.grpContacts.Visible = False
                frmReportsEdit.grpProducts.Visible = False
                frmReportsEdit.grpSalesLeads.Visible = False
                frmReportsEdit.grpSalesOpp.Visible = False

                ' customers_cat.catname is read as catname, which the Accounts list query gets
                ' from its join to customers_cat.
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Category")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("customers_cat.catname")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Account Number")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("customers.customernumber")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Account Name")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("customers.customername")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Address")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("customers.address")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("State")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("customers.state")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Zip Code")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("customers.zipcode")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Shipment Address")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("customers.shipment_address")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Shipment State")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("customers.shipment_state")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Shipment Zip Code")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("customers.Shipment_zipcode")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Town")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("customers.town")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Country")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("customers.country")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Phone")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("customers.phone")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Mobile")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("customers.mobile")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Fax")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("customers.fax")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("E-Mail")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("customers.email")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Business Area")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("customers.business_area")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Business Size")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("customers.business_size")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Partner")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("customers.ispartner")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Date Created")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("customers.datecreated")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Assigned To")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("users.assignedto")

            ' Account maps to contacts.company, the same column that the Contacts By Account
            ' summary groups on.
            Case "Contacts"
                frmReportsEdit.grpAccounts.Visible = False
                frmReportsEdit.grpActivities.Visible = False
                frmReportsEdit.grpCases.Visible = False
                frmReportsEdit.grpContacts.Visible = True
                frmReportsEdit.grpProducts.Visible = False
                frmReportsEdit.grpSalesLeads.Visible = False
                frmReportsEdit.grpSalesOpp.Visible = False

                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Title")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("contacts.contacttitle")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("First Name")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("contacts.firstname")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Last Name")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("contacts.lastname")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Phone")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("contacts.phone")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Mobile")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("contacts.mobile")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Fax")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("contacts.fax")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("E-Mail")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("contacts.email")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Account")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("contacts.company")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Address")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("contacts.address")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("State")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("contacts.state")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Zip Code")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("contacts.zipcode")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Notes")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("contacts.notes")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Date Created")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("contacts.datecreated")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Assigned To")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("users.assignedto")

            ' The Leads list query selects leads.* plus the assignedto alias, so each name after
            ' the dot in this branch refers to a column of that result.
            Case "Leads"
                frmReportsEdit.grpAccounts.Visible = False
                frmReportsEdit.grpActivities.Visible = False
                frmReportsEdit.grpCases.Visible = False
                frmReportsEdit.grpContacts.Visible = False
                frmReportsEdit.grpProducts.Visible = False
                frmReportsEdit.grpSalesLeads.Visible = True
                frmReportsEdit.grpSalesOpp.Visible = False

                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Assigned To")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("users.assignedto")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Name")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("leads.name")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Address")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("leads.address")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("State")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("leads.state")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Zip Code")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("leads.zipcode")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Country")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("leads.country")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Phone")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("leads.phone")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Fax")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("leads.fax")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Mobile")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("leads.mobile")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Contact Name")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("leads.contact_name")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("E-Mail")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("leads.email")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Requirements")
                objListviewItem.SubItems.Add("0")
                ' Each third column must stay exactly as it was stored in reports_fields. If the
                ' text changes, LoadReportFields no longer ticks the fields that were saved under
                ' the old text.
                objListviewItem.SubItems.Add("leads.requirments")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Notes")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("leads.notes")
                ' stwon, stlost and stsusp are the same three columns that the Leads By Status
                ' summary groups on.
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Won")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("leads.stwon")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Lost")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("leads.stlost")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Suspended")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("leads.stsusp")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Status Date")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("leads.stdate")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Status Reason")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("leads.streason")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Date Created")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("leads.datecreated")

            ' Two user names appear in this branch. users.assignedto reads as assignedto and
            ' users_1.qualifiedby as qualifiedby, the two aliases of the Opportunities list query,
            ' which joins users twice.
            Case "Opportunities"
                frmReportsEdit.grpAccounts.Visible = False
                frmReportsEdit.grpActivities.Visible = False
                frmReportsEdit.grpCases.Visible = False
                frmReportsEdit.grpContacts.Visible = False
                frmReportsEdit.grpProducts.Visible = False
                frmReportsEdit.grpSalesLeads.Visible = False
                frmReportsEdit.grpSalesOpp.Visible = True

                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Assigned To")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("users.assignedto")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Qualified by")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("users_1.qualifiedby")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Status")
                objListviewItem.SubItems.Add("0")
                ' oppertunities_status.statusname becomes statusname, which the list query gets
                ' through its join on statusid.
                objListviewItem.SubItems.Add("oppertunities_status.statusname")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Close Percentage")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("oppertunities.percentageofclose")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Close Date")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("oppertunities.closedate")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Deal Ranking")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("oppertunities.dealranking")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Deal Value")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("oppertunities.dealvalue")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Deal Currency")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("oppertunities.dealcurrency")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Name")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("oppertunities.name")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Address")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("oppertunities.address")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("State")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("oppertunities.state")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Zip Code")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("oppertunities.zipcode")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Country")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("oppertunities.country")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Phone")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("oppertunities.phone")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Fax")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("oppertunities.fax")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Mobile")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("oppertunities.mobile")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Contact Name")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("oppertunities.contactname")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("E-Mail")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("oppertunities.email")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Requirements")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("oppertunities.requirments")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Notes")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("oppertunities.notes")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Won")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("oppertunities.stwon")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Lost")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("oppertunities.stlost")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Suspended")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("oppertunities.stsusp")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Status Date")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("oppertunities.stdate")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Status Reason")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("oppertunities.streason")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Date Created")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("oppertunities.datecreated")

            ' The Products list query selects products.* and products_price.* and aliases
            ' products_price.description as itemdescription.
            Case "Products"
                frmReportsEdit.grpAccounts.Visible = False
                frmReportsEdit.grpActivities.Visible = False
                frmReportsEdit.grpCases.Visible = False
                frmReportsEdit.grpContacts.Visible = False
                frmReportsEdit.grpProducts.Visible = True
                frmReportsEdit.grpSalesLeads.Visible = False
                frmReportsEdit.grpSalesOpp.Visible = False

                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Product Name")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("products.name")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Product Description")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("products.description")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Notes")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("products.notes")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("URL")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("products.url")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Company")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("products.company")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Item Description")
                objListviewItem.SubItems.Add("0")
                ' products_price.itemdescription resolves to itemdescription, which is the alias
                ' from the list query and not a column of products_price itself.
                objListviewItem.SubItems.Add("products_price.itemdescription")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Item Price")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("products_price.itemprice")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Sales Price")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("products_price.salesprice")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Sales Currency")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("products_price.salescurrency")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Discount Allowed")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("products_price.discountallowed")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Date Created")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("products_price.datecreated")

            ' Found by resolves to assignedto, which the Support Cases list query fills from the
            ' user joined on supportcases.foundby. Assigned To resolves to qualifiedby, which
            ' comes from the user joined on supportcases.assignedto.
            Case "Support Cases"
                frmReportsEdit.grpAccounts.Visible = False
                frmReportsEdit.grpActivities.Visible = False
                frmReportsEdit.grpCases.Visible = True
                frmReportsEdit.grpContacts.Visible = False
                frmReportsEdit.grpProducts.Visible = False
                frmReportsEdit.grpSalesLeads.Visible = False
                frmReportsEdit.grpSalesOpp.Visible = False

                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Status")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("supportcase_status.statusname")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Product")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("products.name")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Case Number")
                objListviewItem.SubItems.Add("0")
                ' The case number shown is the id of the supportcases row.
                objListviewItem.SubItems.Add("supportcases.id")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Summary")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("supportcases.summary")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Date Created")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("supportcases.datecreated")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Found by")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("users.assignedto")
                objListviewItem = frmReportsEdit.lvwFields.Items.Add("Assigned To")
                objListviewItem.SubItems.Add("0")
                objListviewItem.SubItems.Add("users_1.qualifiedby")

            Case Else
                frmReportsEdit.grpAccounts.Visible = False
                frmReportsEdit.grpActivities.Visible = False
                frmReportsEdit.grpCases.Visible = False
                frmReportsEdit.grpContacts.Visible = False
                frmReportsEdit.grpProducts.Visible = False
                frmReportsEdit.grpSalesLeads.Visible = False
                frmReportsEdit.grpSalesOpp.Visible = False

        End Select

        ' These two lines pair with the hide and BeginUpdate at the top of the method. They run
        ' before LoadReportFields, so the ticks are applied to the finished list.
        frmReportsEdit.lvwFields.EndUpdate()
        frmReportsEdit.lvwFields.Visible = True

        'Load report fields
        LoadReportFields(intReportID, frmReportsEdit.lvwFields)

        ' The section list is reloaded from reports_sections for the same report, whichever module
        ' was chosen above.
        LoadReportGroupBy(intReportID, frmReportsEdit.lvwGroupBy)

        frmReportsEdit.intLoading = 0
    End Sub
    ''' <summary>
    ''' Ticks each item of objListView whose third column equals a stored reports_fields.fieldname
    ''' for intReportID and writes that field's id into its second column. Items are only ticked,
    ''' never unticked, and none are added, so the list must already hold the module's columns as
    ''' ReportSetReportOn builds them. Every stored field is compared with every item, so n items
    ''' and m fields cost n × m comparisons.
    ''' </summary>
    Public Sub LoadReportFields(ByVal intReportID As Integer, ByVal objListView As ListView)
        Dim objDataSet As Dataset
        Dim objDataRow As DataRow
        Dim i As Integer

        objDataSet = frmMain.Reports.ReportDataSet("select * from reports_fields where reportid=" & intReportID)
        objListView.Visible = False
        i = objListView.Items.Count

        For Each objDataRow In objDataSet.Tables("report").Rows
            ' If two items share the same column text, both are ticked and both receive the same
            ' field id.
            For i = 0 To objListView.Items.Count - 1
                If objListView.Items(i).SubItems(2).Text = objDataRow.Item("fieldname").ToString Then
                    objListView.Items(i).Checked = True
                    ' The id replaces the "0" placeholder. Afterwards any value other than "0" in
                    ' the second column marks a column already saved for this report.
                    objListView.Items(i).SubItems(1).Text = objDataRow.Item("id").ToString
                End If
            Next
        Next
        objListView.Visible = True
        objDataSet = Nothing
        objDataRow = Nothing

    End Sub
    ''' <summary>
    ''' Replaces the items of objListView with the report's sections, one per reports_sections row:
    ''' the id as item text, then the heading, then the section name. Unlike LoadReportFields it
    ''' clears the list first, because the sections make up the whole list rather than marks on a
    ''' fixed set. A report with no sections leaves the list empty.
    ''' </summary>
    Public Sub LoadReportGroupBy(ByVal intReportID As Integer, ByVal objListView As ListView)
        Dim objDataSet As Dataset
        Dim objDataRow As DataRow
        Dim objListViewItem As ListViewItem

        objDataSet = frmMain.Reports.ReportDataSet("select * from reports_sections where reportid=" & intReportID)

        objListView.Items.Clear()
        objListView.Visible = False
        For Each objDataRow In objDataSet.Tables("report").Rows
            objListViewItem = objListView.Items.Add(objDataRow.Item("id").ToString)
            objListViewItem.SubItems.Add(objDataRow.Item("sectionheading").ToString)
            objListViewItem.SubItems.Add(objDataRow.Item("sectionname").ToString)
        Next
        objListView.Visible = True

        objDataSet = Nothing
        objDataRow = Nothing

    End Sub
    ''' <summary>
    ''' Writes strDistOption into the option combo that belongs to the module named by strReportOn.
    ''' Each module has its own combo, one per group box that ReportSetReportOn shows. A module name
    ''' not listed here changes nothing.
    ''' </summary>
    Public Sub ReportDisOption(ByVal strDistOption As String, ByVal strReportOn As String)
        Select Case strReportOn
            Case "Activities"
                frmReportsEdit.cboDistAct.Text = strDistOption
            Case "Accounts"
                frmReportsEdit.cboDistAccount.Text = strDistOption
            Case "Contacts"
                frmReportsEdit.cboDistContacts.Text = strDistOption
            Case "Leads"
                frmReportsEdit.cboDistLeads.Text = strDistOption
            Case "Opportunities"
                frmReportsEdit.cboDistOpps.Text = strDistOption
            Case "Products"
                frmReportsEdit.cboDistProduct.Text = strDistOption
            Case "Support Cases"
                frmReportsEdit.cboDistCases.Text = strDistOption
        End Select
    End Sub
    Public Sub CreateReportListViewGroups(ByVal objListView As ListView, ByVal strGroupBy As String)

        ' An empty grouping clears any existing groups and returns at once, without hiding the
        ' control.
        If strGroupBy = "" Then
            objListView.Groups.Clear()
            Exit Sub
        End If

        'Set temporary group heading
        objListView.Visible = False

        'Remove all current groups and add new ones from database
        objListView.Groups.Clear()

        Select Case strGroupBy
            Case "Type"
            Case "Public"

        End Select

        objListView.Visible = True
    End Sub
    ''' <summary>
    ''' Forwards its arguments unchanged and in the same order to frmMain.Reports.UpdateReportField.
    ''' Width and alignment travel as text. GenerateReport and LoadReportFieldForEdit treat a stored
    ''' istotalfield of 1 as a total field.
    ''' </summary>
    Public Sub UpdateReportField(ByVal intFieldID As Integer, ByVal intReportID As Integer, ByVal strFieldName As String, ByVal strFieldHeading As String, ByVal strFieldWidth As String, ByVal strFieldAlign As String, ByVal intIsTotalField As Integer)
        Dim intUpdate As Integer

        'Update report field
        intUpdate = frmMain.Reports.UpdateReportField(intFieldID, intReportID, strFieldName, strFieldHeading, strFieldWidth, strFieldAlign, intIsTotalField)

    End Sub

    ''' <summary>
    ''' Forwards its arguments unchanged to frmMain.Reports.UpdateReportSection. GenerateReport and
    ''' LoadReportGroupForEdit treat a stored inctotal of 1 as a section that carries its own total.
    ''' </summary>
    Public Sub UpdateReportSection(ByVal intSectionID As Integer, ByVal intReportID As Integer, ByVal strSectionName As String, ByVal strSectionHeading As String, ByVal intIncTotal As Integer, ByVal intIncChart As Integer, ByVal intChartPlace As Integer)
        Dim intUpdate As Integer

        'Update report section
        intUpdate = frmMain.Reports.UpdateReportSection(intSectionID, intReportID, strSectionName, strSectionHeading, intIncTotal, intIncChart, intChartPlace)

    End Sub
    ''' <summary>
    ''' Loads one reports_fields row into the field editor controls. The controls are blanked first,
    ''' so an id with no row leaves them empty instead of showing the field that was selected
    ''' before. With a row, the heading, width and alignment text are copied as stored, and an
    ''' istotalfield of 1 ticks the total box.
    ''' </summary>
    Public Sub LoadReportFieldForEdit(ByVal intFieldID As Integer)
        Dim objDataSet As Dataset
        Dim objDataRow As Datarow

        'Set combo boxes to ""
        frmReportsEdit.txtFieldHeader.Text = ""
        frmReportsEdit.txtFieldWidth.Text = ""
        frmReportsEdit.cboFieldAlign.Text = ""
        frmReportsEdit.chkFieldTotalField.Checked = False

        objDataSet = frmMain.Reports.ReportDataSet("select * from reports_fields where id=" & intFieldID)
        For Each objDataRow In objDataSet.Tables("report").Rows

            frmReportsEdit.txtFieldHeader.Text = objDataRow.Item("fieldheading").ToString
            frmReportsEdit.txtFieldWidth.Text = objDataRow.Item("fieldwidth").ToString
            frmReportsEdit.cboFieldAlign.Text = objDataRow.Item("fieldalign").ToString

            If objDataRow.Item("istotalfield").ToString = 1 Then
                frmReportsEdit.chkFieldTotalField.Checked = True
            Else
                frmReportsEdit.chkFieldTotalField.Checked = False
            End If

        Next
        objDataSet = Nothing
        objDataRow = Nothing

    End Sub

    ''' <summary>
    ''' Loads one reports_sections row into the grouping editor. The controls are blanked first for
    ''' the same reason as in LoadReportFieldForEdit. Only the heading and the inctotal flag are
    ''' shown; sectionname is not loaded into the editor.
    ''' </summary>
    Public Sub LoadReportGroupForEdit(ByVal intGroupID As Integer)
        Dim objDataSet As Dataset
        Dim objDataRow As Datarow

        'Set combo boxes to ""
        frmReportsEdit.txtGroupByTitle.Text = ""
        frmReportsEdit.chkGroupByIncTotalRow.Checked = False

        objDataSet = frmMain.Reports.ReportDataSet("select * from reports_sections where id=" & intGroupID)
        For Each objDataRow In objDataSet.Tables("report").Rows

            frmReportsEdit.txtGroupByTitle.Text = objDataRow.Item("sectionheading").ToString

            If objDataRow.Item("inctotal").ToString = 1 Then
                frmReportsEdit.chkGroupByIncTotalRow.Checked = True
            Else
                frmReportsEdit.chkGroupByIncTotalRow.Checked = False
            End If

        Next
        objDataSet = Nothing
        objDataRow = Nothing
    End Sub
    ''' <summary>
    ''' Turns the stored definition of intReportID into an HTML file and shows it. The steps run in
    ''' a fixed order: read the reports row, build the SQL and its WHERE, run the query, set up the
    ''' report head, read the fields, read the sections, then save. The fields must be read after
    ''' GenerateReportSQL, because for summary reports that call deletes and re-adds the report's
    ''' reports_fields rows. With objWebBrowser set to Nothing the file is opened by the shell;
    ''' otherwise it is loaded into that control.
    ''' </summary>
    Public Sub GenerateReport(ByVal intReportID As Integer, ByVal objWebBrowser As WebBrowser)

        'Builds the HTML report from the stored report definition and shows it

        Dim i As Integer
        Dim objDataSetReportData As DataSet
        Dim objDataSetReport As DataSet
        Dim objDataSetFields As DataSet
        Dim objDataSetSections As DataSet
        Dim objDataRow As DataRow
        ' objReport collects the data, title, fields and sections and writes the page in
        ' SaveReport. The Section created here is never used, because the first section row makes
        ' a new one in the loop below.
        Dim objReport As HTMLReportEngine.Report = New HTMLReportEngine.Report
        Dim objReportSection As HTMLReportEngine.Section = New HTMLReportEngine.Section
        Dim objReportField As HTMLReportEngine.Field
        Dim strWHEREFilter As String
        Dim strWHEREDateFilter As String
        Dim strSplit As String()
        Dim strReportSQL As String = ""
        Dim strReportTitle, strReportFont As String
        Dim intTotal As Integer
        Dim strReportType, strReportModule, strReportOption As String

        'Get report information
        objDataSetReport = frmMain.Reports.ReportDataSet("select * from reports where id=" & intReportID)

        ' One row is expected for each id. With no row, strReportSQL stays empty and the method
        ' returns before any query runs. With several rows, the settings of the last row are used.
        For Each objDataRow In objDataSetReport.Tables("report").Rows

            '1. get report settings
            strReportTitle = objDataRow.Item("report_title").ToString
            strReportFont = objDataRow.Item("fonttype").ToString
            ' The totalrow text is converted to an integer, and a value of 1 later turns on the
            ' report total.
            intTotal = objDataRow.Item("totalrow").ToString
            strReportType = objDataRow.Item("report_type").ToString
            strReportModule = objDataRow.Item("report_module").ToString
            strReportOption = objDataRow.Item("report_option").ToString

            '2. Generate filters
            If objDataRow.Item("filteractive").ToString = 1 Then
                ' The two calls differ only in the flag. For most modules, 1 adds the module's
                ' active condition to its deleted condition, and 0 gives the deleted condition
                ' alone.
                strWHEREFilter = modReports.GenerateReportActiveDeletedFilter(1, strReportModule, strReportOption)
            Else
                strWHEREFilter = modReports.GenerateReportActiveDeletedFilter(0, strReportModule, strReportOption)
            End If

            If objDataRow.Item("filterdate").ToString = 1 Then
                ' The date filter already carries strWHEREFilter inside every month term, so
                ' strWHEREDateFilter holds the whole condition in both branches. Without the date
                ' filter it is just the active/deleted filter.
                strWHEREDateFilter = modReports.GenerateReportDateFilter(intReportID, strReportModule, strWHEREFilter, objDataRow.Item("filterfrommonth").ToString, objDataRow.Item("filterfromyear").ToString, objDataRow.Item("filtertomonth").ToString, objDataRow.Item("filtertoyear").ToString)
            Else
                strWHEREDateFilter = strWHEREFilter
            End If

            '3. get report data
            strReportSQL = modReports.GenerateReportSQL(strReportModule, strReportType, strReportOption, intReportID)

            ' The query comes from GenerateReportSQL. Each of its summary queries has GROUP BY and
            ' exactly one capital G; none of its list queries has GROUP BY. The split below cuts
            ' at every capital G and keeps the first two pieces. For example, "... FROM activities
            ' GROUP BY duration ORDER BY COUNT(id) DESC" splits into "... FROM activities " and
            ' "ROUP BY duration ORDER BY ...", and adding " G" back restores GROUP.
            If strReportSQL.Contains("GROUP BY") Then
                ' Sql contains group by so we must insert the where clause between FROM and GROUP BY

                strSplit = strReportSQL.Split("G")
                ' An empty filter leaves the query with no WHERE at all, and therefore no deleted
                ' or active condition either.
                If strWHEREDateFilter = "" Then
                    ' With no filter, the two pieces are simply joined again, which gives back the
                    ' query with one extra space before GROUP.
                    strReportSQL = strSplit(0) & " G" & strSplit(1)
                Else
                    ' The condition sits between FROM and GROUP BY, so it filters rows before they
                    ' are grouped and counted.
                    strReportSQL = strSplit(0) & " WHERE " & strWHEREDateFilter & " G" & strSplit(1)
                End If
            Else
                ' No group by so where can be added to end
                If strWHEREDateFilter = "" Then
                    strReportSQL = strReportSQL
                Else
                    ' The list queries from GenerateReportSQL end with their last join and have no
                    ' WHERE of their own, so appending one is enough.
                    strReportSQL = strReportSQL & " WHERE " & strWHEREDateFilter
                End If
            End If

        Next

        objDataSetReport = Nothing

        ' An empty string here means no reports row was found, so nothing is shown and no file is
        ' written.
        If strReportSQL = "" Then
            Exit Sub
        Else
            objDataSetReportData = frmMain.Reports.ReportDataSet(strReportSQL)
        End If

        '4. generate report head
        objReport.ReportSource = objDataSetReportData
        objReport.ReportTitle = strReportTitle
        objReport.ReportFont = strReportFont
        ' intTotal holds the number converted from totalrow, and only 1 turns the report-wide
        ' total on.
        If intTotal = 1 Then
            objReport.IncludeTotal = True
        Else
            objReport.IncludeTotal = False
        End If


        '5. Generate report fields
        objDataSetFields = frmMain.Reports.ReportDataSet("select * from reports_fields where reportid=" & intReportID)

        ' Each reports_fields row becomes one engine Field, added in the order the rows come back.
        ' The query has no ORDER BY, so the column order is whatever order the database returns.
        For Each objDataRow In objDataSetFields.Tables("report").Rows
            objReportField = New HTMLReportEngine.Field

            '4.1. Add field to report
            strSplit = objDataRow.Item("fieldname").ToString.Split(".")
            ' A stored fieldname must have the form table.column. Only the piece after the first
            ' dot is used: users.assignedto becomes assignedto, and activities.total becomes total
            ' for the COUNT column named Total. That piece has to name a column of the query
            ' result. A name with no dot leaves no second piece to read.
            objReportField.FieldName = strSplit(1)
            objReportField.HeaderName = objDataRow.Item("fieldheading").ToString


            ' An empty or single-space width keeps the engine default. Any other value is used
            ' only if IsNumeric accepts it, so text such as 20px is also skipped.
            If objDataRow.Item("fieldwidth").ToString = "" Or objDataRow.Item("fieldwidth").ToString = " " Then
                'Do nothing
            ElseIf IsNumeric(objDataRow.Item("fieldwidth").ToString) Then
                objReportField.Width = objDataRow.Item("fieldwidth").ToString
            End If

            ' Only the texts RIGHT, CENTER and LEFT set an alignment. The three tests are separate
            ' and at most one can match, so any other text keeps the engine default.
            If objDataRow.Item("fieldalign").ToString = "RIGHT" Then
                objReportField.Alignment = HTMLReportEngine.ALIGN.RIGHT
            End If

            If objDataRow.Item("fieldalign").ToString = "CENTER" Then
                objReportField.Alignment = HTMLReportEngine.ALIGN.CENTER
            End If

            If objDataRow.Item("fieldalign").ToString = "LEFT" Then
                objReportField.Alignment = HTMLReportEngine.ALIGN.LEFT
            End If

            ' A total field is marked on the Field itself, and its column name is also added to
            ' the report's TotalFields list, so both places name the same column.
            If objDataRow.Item("istotalfield").ToString = 1 Then
                objReportField.isTotalField = True
                objReport.TotalFields.Add(objReportField.FieldName)
            Else
                objReportField.isTotalField = False
            End If

            objReport.ReportFields.Add(objReportField)
            objReportField = Nothing
        Next
        objDataSetFields = Nothing

        '5. Generate Sections
        objDataSetSections = frmMain.Reports.ReportDataSet("select * from reports_sections where reportid=" & intReportID)

        ' i works as a first-row flag. The first section row becomes the top-level Section, and
        ' every later row becomes the SubSection of that same Section, replacing the one set
        ' before it. With rows A, B and C, the report groups by A and then by C.
        i = 0
        For Each objDataRow In objDataSetSections.Tables("report").Rows

            '5.1 Add fields/groups
            If i = 0 Then
                objReportSection = New HTMLReportEngine.Section

                strSplit = objDataRow.Item("sectionname").ToString.Split(".")
                ' sectionname follows the same table.column rule as fieldname, and the piece after
                ' the dot must be a column of the query result for the engine to group on it. The
                ' heading is handed over with a leading space as the title prefix.
                objReportSection.GroupBy = strSplit(1)
                objReportSection.TitlePrefix = " " & objDataRow.Item("sectionheading").ToString

                If objDataRow.Item("inctotal").ToString = 1 Then
                    objReportSection.IncludeTotal = True
                Else
                    objReportSection.IncludeTotal = False
                End If

                ' Only this first section is added to objReport.Sections. Later rows reach the
                ' report only through its SubSection.
                objReport.Sections.Add(objReportSection)
                i = 1
            Else
                ' Assigning a new Section here discards any SubSection that an earlier row set.
                objReportSection.SubSection = New HTMLReportEngine.Section

                strSplit = objDataRow.Item("sectionname").ToString.Split(".")
                objReportSection.SubSection.GroupBy = strSplit(1)
                objReportSection.SubSection.TitlePrefix = " " & objDataRow.Item("sectionheading").ToString

                If objDataRow.Item("inctotal").ToString = 1 Then
                    objReportSection.SubSection.IncludeTotal = True
                Else
                    objReportSection.SubSection.IncludeTotal = False
                End If

            End If
        Next
        objReportSection = Nothing
        objDataSetSections = Nothing

        ' 6. get temp file path

        Dim strTempFilePath As String

        ' An empty frmMain.strTempFilePath stops generation with a message before anything is
        ' written, although the report query has already run by this point.
        If frmMain.strTempFilePath = "" Then
            MsgBox("Please set the Attachments Default Path under user options before generating a report.", MsgBoxStyle.Critical, "DorvoTor")
            Exit Sub
        Else
            'Check file path ends with a \
            strTempFilePath = frmMain.strTempFilePath
            ' Length - (Length - 1) is always 1, so Right takes the last character. For "C:\Temp\"
            ' (8 characters) that character is "\" and the path is trimmed to "C:\Temp".
            ' "\report.htm" is appended afterwards, so there is exactly one separator either way.
            If Microsoft.VisualBasic.Right(strTempFilePath, strTempFilePath.Length - (strTempFilePath.Length - 1)) = "\" Then
                strTempFilePath = Microsoft.VisualBasic.Left(strTempFilePath, strTempFilePath.Length - 1)
            End If

        End If

        '7. Create report
        objReport.SaveReport(strTempFilePath & "\report.htm")

       
        '8. Open report in the default viewer if no browser control is specified, otherwise load it into the control
        If objWebBrowser Is Nothing Then
            ' Process.Start opens the file with the program the shell associates with .htm. Any
            ' exception from it is swallowed, so a missing viewer shows nothing and raises no
            ' error to the caller.
            Try
                System.Diagnostics.Process.Start(strTempFilePath & "\report.htm")
            Catch ex As Exception
                'Do nothing, MS_html viewer for htm file is not loaded/installed onto machine. 
                'Browser will not open.
            End Try
        Else
            ' Navigate loads the saved file by its path. SaveReport runs before this, so the file
            ' is written before it is loaded.
            objWebBrowser.Navigate(strTempFilePath & "\report.htm")
        End If

        objDataSetReportData = Nothing
        objReport = Nothing

    End Sub
    ''' <summary>
    ''' Returns a condition for the module without the WHERE keyword. An empty string means no
    ''' condition, and GenerateReport then adds no WHERE at all. The tables named must appear in the
    ''' query that GenerateReportSQL builds for the same module and option, which is why the
    ''' Products branch depends on the option as well as the flag. For each listed module other than
    ''' Products, deleted=0 is part of the result.
    ''' </summary>
    Private Function GenerateReportActiveDeletedFilter(ByVal intShowActiveOnly As Integer, ByVal strReportModule As String, ByVal strReportOption As String) As String
        Select Case strReportModule
            Case "Activities"
                If intShowActiveOnly = 1 Then
                    ' For activities, completed=0 stands for active. Accounts, contacts, leads and
                    ' opportunities use an isactive column instead.
                    Return "activities.completed=0 and activities.deleted=0"
                Else
                    Return "activities.deleted=0"
                End If

            Case "Accounts"
                If intShowActiveOnly = 1 Then
                    Return "customers.isactive=1 and customers.deleted=0"
                Else
                    Return "customers.deleted=0"
                End If

            Case "Contacts"
                If intShowActiveOnly = 1 Then
                    Return "contacts.isactive=1 and contacts.deleted=0"
                Else
                    Return "contacts.deleted=0"
                End If

            Case "Leads"
                If intShowActiveOnly = 1 Then
                    Return "leads.isactive=1 and leads.deleted=0"
                Else
                    Return "leads.deleted=0"
                End If

            Case "Opportunities"
                If intShowActiveOnly = 1 Then
                    Return "oppertunities.isactive=1 and oppertunities.deleted=0"
                Else
                    Return "oppertunities.deleted=0"
                End If

            Case "Products"
                ' Products By Account counts customers through customers_products, so only
                ' customers.deleted is tested and the active flag has no effect for it. Products
                ' By Company reads products alone and tests products.deleted.
                If strReportOption = "Products By Account" Then
                    Return "customers.deleted=0"
                Else
                    If strReportOption = "Products By Company" Then
                        Return "products.deleted=0"
                    Else
                        ' Any other Products option, including the List type, filters on
                        ' products_price.isactive when active-only is set. Otherwise it returns
                        ' "", so the query runs with no WHERE.
                        If intShowActiveOnly = 1 Then
                            Return "products_price.isactive=1"
                        Else
                            Return ""
                        End If
                    End If
                End If
                ' isactive column in products will show if the products is active
            Case "Support Cases"
                If intShowActiveOnly = 1 Then
                    Return "supportcases.deleted=0"
                Else
                    Return "supportcases.deleted=0"
                End If
                ' supportcases table has no active flag  
            Case Else
                ' An unknown module name gets no condition at all.
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Returns the month/year condition on datecreated of the module's main table, already combined
    ''' with strActiveFilter. Any failure returns a condition that matches no row.
    ''' </summary>
    Private Function GenerateReportDateFilter(ByVal intReportID As Integer, ByVal strReportModule As String, ByVal strActiveFilter As String, ByVal strFromMonth As String, ByVal strFromYear As String, ByVal strToMonth As String, ByVal strToYear As String) As String
        ' Works in three stages: expand the from/to range into a list of month/year texts, pick
        ' the module's table, then join one LIKE term per month with OR. The months and years
        ' arrive as combo text and are read with Val, so text that Val cannot read counts as 0.
        Dim strFilter As String
        Dim strTempFilter As String
        Dim strTempColumn As String
        ' dblYearDiff and dblMonthDiff are both Integer, because one As clause types every name in
        ' a Dim. The Double that Val returns is rounded when it is assigned.
        Dim dblYearDiff, dblMonthDiff As Integer
        Dim i, x As Integer
        Dim strDateArr1 As String()
        Dim strDateArr2 As String()
        Dim strDateArr3 As String()
        Dim intDateArrayPos As Integer

        ' Each "<Current ...>" marker is replaced by today's month or year before any arithmetic,
        ' so a saved report that uses the markers covers a range measured from the day it is run.
        If strFromMonth = "<Current Month>" Then strFromMonth = System.DateTime.Now.Month
        If strFromYear = "<Current Year>" Then strFromYear = System.DateTime.Now.Year
        If strToMonth = "<Current Month>" Then strToMonth = System.DateTime.Now.Month
        If strToYear = "<Current Year>" Then strToYear = System.DateTime.Now.Year

        Try
            '1. create dates between  e.g., format strings as 3/2007 (month/year)
            'Specify number of years/months between the two dates

            dblYearDiff = Val(strToYear) - Val(strFromYear)
            ' Months are counted on across year ends, so 11/2007 to 2/2008 runs 3 months past 11.
            dblMonthDiff = dblYearDiff * 12 + Val(strToMonth) - Val(strFromMonth)

            dblYearDiff = dblYearDiff
            dblMonthDiff = dblMonthDiff

            'Pass number of years between to even array
            ReDim strDateArr1(dblYearDiff)
            ' ReDim with an upper bound of n creates n + 1 slots, so a range inside one year still
            ' yields one year and several months. For example, 3/2007 to 5/2007 gives years {2007}
            ' and months {3, 4, 5}.
            ReDim strDateArr2(dblMonthDiff)

            ' Years count up from the from-year, one per slot. Months count up from the from-month
            ' without wrapping, so values above 12 stand for months of later years until the join
            ' below folds them back.
            For i = 0 To dblYearDiff
                'Pass value to array
                strDateArr1(i) = Val(strFromYear) + i
            Next
            For i = 0 To dblMonthDiff
                'Pass value to array
                strDateArr2(i) = Val(strFromMonth) + i
            Next

            'Join Arrays
            'Create a new array to concatenate both arrays together
            intDateArrayPos = 0
            ' Worked example: a range from 11/2007 to 2/2008 gives years {2007, 2008} and months
            ' {11, 12, 13, 14}. Month m falls in year (m - 1) \ 12 of the range, so the list is
            ' 11/2007, 12/2007, 1/2008, 2/2008, a continuous run of months.
            For x = 0 To strDateArr1.Length - 1
                ' Each month m goes to year slot (m - 1) \ 12. Over a longer range, 1/2007 to
                ' 1/2009 gives months 1 to 25. Months 13 to 24 fall in slot 1 as 1/2008 to
                ' 12/2008, and 25 falls in slot 2 as 1/2009.
                For i = 0 To strDateArr2.Length - 1
                    If (strDateArr2(i) - 1) \ 12 = x Then
                        ' ReDim Preserve grows strDateArr3 by one slot for each month placed and
                        ' keeps the earlier entries. Years are walked in the outer loop, so the
                        ' list ends up in time order.
                        ReDim Preserve strDateArr3(intDateArrayPos)
                        strDateArr3(intDateArrayPos) = ((strDateArr2(i) - 1) Mod 12 + 1) & "/" & strDateArr1(x)
                        intDateArrayPos = intDateArrayPos + 1
                    End If
                Next
            Next

            'Select Main date column
            Select Case strReportModule
                Case "Activities"
                    ' The table chosen here is the one whose datecreated column is tested.
                    ' Products always uses products, whatever option the report has.
                    strTempColumn = "activities"
                Case "Accounts"
                    strTempColumn = "customers"
                Case "Contacts"
                    strTempColumn = "contacts"
                Case "Leads"
                    strTempColumn = "leads"
                Case "Opportunities"
                    strTempColumn = "oppertunities"
                Case "Products"
                    strTempColumn = "products"
                Case "Support Cases"
                    strTempColumn = "supportcases"
                Case Else
                    strTempColumn = ""
            End Select

            'Build filter string
            intDateArrayPos = 0
            ' Each entry of strDateArr3 adds one LIKE term and a trailing " OR ", so n months give
            ' n terms joined by n - 1 ORs once the last OR is trimmed.
            For i = 0 To strDateArr3.Length - 1
                ' AND binds tighter than OR, so each month term carries its own copy of the active
                ' filter, e.g. "x.datecreated LIKE '%/3/2007' AND x.deleted=0 OR x.datecreated LIKE
                ' '%/4/2007' AND x.deleted=0". An empty active filter leaves the month term alone.
                ' The leading %/ matches day/month/year text that ends in this month/year, and not
                ' in 11/2007 for 1/2007. This relies on the stored text ending that way with the
                ' month not zero-padded, since Val drops any leading zero.
                strFilter = strFilter & strTempColumn & ".datecreated LIKE '%/" & strDateArr3(i) & "'" & IIf(strActiveFilter > "", " AND " & strActiveFilter, "") & " OR "
            Next

            'Check string ends with an OR (in all cases). If so delete it as it should be inclusive.  (2 options as more than one "or" may be being used as a filter).
            strTempFilter = Microsoft.VisualBasic.Right(strFilter, 3)
            ' Whenever at least one month was added, the text ends in "OR ", so the trim always
            ' runs in that case. The condition then ends on the last LIKE term or on its copy of
            ' the active filter.
            If strTempFilter = "OR " Or strTempFilter = "or " Then
                strFilter = Microsoft.VisualBasic.Left(strFilter, strFilter.Length - 3)
            End If

            Return strFilter

        Catch ex As Exception
            ' Any exception ends here, such as a range that runs backwards and so covers no month.
            ' The filter then matches no row, as an empty string would mean no WHERE at all.
            Return "1=0"
        End Try

    End Function
    ''' <summary>
    ''' Returns the base SELECT for a module. For the "List" type this is a joined query with no
    ''' WHERE and no GROUP BY. For any other type it is the summary query for strReportOption, which
    ''' groups on one or more columns, counts rows as Total and sorts by that count, largest first.
    ''' Before returning a summary query it deletes the report's stored fields and adds two to four
    ''' new ones naming the grouped columns and Total. Any field edits made for such a report are
    ''' therefore replaced each time it is generated.
    ''' </summary>
    Private Function GenerateReportSQL(ByVal strReportModule As String, ByVal strReportType As String, ByVal strReportOption As String, ByVal intReportID As Integer) As String
        Dim intReturn As Integer

        Select Case strReportModule
            Case "Activities"
                If strReportType = "List" Then
                    ' INNER JOIN leaves out activities whose userid or typeid has no matching
                    ' users or activities_types row. users.usernames is aliased as assignedto, the
                    ' name the users.assignedto field entry resolves to.
                    Return "SELECT activities_types.typename, users.usernames as assignedto, activities.* FROM (activities INNER JOIN users ON activities.userid = users.id) INNER JOIN activities_types ON activities.typeid = activities_types.id"
                Else
                    Select Case strReportOption
                        Case "Activities By Type"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            ' The empty width and LEFT alignment come through GenerateReport as
                            ' the engine's default width and left alignment. The last argument, 0
                            ' or 1, is stored as the total flag.
                            intReturn = frmMain.Reports.AddReportField(intReportID, "activities_types.typename", "Type", "", "LEFT", 0)
                            ' activities.total resolves to total after the dot, which names the
                            ' COUNT column that the query returns as Total.
                            intReturn = frmMain.Reports.AddReportField(intReportID, "activities.total", "Total", "", "LEFT", 1)
                            ' LEFT OUTER JOIN keeps activities that have no type, and these are
                            ' counted under a null typename.
                            Return "SELECT activities_types.typename, COUNT(activities.id) AS Total FROM activities LEFT OUTER JOIN activities_types ON activities.typeid = activities_types.id GROUP BY activities_types.typename ORDER BY COUNT(activities.id) DESC"
                        Case "Activities By Date"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "activities.datecreated", "Date Created", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "activities.total", "Total", "", "LEFT", 1)
                            ' This query reads activities alone, so the active and date filters,
                            ' which name only the activities table, still apply when
                            ' GenerateReport inserts them before GROUP BY.
                            Return "SELECT datecreated, COUNT(ID) AS Total FROM activities GROUP BY datecreated ORDER BY COUNT(id) DESC"
                        Case "Activities By Assigned User"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "users.usernames", "Assigned To", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "activities.total", "Total", "", "LEFT", 1)
                            Return "SELECT users.usernames, COUNT(activities.id) AS Total FROM activities LEFT OUTER JOIN users ON activities.userid = users.id GROUP BY users.usernames ORDER BY COUNT(activities.id) DESC"
                        Case "Activities By Duration"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "activities.duration", "Duration (Min)", "", "LEFT", 1)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "activities.total", "Total", "", "LEFT", 1)
                            Return "SELECT duration, COUNT(ID) AS Total FROM activities GROUP BY duration ORDER BY COUNT(id) DESC"

                    End Select
                End If
            Case "Accounts"
                If strReportType = "List" Then
                    ' Both joins are LEFT OUTER, so accounts with no assigned user or no category
                    ' still appear, unlike the INNER joins of the Activities list.
                    Return "SELECT customers_cat.catname, users.usernames as assignedto, customers.* FROM (customers LEFT OUTER JOIN users ON customers.assignedto = users.id) LEFT OUTER JOIN customers_cat ON customers.catid = customers_cat.id"
                Else
                    Select Case strReportOption
                        Case "Accounts By Category"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "customers_cat.catname", "Category", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "customers.total", "Total", "", "LEFT", 1)
                            Return "SELECT customers_cat.catname, COUNT(customers.id) AS Total FROM customers LEFT OUTER JOIN customers_cat ON customers.catid = customers_cat.id GROUP BY customers_cat.catname ORDER BY COUNT(customers.id) DESC"
                        Case "Accounts By Assigned User"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "users.usernames", "Assigned To", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "customers.total", "Total", "", "LEFT", 1)
                            Return "SELECT users.usernames, COUNT(customers.id) AS Total FROM customers LEFT OUTER JOIN users ON customers.assignedto = users.id GROUP BY users.usernames ORDER BY COUNT(customers.id) DESC"
                        Case "Accounts By Country"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "customers.country", "Country", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "customers.total", "Total", "", "LEFT", 1)
                            ' Unqualified column names are enough here because customers is the
                            ' only table in the FROM. The inserted filter still refers to it as
                            ' customers.
                            Return "SELECT country, COUNT(id) AS Total FROM customers GROUP BY country ORDER BY COUNT(id) DESC"
                        Case "Accounts By Town"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "customers.town", "Town", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "customers.total", "Total", "", "LEFT", 1)
                            Return "SELECT town, COUNT(id) AS Total FROM customers GROUP BY town ORDER BY COUNT(id) DESC"
                        Case "Accounts By Zip Code"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "customers.zipcode", "Zip Code", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "customers.total", "Total", "", "LEFT", 1)
                            Return "SELECT zipcode, COUNT(id) AS Total FROM customers GROUP BY zipcode ORDER BY COUNT(id) DESC"
                        Case "Accounts By Partner / Non Partner"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "customers.ispartner", "Partner", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "customers.total", "Total", "", "LEFT", 1)
                            Return "SELECT ispartner, COUNT(id) AS Total FROM customers GROUP BY ispartner ORDER BY COUNT(id) DESC"

                    End Select
                End If
            Case "Contacts"
                If strReportType = "List" Then
                    Return "SELECT users.usernames as assignedto, contacts.* FROM contacts LEFT OUTER JOIN users ON contacts.assignedto = users.id"
                Else
                    Select Case strReportOption
                        Case "Contacts By Account"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "contacts.company", "Account", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "contacts.total", "Total", "", "LEFT", 1)
                            ' The grouping uses the company text stored on contacts, not a join to
                            ' customers.
                            Return "SELECT company, COUNT(id) AS Total FROM contacts GROUP BY company ORDER BY COUNT(id) DESC"
                        Case "Contacts By Assigned User"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "users.usernames", "Assigned To", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "contacts.total", "Total", "", "LEFT", 1)
                            Return "SELECT users.usernames, COUNT(contacts.id) AS Total FROM contacts LEFT OUTER JOIN users ON contacts.assignedto = users.id GROUP BY users.usernames ORDER BY COUNT(contacts.id) DESC"
                        Case "Contacts By Zip Code"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "contacts.zipcode", "Zip Code", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "contacts.total", "Total", "", "LEFT", 1)
                            Return "SELECT zipcode, COUNT(id) AS Total FROM contacts GROUP BY zipcode ORDER BY COUNT(id) DESC"

                    End Select
                End If
            Case "Leads"
                If strReportType = "List" Then
                    Return "SELECT users.usernames as assignedto, leads.* FROM leads LEFT OUTER JOIN users ON leads.assignedto = users.id"
                Else
                    Select Case strReportOption
                        Case "Leads By Assigned User"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "users.usernames", "Assigned To", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "leads.total", "Total", "", "LEFT", 1)
                            Return "SELECT users.usernames, COUNT(leads.id) AS Total FROM leads LEFT OUTER JOIN users ON leads.assignedto = users.id GROUP BY users.usernames ORDER BY COUNT(leads.id) DESC"
                        Case "Leads By Country"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "leads.country", "Country", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "leads.total", "Total", "", "LEFT", 1)
                            Return "SELECT country, COUNT(id) AS Total FROM leads GROUP BY country ORDER BY COUNT(id) DESC"
                        Case "Leads By Status"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            ' Three flag columns are grouped together, so each distinct
                            ' combination of the won, lost and suspended values forms one row.
                            intReturn = frmMain.Reports.AddReportField(intReportID, "leads.stwon", "Won", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "leads.stlost", "Lost", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "leads.stsusp", "Suspended", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "leads.total", "Total", "", "LEFT", 1)
                            Return "SELECT stwon, stlost, stsusp, COUNT(id) AS Total FROM leads GROUP BY stwon, stlost, stsusp ORDER BY COUNT(id) DESC"

                    End Select
                End If
            Case "Opportunities"
                If strReportType = "List" Then
                    ' Three INNER joins mean an opportunity appears only if its assigned user, its
                    ' qualifying user and its status all exist. users is joined a second time as
                    ' users_1, so the two user names come back separately as assignedto and
                    ' qualifiedby.
                    Return "SELECT users.usernames as assignedto, users_1.usernames AS qualifiedby, oppertunities_status.statusname, oppertunities.* FROM ((oppertunities INNER JOIN users ON oppertunities.assignedto = users.id) INNER JOIN users AS users_1 ON oppertunities.qualifiedby = users_1.id) INNER JOIN oppertunities_status ON oppertunities.statusid = oppertunities_status.id"
                Else
                    Select Case strReportOption
                        Case "Opportunities By Product"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "products.name", "Product", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "products_price.description", "Item", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "oppertunities.total", "Total", "", "LEFT", 1)
                            ' Counts go through oppertunities_prices, so an opportunity linked to
                            ' several prices is counted once for each price row.
                            Return "SELECT products.name, products_price.description, COUNT(oppertunities.id) AS Total FROM ((oppertunities_prices INNER JOIN products_price ON oppertunities_prices.priceid = products_price.id) INNER JOIN products ON oppertunities_prices.productid = products.id) INNER JOIN oppertunities ON oppertunities_prices.oppertunityid = oppertunities.id GROUP BY products.name, products_price.description ORDER BY COUNT(oppertunities.id) DESC"
                        Case "Opportunities By Assigned User"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "users.usernames", "Assigned To", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "oppertunities.total", "Total", "", "LEFT", 1)
                            Return "SELECT users.usernames, COUNT(oppertunities.id) AS Total FROM oppertunities LEFT OUTER JOIN users ON oppertunities.assignedto = users.id GROUP BY users.usernames ORDER BY COUNT(oppertunities.id) DESC"
                        Case "Opportunities By Country"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "oppertunities.country", "Country", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "oppertunities.total", "Total", "", "LEFT", 1)
                            Return "SELECT country, COUNT(id) AS Total FROM oppertunities GROUP BY country ORDER BY COUNT(id) DESC"
                        Case "Opportunities By Status"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "oppertunities_status.statusname", "Status", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "oppertunities.total", "Total", "", "LEFT", 1)
                            Return "SELECT oppertunities_status.statusname, COUNT(oppertunities.id) AS Total FROM oppertunities LEFT OUTER JOIN oppertunities_status ON oppertunities.statusid = oppertunities_status.id GROUP BY oppertunities_status.statusname ORDER BY COUNT(oppertunities.id) DESC"
                        Case "Opportunities By Ranking"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "oppertunities.dealranking", "Deal Ranking", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "oppertunities.total", "Total", "", "LEFT", 1)
                            Return "SELECT dealranking, COUNT(id) AS Total FROM oppertunities GROUP BY dealranking ORDER BY COUNT(id) DESC"
                        Case "Opportunities By Close %"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "oppertunities.percentageofclose", "Close %", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "oppertunities.total", "Total", "", "LEFT", 1)
                            Return "SELECT percentageofclose, COUNT(id) AS Total FROM oppertunities GROUP BY percentageofclose ORDER BY COUNT(id) DESC"
                        Case "Opportunities By Sales Status"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "oppertunities.stwon", "Won", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "oppertunities.stlost", "Lost", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "oppertunities.stsusp", "Suspended", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "oppertunities.total", "Total", "", "LEFT", 1)
                            Return "SELECT stwon, stlost, stsusp, COUNT(id) AS Total FROM oppertunities GROUP BY stwon, stlost, stsusp ORDER BY COUNT(id) DESC"
                        Case "Opportunities By Deal Value"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "oppertunities.dealvalue", "Deal Value", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "oppertunities.total", "Total", "", "LEFT", 1)
                            Return "SELECT dealvalue, COUNT(id) AS Total FROM oppertunities GROUP BY dealvalue ORDER BY COUNT(id) DESC"
                    End Select
                End If
            Case "Products"
                If strReportType = "List" Then
                    ' products_price.description is aliased as itemdescription, the name the
                    ' Products list entry resolves to. LEFT OUTER JOIN keeps products that have no
                    ' price rows.
                    Return "SELECT products_price.description as itemdescription ,products.*, products_price.* FROM products LEFT OUTER JOIN products_price ON products.id = products_price.productid"
                Else
                    Select Case strReportOption
                        Case "Products By Company"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "products.company", "Company", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "products.total", "Total", "", "LEFT", 1)
                            Return "SELECT company, COUNT(id) AS Total FROM products GROUP BY company ORDER BY COUNT(id) DESC"
                        Case "Products By Account"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "products.name", "Product", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "products_price.description", "Item", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "customers.total", "Total", "", "LEFT", 1)
                            ' Customers are counted through customers_products, which is why the
                            ' active filter for this option tests customers.deleted.
                            Return "SELECT products.name, products_price.description, COUNT(customers.id) AS Total FROM ((customers INNER JOIN customers_products ON customers.id = customers_products.customerid) INNER JOIN products ON customers_products.productid = products.id) INNER JOIN products_price ON customers_products.priceid = products_price.id GROUP BY products.name, products_price.description ORDER BY COUNT(customers.id) DESC"
                    End Select
                End If
            Case "Support Cases"
                If strReportType = "List" Then
                    ' foundby is joined to users and assignedto to users_1, which gives the
                    ' assignedto and qualifiedby aliases that the Found by and Assigned To entries
                    ' resolve to.
                    Return "SELECT supportcase_status.statusname, products.name, users.usernames as assignedto, users_1.usernames AS qualifiedby, supportcases.* FROM (((supportcases INNER JOIN supportcase_status ON supportcases.statusid = supportcase_status.id) INNER JOIN products ON supportcases.productid = products.id) INNER JOIN users ON supportcases.foundby = users.id) INNER JOIN users AS users_1 ON supportcases.assignedto = users_1.id"
                Else
                    Select Case strReportOption
                        Case "Cases By Status"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "supportcase_status.statusname", "Status", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "supportcases.total", "Total", "", "LEFT", 1)
                            Return "SELECT supportcase_status.statusname, COUNT(supportcases.id) AS Total FROM supportcases INNER JOIN supportcase_status ON supportcases.statusid = supportcase_status.id GROUP BY supportcase_status.statusname ORDER BY COUNT(supportcases.id) DESC"
                        Case "Cases By Products"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "products.name", "Product", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "supportcases.total", "Total", "", "LEFT", 1)
                            Return "SELECT products.name, COUNT(supportcases.id) AS Total FROM supportcases INNER JOIN products ON supportcases.productid = products.id GROUP BY products.name ORDER BY COUNT(supportcases.id) DESC"
                        Case "Cases By Assigned User"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "users.usernames", "Assigned To", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "supportcases.total", "Total", "", "LEFT", 1)
                            Return "SELECT users.usernames, COUNT(supportcases.id) AS Total FROM supportcases LEFT OUTER JOIN users ON supportcases.assignedto = users.id GROUP BY users.usernames ORDER BY COUNT(supportcases.id) DESC"
                        Case "Cases By Account"
                            'Set fields to display for type
                            intReturn = frmMain.Reports.DeleteReportFieldsByReport(intReportID)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "customers.customername", "Account", "", "LEFT", 0)
                            intReturn = frmMain.Reports.AddReportField(intReportID, "supportcases.total", "Total", "", "LEFT", 1)
                            ' Accounts link to cases through supportcases_linked, so a case linked
                            ' to several accounts is counted once under each of them.
                            Return "SELECT customers.customername, COUNT(supportcases.id) as Total FROM (customers INNER JOIN supportcases_linked ON customers.id = supportcases_linked.customerid) INNER JOIN supportcases ON supportcases_linked.caseid = supportcases.id GROUP BY customers.customername ORDER BY COUNT(supportcases.id) DESC"
                    End Select
                End If
            Case Else
                ' A single space, not an empty string, comes back for an unknown module. The last
                ' Return gives the same single space for a summary option that has no Case.
                Return " "
        End Select
        Return " "
    End Function

End Module
