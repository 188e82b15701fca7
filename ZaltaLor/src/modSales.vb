' Fills Windows Forms list views, tree views and combo boxes from DataSets returned by frmMain's
' Sales, Users, AdminCustom and Reports objects, and copies lead and opportunity records into the
' frmSalesLeadEdit and frmSalesOppEdit forms. Each list refresh rebuilds its items column by
' column, and the two main lists then call a group builder that matches one sub-item's text
' against group headers. The edit loaders store the caller's list view, filter, group-by and
' folder on the edit form before copying the fetched row into its controls. Opportunity custom
' fields need a fixed order: LoadOppCustomFields builds editor controls on the eighth detail tab,
' LoadOppCustomFieldsData clears and then fills them, and UpdateOppCustomFieldsData reads them
' back into a SQL batch keyed by each control's Tag. Two report functions build HTML activity
' reports with HTMLReportEngine, save them to one fixed file under the temp path and open it.
Option Strict Off
Option Explicit On
Imports HTMLReportEngine
''' <summary>
''' Option Strict Off above is what lets this module compare Object tags and row items with
''' integers, assign integers to strings and concatenate Tag objects into SQL text, all resolved by
''' late-bound conversion at run time.
''' </summary>
Module modSales
	''' <summary>
	''' Rebuilds the leads list for one folder and filter. Sub-items go in a fixed order (id 0, name
	''' 1, usernames 2, phone 3, email 4, requirments 5, country 6, state 7, zipcode 8, datecreated
	''' 9), and CreateLeadListViewGroups relies on indexes 2 and 6 of that order.
	''' </summary>
	Public Sub LeadsListRefresh(ByVal objListView As System.Windows.Forms.ListView, ByVal strGroupBy As String, ByVal strFilter As String, ByVal intFolderID As Integer)
		Dim objDataSet As System.Data.DataSet
        Dim objRow As System.Data.DataRow
		Dim objListItem As System.Windows.Forms.ListViewItem
		objDataSet = frmMain.Sales.ListLeads(strFilter, intFolderID)
		objListView.Items.Clear()
		' Clearing the sorter before adding items stops a sorter left over from a previous refresh
		' from re-sorting the list on every Add, so items keep the order the DataSet returns.
		objListView.ListViewItemSorter = Nothing
		' BeginUpdate and hiding the control together suppress repainting while many rows are
		' added; EndUpdate and Visible = True below undo both.
		objListView.BeginUpdate()
		objListView.Visible = False
		' The DataSet must contain a table named "leads"; if it does not, Tables returns Nothing
		' and reading Rows throws.
		For	Each objRow In objDataSet.Tables("leads").Rows
			objListItem = objListView.Items.Add(objRow.Item("id").ToString)
			objListItem.SubItems.Add(objRow.Item("name").ToString)
			objListItem.SubItems.Add(objRow.Item("usernames").ToString)
			objListItem.SubItems.Add(objRow.Item("phone").ToString)
			objListItem.SubItems.Add(objRow.Item("email").ToString)
			objListItem.SubItems.Add(objRow.Item("requirments").ToString)
			objListItem.SubItems.Add(objRow.Item("country").ToString)
			objListItem.SubItems.Add(objRow.Item("state").ToString)
			objListItem.SubItems.Add(objRow.Item("zipcode").ToString)
			' Both branches add the same raw text, so an empty date simply shows as an empty cell.
			If objRow.Item("datecreated").ToString = "" Then
				objListItem.SubItems.Add(objRow.Item("datecreated").ToString)
			Else
				objListItem.SubItems.Add(objRow.Item("datecreated").ToString)
			End If
		Next objRow
		objListView.EndUpdate()
		objListView.Visible = True
		objDataSet = Nothing
		objRow = Nothing
        ' Grouping runs only after every item is in place, because groups are assigned by
        ' comparing each item's sub-item text with the group headers.
        CreateLeadListViewGroups(objListView, strGroupBy)
    End Sub
	''' <summary>
	''' Assigns lead items to ListView groups. An empty strGroupBy only clears the groups. "Country"
	''' matches sub-item 6 and "Assigned" matches sub-item 2; any other value leaves the groups
	''' cleared and every item ungrouped.
	''' </summary>
	Public Sub CreateLeadListViewGroups(ByVal objListView As System.Windows.Forms.ListView, ByVal strGroupBy As String)
		Dim i As Integer
		Dim j As Integer
		Dim objDataSet As System.Data.DataSet
        Dim objRow As System.Data.DataRow
		If strGroupBy = "" Then
			objListView.Groups.Clear()
			Exit Sub
		End If
		objListView.Visible = False
		' Old groups are removed before new ones are built, so switching from Country to Assigned
		' leaves no stale headers behind.
		objListView.Groups.Clear()
		Select Case strGroupBy
			Case "Country"
				' Only active countries become groups; a lead whose country is inactive or blank
				' matches no header and stays outside every group.
				objDataSet = frmMain.AdminCustom.ListCountries(" where isactive=1")
				For	Each objRow In objDataSet.Tables("countries").Rows
					' The header is the second column of each lookup row, so the lookup query's
					' column order decides the group names.
					objListView.Groups.Add(New System.Windows.Forms.ListViewGroup(objRow.Item(1).ToString))
				Next objRow
				' Each item is checked against every group, costing items times groups
				' comparisons; if two headers are equal, the later group wins because the
				' assignment is repeated.
				For j = 0 To objListView.Items.Count - 1
					For i = 0 To objListView.Groups.Count - 1
						' ListViewGroup.ToString returns the header, and the plain = is a
						' case-sensitive string compare, so "france" would not match a group
						' headed "France".
						If objListView.Items.Item(j).SubItems(6).Text = objListView.Groups.Item(i).ToString Then
							objListView.Items.Item(j).Group = objListView.Groups.Item(i)
						End If
					Next i
				Next j
				objDataSet = Nothing
				objRow = Nothing
				'User
			Case "Assigned"
				' Group headers here come from the second column of the usernames table and must
				' equal the text that ListLeads puts in the usernames column.
				objDataSet = frmMain.Users.ListUserNames("")
				For	Each objRow In objDataSet.Tables("usernames").Rows
					objListView.Groups.Add(New System.Windows.Forms.ListViewGroup(objRow.Item(1).ToString))
				Next objRow
				For j = 0 To objListView.Items.Count - 1
					For i = 0 To objListView.Groups.Count - 1
						If objListView.Items.Item(j).SubItems(2).Text = objListView.Groups.Item(i).ToString Then
							objListView.Items.Item(j).Group = objListView.Groups.Item(i)
						End If
					Next i
				Next j
				objDataSet = Nothing
				objRow = Nothing

		End Select
		' The list is shown again after any Case, including a strGroupBy that matched none.
		objListView.Visible = True
	End Sub
	''' <summary>
	''' Opens the lead edit form and fills it from GetLeadForEdit. The caller's list view, filter,
	''' group-by, opportunity ID and folder are kept on the form fields first. If the lead table
	''' holds several rows, each one overwrites the controls and the last row's values remain.
	''' </summary>
	Public Sub LoadLeadForEdit(ByVal intLeadID As Integer, ByVal objListView As System.Windows.Forms.ListView, ByVal strGroupBy As String, ByVal strFilter As String, ByVal intOppID As Integer, ByVal intFolderID As Integer)
		Dim objDataSet As System.Data.DataSet
		Dim objRow As System.Data.DataRow
		' The user's MDI and maximise preferences must be applied before Show so that the form
		' opens as a child window or maximised on its first display.
		If frmMain.intEditViewMDI = 1 Then
			frmSalesLeadEdit.MdiParent = frmMain
		End If
		If frmMain.intEditViewMAX = 1 Then
			frmSalesLeadEdit.WindowState = System.Windows.Forms.FormWindowState.Maximized
		End If
		frmSalesLeadEdit.Show()
		frmSalesLeadEdit.Focus()
		frmSalesLeadEdit.objLeadListView = objListView
		frmSalesLeadEdit.strLeadEditFilter = strFilter
		frmSalesLeadEdit.strLeadEditGroupBy = strGroupBy
		frmSalesLeadEdit.intLeadOppID = intOppID
		frmSalesLeadEdit.intLeadEditFolderID = intFolderID
		objDataSet = frmMain.Sales.GetLeadForEdit(intLeadID)
		For	Each objRow In objDataSet.Tables("lead").Rows
			frmSalesLeadEdit.Tag = objRow.Item("id").ToString
			frmSalesLeadEdit.txtLeadName.Text = objRow.Item("name").ToString
			' isactive must hold a number, because CDbl throws on an empty or non-numeric value;
			' only exactly 1 ticks the box.
			If CDbl(objRow.Item("isactive").ToString) = 1 Then
				frmSalesLeadEdit.chkActive.Checked = True
			Else
				frmSalesLeadEdit.chkActive.Checked = False
			End If
			frmSalesLeadEdit.txtLeadReq.Text = objRow.Item("requirments").ToString
			frmSalesLeadEdit.txtContactName.Text = objRow.Item("contact_name").ToString
			frmSalesLeadEdit.txtEMail.Text = objRow.Item("email").ToString
			frmSalesLeadEdit.txtPhone.Text = objRow.Item("phone").ToString
			frmSalesLeadEdit.txtFax.Text = objRow.Item("fax").ToString
			frmSalesLeadEdit.txtMobile.Text = objRow.Item("mobile").ToString
			frmSalesLeadEdit.txtAddress.Text = objRow.Item("address").ToString
			frmSalesLeadEdit.txtZIPCode.Text = objRow.Item("zipcode").ToString
			frmSalesLeadEdit.txtLeadNotes.Text = objRow.Item("notes").ToString
			frmSalesLeadEdit.txtState.Text = objRow.Item("state").ToString
			frmSalesLeadEdit.txtReason.Text = objRow.Item("streason").ToString
			' An empty stwon leaves Won unchecked, any value above zero such as "2" checks it, and
			' zero or a negative value clears it. Lost and Suspended follow the same rule below.
			If objRow.Item("stwon").ToString = "" Then
				frmSalesLeadEdit.optWon.Checked = False
			ElseIf CDbl(objRow.Item("stwon").ToString) > 0 Then
				frmSalesLeadEdit.optWon.Checked = True
			Else
				frmSalesLeadEdit.optWon.Checked = False
			End If
			If objRow.Item("stlost").ToString = "" Then
				frmSalesLeadEdit.optLost.Checked = False
			ElseIf CDbl(objRow.Item("stlost").ToString) > 0 Then
				frmSalesLeadEdit.optLost.Checked = True
			Else
				frmSalesLeadEdit.optLost.Checked = False
			End If
			If objRow.Item("stsusp").ToString = "" Then
				frmSalesLeadEdit.optSusp.Checked = False
			ElseIf CDbl(objRow.Item("stsusp").ToString) > 0 Then
				frmSalesLeadEdit.optSusp.Checked = True
			Else
				frmSalesLeadEdit.optSusp.Checked = False
			End If
			' The combo is matched on its value member using the assignedto text, while the
			' country combo below is set through its displayed Text.
			frmSalesLeadEdit.cboAssign.SelectedValue = objRow.Item("assignedto").ToString
			frmSalesLeadEdit.cboCountry.Text = objRow.Item("country").ToString
			' All contact fields are unlocked first, so a form reused from an earlier lead that
			' had a linked contact does not keep them read-only.
			frmSalesLeadEdit.txtContactName.ReadOnly = False
			frmSalesLeadEdit.txtEMail.ReadOnly = False
			frmSalesLeadEdit.txtPhone.ReadOnly = False
			frmSalesLeadEdit.txtFax.ReadOnly = False
			frmSalesLeadEdit.txtMobile.ReadOnly = False
			' Tab 0's Tag holds the primary contact id: an empty column stores 0, a positive id
			' stores the id text and locks the contact fields, and zero or a negative value leaves
			' the Tag as it was.
			If objRow.Item("pricontactid").ToString = "" Then
				frmSalesLeadEdit.tabKeyContacts.Tabs(0).Tag = 0
			ElseIf CDbl(objRow.Item("pricontactid").ToString) > 0 Then
				frmSalesLeadEdit.tabKeyContacts.Tabs(0).Tag = objRow.Item("pricontactid").ToString
				frmSalesLeadEdit.txtContactName.ReadOnly = True
				frmSalesLeadEdit.txtEMail.ReadOnly = True
				frmSalesLeadEdit.txtPhone.ReadOnly = True
				frmSalesLeadEdit.txtFax.ReadOnly = True
				frmSalesLeadEdit.txtMobile.ReadOnly = True
			End If
			' The late-bound comparison turns a Tag text such as "15" into a number, so a linked
			' contact gives "Remove Contact Link" and hides the create-new label, while 0 offers
			' "Set Contact".
			If frmSalesLeadEdit.tabKeyContacts.Tabs(0).Tag = 0 Then
				frmSalesLeadEdit.lblConPrimary.Text = "Set Contact"
				frmSalesLeadEdit.lblCreateNewContact.Visible = True
			Else
				frmSalesLeadEdit.lblConPrimary.Text = "Remove Contact Link"
				frmSalesLeadEdit.lblCreateNewContact.Visible = False
			End If


			' Tabs 1 to 4 store the other key contact ids in their Tags by the same empty,
			' positive or otherwise rule, but they lock no fields.
			If objRow.Item("ecocontactid").ToString = "" Then
				frmSalesLeadEdit.tabKeyContacts.Tabs(1).Tag = 0
			ElseIf CDbl(objRow.Item("ecocontactid").ToString) > 0 Then
				frmSalesLeadEdit.tabKeyContacts.Tabs(1).Tag = objRow.Item("ecocontactid").ToString
			End If
			If objRow.Item("techcontactid").ToString = "" Then
				frmSalesLeadEdit.tabKeyContacts.Tabs(2).Tag = 0
			ElseIf CDbl(objRow.Item("techcontactid").ToString) > 0 Then
				frmSalesLeadEdit.tabKeyContacts.Tabs(2).Tag = objRow.Item("techcontactid").ToString
			End If
			If objRow.Item("usercontactid").ToString = "" Then
				frmSalesLeadEdit.tabKeyContacts.Tabs(3).Tag = 0
			ElseIf CDbl(objRow.Item("usercontactid").ToString) > 0 Then
				frmSalesLeadEdit.tabKeyContacts.Tabs(3).Tag = objRow.Item("usercontactid").ToString
			End If
			If objRow.Item("coacontactid").ToString = "" Then
				frmSalesLeadEdit.tabKeyContacts.Tabs(4).Tag = 0
			ElseIf CDbl(objRow.Item("coacontactid").ToString) > 0 Then
				frmSalesLeadEdit.tabKeyContacts.Tabs(4).Tag = objRow.Item("coacontactid").ToString
			End If
			' Selects the primary contact tab so the form opens on it whatever tab was last shown.
			frmSalesLeadEdit.tabKeyContacts.SelectedTab = frmSalesLeadEdit.tabKeyContacts.Tabs(0)

		Next objRow
		objDataSet = Nothing
		objRow = Nothing
	End Sub
    ''' <summary>
    ''' Lists the activities linked to one lead with sub-items id, typename, reference, description,
    ''' datedue, completed, usernames and datecreated. No sorter reset, BeginUpdate or grouping
    ''' happens here.
    ''' </summary>
    Public Sub LeadActivitiesListRefresh(ByVal objListView As System.Windows.Forms.ListView, ByVal intLeadID As Integer)
        Dim objDataSet As System.Data.DataSet
        Dim objRow As System.Data.DataRow
        Dim objListItem As System.Windows.Forms.ListViewItem
        objDataSet = frmMain.Sales.ListActivitiesForLead(intLeadID)
        objListView.Items.Clear()
        objListView.Visible = False
        For Each objRow In objDataSet.Tables("activities").Rows
            objListItem = objListView.Items.Add(objRow.Item("id").ToString)
            objListItem.SubItems.Add(objRow.Item("typename").ToString)
            objListItem.SubItems.Add(objRow.Item("reference").ToString)
            objListItem.SubItems.Add(objRow.Item("description").ToString)
            If objRow.Item("datedue").ToString = "" Then
                objListItem.SubItems.Add(objRow.Item("datedue").ToString)
            Else
                objListItem.SubItems.Add(objRow.Item("datedue").ToString)
            End If
            ' completed must be numeric, because CDbl throws on empty text; 1 shows "Yes" and any
            ' other number shows "No".
            If CDbl(objRow.Item("completed").ToString) = 1 Then
                objListItem.SubItems.Add("Yes")
            Else
                objListItem.SubItems.Add("No")
            End If
            objListItem.SubItems.Add(objRow.Item("usernames").ToString)
            If objRow.Item("datecreated").ToString = "" Then
                objListItem.SubItems.Add(objRow.Item("datecreated").ToString)
            Else
                objListItem.SubItems.Add(objRow.Item("datecreated").ToString)
            End If
        Next objRow
        objListView.Visible = True
        objDataSet = Nothing
        objRow = Nothing
    End Sub

    ''' <summary>
    ''' Rebuilds the lead folder tree for the current user under two fixed roots, Public Folders at
    ''' index 0 and Private Folders at index 1, each tagged 0 so a root can be told apart from a
    ''' folder by its Tag.
    ''' </summary>
    Public Sub LeadsFoldersRefresh(ByVal objTreeView As System.Windows.Forms.TreeView, ByVal strGroupBy As String, ByVal strFilter As String)
		Dim objDataSet As System.Data.DataSet
        Dim objRow As System.Data.DataRow
		objDataSet = frmMain.Sales.ListLeadsFolders(frmMain.intCurrentUserID)
		objTreeView.Nodes.Clear()
		objTreeView.BeginUpdate()
		objTreeView.Visible = False
		objTreeView.Nodes.Add("Public Folders").Tag = 0
		objTreeView.Nodes.Add("Private Folders").Tag = 0
		' counter1 and counter2 follow the child count of each root, so Nodes(counter) is always
		' the node just added. For rows with userid 0, 5 and 0, the public folders take indexes 0
		' and 1 and the private one takes index 0.
		Dim counter1 As Integer = 0
		Dim counter2 As Integer = 0
		For	Each objRow In objDataSet.Tables("leadsfolders").Rows
			' A userid of 0 marks a public folder; any other numeric value files it under Private.
			' CDbl throws if userid is empty.
			If CDbl(objRow.Item("userid").ToString) = 0 Then
				' Each folder node's Tag holds its id as text, and image 1 is used for both the
				' normal and the selected state.
				objTreeView.Nodes.Item(0).Nodes.Add(objRow.Item("foldername").ToString).Tag = objRow.Item("id").ToString
				objTreeView.Nodes.Item(0).Nodes(counter1).ImageIndex = 1
				objTreeView.Nodes.Item(0).Nodes(counter1).SelectedImageIndex = 1
				counter1 = counter1 + 1
			Else
				objTreeView.Nodes.Item(1).Nodes.Add(objRow.Item("foldername").ToString).Tag = objRow.Item("id").ToString
				objTreeView.Nodes.Item(1).Nodes(counter2).ImageIndex = 1
				objTreeView.Nodes.Item(1).Nodes(counter2).SelectedImageIndex = 1
				counter2 = counter2 + 1
			End If
		Next objRow
		' Expanding happens before EndUpdate so the whole tree is drawn once, already open.
		objTreeView.ExpandAll()
		objTreeView.EndUpdate()
		objTreeView.Visible = True
		objDataSet = Nothing
		objRow = Nothing
	End Sub

	''' <summary>
	''' Builds and opens an HTML activity report for one lead. Rows come from a join of activities
	''' with their type, assigned user and link table, filtered by the lead id concatenated as an
	''' integer. The nine report columns are added in display order, and the function returns the
	''' default 0 on each path.
	''' </summary>
	Public Function GenerateLeadActivityReport(ByVal intLeadID As Integer, ByVal strLeadName As String) As Integer
		Dim newField As HTMLReportEngine.Field
		' newSection is created here but never added to the report.
		Dim newReport As Report = New Report
		Dim newSection As Section = New Section
		Dim objDataSet As DataSet
		objDataSet = frmMain.Reports.ReportDataSet("SELECT activities_types.typename, activities.reference, activities.description, users.firstname, users.lastname, activities.datedue, activities.timedue, activities.duration, activities.completed,activities.datecreated, activities.id, activities_linked.leadid FROM ((activities INNER JOIN activities_types ON activities.typeid = activities_types.id) INNER JOIN users ON activities.userid = users.id) INNER JOIN activities_linked ON activities.id = activities_linked.activityid Where activities_linked.leadid=" & intLeadID)
		newReport.ReportSource = objDataSet
		' The title is the lead name followed by " Activity Report", for example "Smith Ltd
		' Activity Report".
		newReport.ReportTitle = strLeadName & " Activity Report"
		newReport.ReportFont = "Arial"
		newReport.IncludeTotal = False
		' Each Field maps a column of the query to a header and a width, and the columns appear in
		' the order they are added.
		newField = New Field
		newField.FieldName = "typename"
		newField.HeaderName = "Type"
		newField.Width = 100
		newReport.ReportFields.Add(newField)
		newField = Nothing
		newField = New Field
		newField.FieldName = "reference"
		newField.HeaderName = "Reference"
		newField.Width = 200
		newReport.ReportFields.Add(newField)
		newField = Nothing
		newField = New Field
		newField.FieldName = "description"
		newField.HeaderName = "Description"
		newField.Width = 600
		newReport.ReportFields.Add(newField)
		newField = Nothing
		newField = New Field
		' First name sits under "Assigned To" and last name under a blank header, so together the
		' pair reads as one assigned-user column.
		newField.FieldName = "firstname"
		newField.HeaderName = "Assigned To"
		newField.Width = 100
		newReport.ReportFields.Add(newField)
		newField = Nothing
		newField = New Field
		newField.FieldName = "lastname"
		newField.HeaderName = " "
		newField.Width = 100
		newReport.ReportFields.Add(newField)
		newField = Nothing
		newField = New Field
		newField.FieldName = "duration"
		newField.HeaderName = "Duration (Min)"
		newField.Width = 100
		newReport.ReportFields.Add(newField)
		newField = Nothing
		newField = New Field
		newField.FieldName = "datedue"
		newField.HeaderName = "Date Due"
		newField.Width = 100
		newReport.ReportFields.Add(newField)
		newField = Nothing
		newField = New Field
		newField.FieldName = "datecreated"
		newField.HeaderName = "Date Created"
		newField.Width = 100
		newReport.ReportFields.Add(newField)
		newField = Nothing
		newField = New Field
		newField.FieldName = "completed"
		newField.HeaderName = "Completed"
		newField.Width = 80
		newReport.ReportFields.Add(newField)
		newField = Nothing
		objDataSet = Nothing

		' The path is checked only after the report is built; an empty path shows the message and
		' leaves before anything is written.
		If frmMain.strTempFilePath = "" Then
			MsgBox("Please set the Attachments Default Path under user options before generating a report.", MsgBoxStyle.Critical, "DorvoTor")
			Exit Function
		End If

		' The file name is fixed, so each lead or opportunity report overwrites the previous one
		' in the same folder.
		newReport.SaveReport(frmMain.strTempFilePath + "\activityreport.htm")

		' Open Report in Default HTML Viewer
		Try
			' Starting the .htm path opens it in the shell's associated program. Any failure is
			' swallowed, and the saved file remains.
			System.Diagnostics.Process.Start(frmMain.strTempFilePath + "\activityreport.htm")
		Catch ex As Exception

		End Try
	End Function

    ''' <summary>
    ''' Lists contacts linked to one lead with sub-items id, company, contacttitle, firstname,
    ''' lastname, phone, email and datecreated.
    ''' </summary>
    Public Sub LeadContactsListRefresh(ByVal objListView As System.Windows.Forms.ListView, ByVal intLeadID As Integer)
        Dim objDataSet As System.Data.DataSet
        Dim objRow As System.Data.DataRow
        Dim objListItem As System.Windows.Forms.ListViewItem
        objDataSet = frmMain.Sales.ListContactsForLead(intLeadID)
        objListView.Items.Clear()
        objListView.Visible = False
        For Each objRow In objDataSet.Tables("contacts").Rows
            objListItem = objListView.Items.Add(objRow.Item("id").ToString)
            objListItem.SubItems.Add(objRow.Item("company").ToString)
            objListItem.SubItems.Add(objRow.Item("contacttitle").ToString)
            objListItem.SubItems.Add(objRow.Item("firstname").ToString)
            objListItem.SubItems.Add(objRow.Item("lastname").ToString)
            objListItem.SubItems.Add(objRow.Item("phone").ToString)
            objListItem.SubItems.Add(objRow.Item("email").ToString)
            If objRow.Item("datecreated").ToString = "" Then
                objListItem.SubItems.Add(objRow.Item("datecreated").ToString)
            Else
                objListItem.SubItems.Add(objRow.Item("datecreated").ToString)
            End If
        Next objRow
        objListView.Visible = True
        objDataSet = Nothing
        objRow = Nothing
    End Sub

    ''' <summary>
    ''' Rebuilds the opportunities list for one folder and filter. Sub-items run id 0, statusname 1,
    ''' name 2, usernames 3, value with currency 4, dealranking 5, percentageofclose 6, email 7,
    ''' country 8, state 9, zipcode 10 and datecreated 11, and CreateOppListViewGroups relies on
    ''' indexes 1, 3 and 8.
    ''' </summary>
    Public Sub OppListRefresh(ByVal objListView As System.Windows.Forms.ListView, ByVal strGroupBy As String, ByVal strFilter As String, ByVal intFolderID As Integer)
        Dim objDataSet As System.Data.DataSet
        Dim objRow As System.Data.DataRow
        Dim objListItem As System.Windows.Forms.ListViewItem
        objDataSet = frmMain.Sales.ListOpps(strFilter, intFolderID)
        objListView.Items.Clear()
        objListView.ListViewItemSorter = Nothing
        objListView.BeginUpdate()
        objListView.Visible = False
        For Each objRow In objDataSet.Tables("opps").Rows
            objListItem = objListView.Items.Add(objRow.Item("id").ToString)
            objListItem.SubItems.Add(objRow.Item("statusname").ToString)
            objListItem.SubItems.Add(objRow.Item("name").ToString)
            objListItem.SubItems.Add(objRow.Item("usernames").ToString)
            ' Value and currency share one cell, separated by two spaces, so a value of 1500 with
            ' currency code X shows as "1500  X".
            objListItem.SubItems.Add(objRow.Item("dealvalue").ToString & "  " & objRow.Item("dealcurrency").ToString)
            objListItem.SubItems.Add(objRow.Item("dealranking").ToString)
            objListItem.SubItems.Add(objRow.Item("percentageofclose").ToString)
            objListItem.SubItems.Add(objRow.Item("email").ToString)
            objListItem.SubItems.Add(objRow.Item("country").ToString)
            objListItem.SubItems.Add(objRow.Item("state").ToString)
            objListItem.SubItems.Add(objRow.Item("zipcode").ToString)
            If objRow.Item("datecreated").ToString = "" Then
                objListItem.SubItems.Add(objRow.Item("datecreated").ToString)
            Else
                objListItem.SubItems.Add(objRow.Item("datecreated").ToString)
            End If
        Next objRow
        objListView.EndUpdate()
        objListView.Visible = True
        objDataSet = Nothing
        objRow = Nothing
        CreateOppListViewGroups(objListView, strGroupBy)
    End Sub
    ''' <summary>
    ''' Groups opportunity items by "Status" (sub-item 1), "Country" (sub-item 8) or "Assigned"
    ''' (sub-item 3). An empty strGroupBy only clears the groups, and any other value leaves them
    ''' cleared.
    ''' </summary>
    Public Sub CreateOppListViewGroups(ByVal objListView As System.Windows.Forms.ListView, ByVal strGroupBy As String)
        Dim i As Integer
        Dim j As Integer
        Dim objDataSet As System.Data.DataSet
        Dim objRow As System.Data.DataRow
        If strGroupBy = "" Then
            objListView.Groups.Clear()
            Exit Sub
        End If
        objListView.Visible = False
        objListView.Groups.Clear()
        Select Case strGroupBy
            Case "Status"
                ' Status headers come from the second column of the oppstatus table and must equal
                ' the statusname text that ListOpps returns for an item to be grouped.
                objDataSet = frmMain.Sales.ListOppStatus("")
                For Each objRow In objDataSet.Tables("oppstatus").Rows
                    objListView.Groups.Add(New System.Windows.Forms.ListViewGroup(objRow.Item(1).ToString))
                Next objRow
                For j = 0 To objListView.Items.Count - 1
                    For i = 0 To objListView.Groups.Count - 1
                        If objListView.Items.Item(j).SubItems(1).Text = objListView.Groups.Item(i).ToString Then
                            objListView.Items.Item(j).Group = objListView.Groups.Item(i)
                        End If
                    Next i
                Next j
                objDataSet = Nothing
                objRow = Nothing
            Case "Country"
                objDataSet = frmMain.AdminCustom.ListCountries(" where isactive=1")
                For Each objRow In objDataSet.Tables("countries").Rows
                    objListView.Groups.Add(New System.Windows.Forms.ListViewGroup(objRow.Item(1).ToString))
                Next objRow
                For j = 0 To objListView.Items.Count - 1
                    For i = 0 To objListView.Groups.Count - 1
                        If objListView.Items.Item(j).SubItems(8).Text = objListView.Groups.Item(i).ToString Then
                            objListView.Items.Item(j).Group = objListView.Groups.Item(i)
                        End If
                    Next i
                Next j
                objDataSet = Nothing
                objRow = Nothing
            Case "Assigned"
                objDataSet = frmMain.Users.ListUserNames("")
                For Each objRow In objDataSet.Tables("usernames").Rows
                    objListView.Groups.Add(New System.Windows.Forms.ListViewGroup(objRow.Item(1).ToString))
                Next objRow
                For j = 0 To objListView.Items.Count - 1
                    For i = 0 To objListView.Groups.Count - 1
                        If objListView.Items.Item(j).SubItems(3).Text = objListView.Groups.Item(i).ToString Then
                            objListView.Items.Item(j).Group = objListView.Groups.Item(i)
                        End If
                    Next i
                Next j
                objDataSet = Nothing
                objRow = Nothing

        End Select
        objListView.Visible = True
    End Sub
    ''' <summary>
    ''' Opens the opportunity edit form and fills it from GetOppForEdit, first storing the caller's
    ''' list, filter, group-by, contact, account and folder on the form. If several rows come back,
    ''' the last one's values remain.
    ''' </summary>
    Public Sub LoadOppForEdit(ByVal intOppID As Integer, ByVal objListView As System.Windows.Forms.ListView, ByVal strGroupBy As String, ByVal strFilter As String, ByVal intContactID As Integer, ByVal intAccountID As Integer, ByVal intFolderID As Integer)
        Dim objDataSet As System.Data.DataSet
        Dim objRow As System.Data.DataRow
        If frmMain.intEditViewMDI = 1 Then
            frmSalesOppEdit.MdiParent = frmMain
        End If
        If frmMain.intEditViewMAX = 1 Then
            frmSalesOppEdit.WindowState = System.Windows.Forms.FormWindowState.Maximized
        End If
        frmSalesOppEdit.Show()
        frmSalesOppEdit.Focus()
        frmSalesOppEdit.objOppListView = objListView
        frmSalesOppEdit.strOppEditFilter = strFilter
        frmSalesOppEdit.strOppEditGroupBy = strGroupBy
        frmSalesOppEdit.intOppContactID = intContactID
        frmSalesOppEdit.intOppAccountID = intAccountID
        frmSalesOppEdit.intOppEditFolderID = intFolderID
        ' Table "opp" must exist in the returned DataSet or reading Rows throws.
        objDataSet = frmMain.Sales.GetOppForEdit(intOppID)
        For Each objRow In objDataSet.Tables("opp").Rows
            frmSalesOppEdit.Tag = objRow.Item("id").ToString
            frmSalesOppEdit.txtOppName.Text = objRow.Item("name").ToString
            If CDbl(objRow.Item("isactive").ToString) = 1 Then
                frmSalesOppEdit.chkActive.Checked = True
            Else
                frmSalesOppEdit.chkActive.Checked = False
            End If
            frmSalesOppEdit.txtOppReq.Text = objRow.Item("requirments").ToString
            frmSalesOppEdit.txtContactName.Text = objRow.Item("contactname").ToString
            frmSalesOppEdit.txtEMail.Text = objRow.Item("email").ToString
            frmSalesOppEdit.txtPhone.Text = objRow.Item("phone").ToString
            frmSalesOppEdit.txtFax.Text = objRow.Item("fax").ToString
            frmSalesOppEdit.txtMobile.Text = objRow.Item("mobile").ToString
            frmSalesOppEdit.txtAddress.Text = objRow.Item("address").ToString
            frmSalesOppEdit.txtZIPCode.Text = objRow.Item("zipcode").ToString
            frmSalesOppEdit.txtState.Text = objRow.Item("state").ToString
            frmSalesOppEdit.txtOppNotes.Text = objRow.Item("notes").ToString
            frmSalesOppEdit.txtRanking.Text = objRow.Item("dealranking").ToString
            frmSalesOppEdit.txtClosePer.Text = objRow.Item("percentageofclose").ToString
            frmSalesOppEdit.txtSaleValue.Text = objRow.Item("dealvalue").ToString
            frmSalesOppEdit.cboSaleCurrency.Text = objRow.Item("dealcurrency").ToString
            Try
                ' A close date that CDate can't read sets the picker to today instead.
                frmSalesOppEdit.dtpCloseDate.Value = CDate(objRow.Item("closedate").ToString)
            Catch ex As Exception
                frmSalesOppEdit.dtpCloseDate.Value = Today
            End Try
            
            ' Unlike the lead form, all three options are reset before the checks, so empty or
            ' zero values clear them through the same path.
            frmSalesOppEdit.txtReason.Text = objRow.Item("streason").ToString
            ' Each option is cleared first, then checked when its value is above zero.
            frmSalesOppEdit.optWon.Checked = False
            frmSalesOppEdit.optLost.Checked = False
            frmSalesOppEdit.optSusp.Checked = False
            ' The empty first branch keeps an empty column away from CDbl, which would throw on
            ' it.
            If objRow.Item("stwon").ToString = "" Then
            ElseIf CDbl(objRow.Item("stwon").ToString) > 0 Then
                frmSalesOppEdit.optWon.Checked = True
            End If
            If objRow.Item("stlost").ToString = "" Then
            ElseIf CDbl(objRow.Item("stlost").ToString) > 0 Then
                frmSalesOppEdit.optLost.Checked = True
            End If
            If objRow.Item("stsusp").ToString = "" Then
            ElseIf CDbl(objRow.Item("stsusp").ToString) > 0 Then
                frmSalesOppEdit.optSusp.Checked = True
            End If
            frmSalesOppEdit.cboAssign.SelectedValue = objRow.Item("assignedto").ToString
            ' Assigned-to, qualified-by and status are matched on each combo's value member, while
            ' the country is set through its displayed Text.
            frmSalesOppEdit.cboQualified.SelectedValue = objRow.Item("qualifiedby").ToString
            frmSalesOppEdit.cboCountry.Text = objRow.Item("country").ToString
            frmSalesOppEdit.cboStatus.SelectedValue = objRow.Item("statusid").ToString
            ' Contact fields are unlocked first and locked again only when a positive primary
            ' contact id is found, so a reused form does not keep an earlier lock.
            frmSalesOppEdit.txtContactName.ReadOnly = False
            frmSalesOppEdit.txtEMail.ReadOnly = False
            frmSalesOppEdit.txtPhone.ReadOnly = False
            frmSalesOppEdit.txtFax.ReadOnly = False
            frmSalesOppEdit.txtMobile.ReadOnly = False
            If objRow.Item("pricontactid").ToString = "" Then
                frmSalesOppEdit.tabKeyContacts.Tabs(0).Tag = 0
            ElseIf CDbl(objRow.Item("pricontactid").ToString) > 0 Then
                frmSalesOppEdit.tabKeyContacts.Tabs(0).Tag = objRow.Item("pricontactid").ToString
                frmSalesOppEdit.txtContactName.ReadOnly = True
                frmSalesOppEdit.txtEMail.ReadOnly = True
                frmSalesOppEdit.txtPhone.ReadOnly = True
                frmSalesOppEdit.txtFax.ReadOnly = True
                frmSalesOppEdit.txtMobile.ReadOnly = True
            End If
            ' A Tag of 0 offers "Set Contact" and the create-new label; a stored contact id shows
            ' "Remove Contact Link" instead.
            If frmSalesOppEdit.tabKeyContacts.Tabs(0).Tag = 0 Then
                frmSalesOppEdit.lblConPrimary.Text = "Set Contact"
                frmSalesOppEdit.lblCreateNewContact.Visible = True
            Else
                frmSalesOppEdit.lblConPrimary.Text = "Remove Contact Link"
                frmSalesOppEdit.lblCreateNewContact.Visible = False
            End If
            ' Tabs 1 to 4 keep the other key contact ids in their Tags; an empty column stores 0,
            ' a positive id stores the id text, and zero or less leaves the Tag unchanged.
            If objRow.Item("ecocontactid").ToString = "" Then
                frmSalesOppEdit.tabKeyContacts.Tabs(1).Tag = 0
            ElseIf CDbl(objRow.Item("ecocontactid").ToString) > 0 Then
                frmSalesOppEdit.tabKeyContacts.Tabs(1).Tag = objRow.Item("ecocontactid").ToString
            End If
            If objRow.Item("techcontactid").ToString = "" Then
                frmSalesOppEdit.tabKeyContacts.Tabs(2).Tag = 0
            ElseIf CDbl(objRow.Item("techcontactid").ToString) > 0 Then
                frmSalesOppEdit.tabKeyContacts.Tabs(2).Tag = objRow.Item("techcontactid").ToString
            End If
            If objRow.Item("usercontactid").ToString = "" Then
                frmSalesOppEdit.tabKeyContacts.Tabs(3).Tag = 0
            ElseIf CDbl(objRow.Item("usercontactid").ToString) > 0 Then
                frmSalesOppEdit.tabKeyContacts.Tabs(3).Tag = objRow.Item("usercontactid").ToString
            End If
            If objRow.Item("coacontactid").ToString = "" Then
                frmSalesOppEdit.tabKeyContacts.Tabs(4).Tag = 0
            ElseIf CDbl(objRow.Item("coacontactid").ToString) > 0 Then
                frmSalesOppEdit.tabKeyContacts.Tabs(4).Tag = objRow.Item("coacontactid").ToString
            End If
            frmSalesOppEdit.tabKeyContacts.SelectedTab = frmSalesOppEdit.tabKeyContacts.Tabs(0)
        Next objRow
        objDataSet = Nothing
        objRow = Nothing
    End Sub

    ''' <summary>
    ''' Binds a combo box to the opportunity statuses with a leading blank choice. A DataTable with
    ''' id and value columns is built, a row of id 0 and value " " goes first, and each status
    ''' follows. With one status of id 3, the rows are (0, " ") and (3, its statusname).
    ''' </summary>
    Public Sub ListOppStatus(ByVal cboBox As System.Windows.Forms.ComboBox)
        Dim objRow, objNewRow As System.Data.DataRow
        Dim objTable As New System.Data.DataTable
        ' Columns added by name only are string columns, so the 0 below is stored as "0" and
        ' SelectedValue returns text such as "3".
        objTable.Columns.Add("id")
        objTable.Columns.Add("value")
        Dim objDataSet As System.Data.DataSet = frmMain.Sales.ListOppStatus("")
        ' Items are cleared before the DataSource is assigned; once bound, the combo takes its
        ' items from the table instead.
        cboBox.Items.Clear()
        cboBox.Visible = False
        objNewRow = objTable.NewRow
        objNewRow.Item("id") = 0
        objNewRow.Item("value") = " "
        objTable.Rows.Add(objNewRow)

        For Each objRow In objDataSet.Tables("oppstatus").Rows
            objNewRow = objTable.NewRow
            objNewRow.Item("id") = objRow.Item("id").ToString
            objNewRow.Item("value") = objRow.Item("statusname").ToString
            objTable.Rows.Add(objNewRow)
        Next objRow
        cboBox.DataSource = objTable
        ' DisplayMember and ValueMember are set after the DataSource, and they pick which table
        ' column is shown and which comes back as SelectedValue.
        cboBox.DisplayMember = "value"
        cboBox.ValueMember = "id"
        cboBox.Visible = True
        objDataSet = Nothing
        objTable = Nothing
        objNewRow = Nothing
    End Sub

    ''' <summary>
    ''' Lists the activities linked to one opportunity with the same eight sub-items, in the same
    ''' order, as the lead activity list.
    ''' </summary>
    Public Sub OppActivitiesListRefresh(ByVal objListView As System.Windows.Forms.ListView, ByVal intOppID As Integer)
        Dim objDataSet As System.Data.DataSet
        Dim objRow As System.Data.DataRow
        Dim objListItem As System.Windows.Forms.ListViewItem
        objDataSet = frmMain.Sales.ListActivitiesForOpp(intOppID)
        objListView.Items.Clear()
        objListView.Visible = False
        For Each objRow In objDataSet.Tables("activities").Rows
            objListItem = objListView.Items.Add(objRow.Item("id").ToString)
            objListItem.SubItems.Add(objRow.Item("typename").ToString)
            objListItem.SubItems.Add(objRow.Item("reference").ToString)
            objListItem.SubItems.Add(objRow.Item("description").ToString)
            If objRow.Item("datedue").ToString = "" Then
                objListItem.SubItems.Add(objRow.Item("datedue").ToString)
            Else
                objListItem.SubItems.Add(objRow.Item("datedue").ToString)
            End If
            ' completed must be numeric for CDbl; 1 shows "Yes" and any other number shows "No".
            If CDbl(objRow.Item("completed").ToString) = 1 Then
                objListItem.SubItems.Add("Yes")
            Else
                objListItem.SubItems.Add("No")
            End If
            objListItem.SubItems.Add(objRow.Item("usernames").ToString)
            If objRow.Item("datecreated").ToString = "" Then
                objListItem.SubItems.Add(objRow.Item("datecreated").ToString)
            Else
                objListItem.SubItems.Add(objRow.Item("datecreated").ToString)
            End If
        Next objRow
        objListView.Visible = True
        objDataSet = Nothing
        objRow = Nothing
    End Sub

    ''' <summary>
    ''' Lists contacts linked to one opportunity with the same columns as the lead contact list.
    ''' </summary>
    Public Sub OppContactsListRefresh(ByVal objListView As System.Windows.Forms.ListView, ByVal intOppID As Integer)
        Dim objDataSet As System.Data.DataSet
        Dim objRow As System.Data.DataRow
        Dim objListItem As System.Windows.Forms.ListViewItem
        objDataSet = frmMain.Sales.ListContactsForOpp(intOppID)
        objListView.Items.Clear()
        objListView.Visible = False
        For Each objRow In objDataSet.Tables("contacts").Rows
            objListItem = objListView.Items.Add(objRow.Item("id").ToString)
            objListItem.SubItems.Add(objRow.Item("company").ToString)
            objListItem.SubItems.Add(objRow.Item("contacttitle").ToString)
            objListItem.SubItems.Add(objRow.Item("firstname").ToString)
            objListItem.SubItems.Add(objRow.Item("lastname").ToString)
            objListItem.SubItems.Add(objRow.Item("phone").ToString)
            objListItem.SubItems.Add(objRow.Item("email").ToString)
            If objRow.Item("datecreated").ToString = "" Then
                objListItem.SubItems.Add(objRow.Item("datecreated").ToString)
            Else
                objListItem.SubItems.Add(objRow.Item("datecreated").ToString)
            End If
        Next objRow
        objListView.Visible = True
        objDataSet = Nothing
        objRow = Nothing
    End Sub

    ''' <summary>
    ''' Lists leads linked to one opportunity with sub-items id, name, usernames, phone, email,
    ''' requirments, country and datecreated; state and zipcode are left out, unlike the main leads
    ''' list.
    ''' </summary>
    Public Sub OppLeadsListRefresh(ByVal objListView As System.Windows.Forms.ListView, ByVal intOppID As Integer)
        Dim objDataSet As System.Data.DataSet
        Dim objRow As System.Data.DataRow
        Dim objListItem As System.Windows.Forms.ListViewItem
        objDataSet = frmMain.Sales.ListLeadsForOpp(intOppID)
        objListView.Items.Clear()
        objListView.Visible = False
        For Each objRow In objDataSet.Tables("leads").Rows
            ' The returned row may name its id column plainly or with a "leads." prefix. Reading
            ' an unknown column name throws, so the second name is tried in the Catch.
            Try
                objListItem = objListView.Items.Add(objRow.Item("id").ToString)
            Catch ex As Exception
                objListItem = objListView.Items.Add(objRow.Item("leads.id").ToString)
            End Try
            objListItem.SubItems.Add(objRow.Item("name").ToString)
            objListItem.SubItems.Add(objRow.Item("usernames").ToString)
            objListItem.SubItems.Add(objRow.Item("phone").ToString)
            objListItem.SubItems.Add(objRow.Item("email").ToString)
            objListItem.SubItems.Add(objRow.Item("requirments").ToString)
            objListItem.SubItems.Add(objRow.Item("country").ToString)
            ' datecreated is read under the same two possible names as id.
            Try
                objListItem.SubItems.Add(objRow.Item("datecreated").ToString)
            Catch ex As Exception
                objListItem.SubItems.Add(objRow.Item("leads.datecreated").ToString)
            End Try
        Next objRow
        objListView.Visible = True
        objDataSet = Nothing
        objRow = Nothing
    End Sub

    ''' <summary>
    ''' Rebuilds the opportunity folder tree the same way as the lead folder tree: public folders
    ''' (userid 0) go under root 0, all others under root 1, and each folder's Tag holds its id
    ''' text.
    ''' </summary>
    Public Sub OppsFoldersRefresh(ByVal objTreeView As System.Windows.Forms.TreeView, ByVal strGroupBy As String, ByVal strFilter As String)
        Dim objDataSet As System.Data.DataSet
        Dim objRow As System.Data.DataRow
        objDataSet = frmMain.Sales.ListOppsFolders(frmMain.intCurrentUserID)
        objTreeView.Nodes.Clear()
        objTreeView.BeginUpdate()
        objTreeView.Visible = False
        objTreeView.Nodes.Add("Public Folders").Tag = 0
        objTreeView.Nodes.Add("Private Folders").Tag = 0
        Dim counter1 As Integer = 0
        Dim counter2 As Integer = 0
        ' The counters track the index of the node just added under each root so its images can be
        ' set; Add and the counter advance together.
        For Each objRow In objDataSet.Tables("oppsfolders").Rows
            If CDbl(objRow.Item("userid").ToString) = 0 Then
                objTreeView.Nodes.Item(0).Nodes.Add(objRow.Item("foldername").ToString).Tag = objRow.Item("id").ToString
                objTreeView.Nodes.Item(0).Nodes(counter1).ImageIndex = 1
                objTreeView.Nodes.Item(0).Nodes(counter1).SelectedImageIndex = 1
                counter1 = counter1 + 1
            Else
                objTreeView.Nodes.Item(1).Nodes.Add(objRow.Item("foldername").ToString).Tag = objRow.Item("id").ToString
                objTreeView.Nodes.Item(1).Nodes(counter2).ImageIndex = 1
                objTreeView.Nodes.Item(1).Nodes(counter2).SelectedImageIndex = 1
                counter2 = counter2 + 1
            End If
        Next objRow
        objTreeView.ExpandAll()
        objTreeView.EndUpdate()
        objTreeView.Visible = True
        objDataSet = Nothing
        objRow = Nothing
    End Sub

    ''' <summary>
    ''' Creates one label and one editor per custom field definition on the eighth detail tab, in
    ''' ordervalue order. Each row takes 30 pixels: labels sit at left 9 and editors at left 160, so
    ''' the third definition is placed at top 90. Each editor's Tag holds the field id text, which
    ''' is the key both the load and update routines match on.
    ''' </summary>
    Public Sub LoadOppCustomFields()
        Dim objDataSet As System.Data.DataSet
        Dim objRow As System.Data.DataRow
        objDataSet = frmMain.AdminCustom.QueryDB("Select * From oppertunities_cusfields Order by ordervalue")
        Dim intCount As Integer = 1
        Dim intTextBoxCount As Integer = 0
        Dim intComboCount As Integer = 0
        Dim intCheckCount As Integer = 0
        Dim intDateCount As Integer = 0
        For Each objRow In objDataSet.Tables("query").Rows
            Dim newlblBox As System.Windows.Forms.Label
            newlblBox = New System.Windows.Forms.Label
            ' Controls are added to the tab before they are positioned and filled.
            frmSalesOppEdit.tabDetail.Tabs(7).TabPage.Controls.Add(newlblBox)
            ' Labels are named "lbl" plus the field code, while editors get no name and are found
            ' only by their type and Tag.
            newlblBox.Name = "lbl" + objRow.Item("fieldcode").ToString
            newlblBox.Top = (30 * intCount)
            newlblBox.Left = 9
            newlblBox.Text = objRow.Item("fieldname").ToString
            newlblBox.Visible = True
            ' TEXT, LIST, CHECK and DATE each get an editor; any other fieldtype gets only its
            ' label, though its row still uses up a 30-pixel slot.
            Select Case objRow.Item("fieldtype").ToString
                Case "TEXT"
                    intTextBoxCount = intTextBoxCount + 1
                    Dim newTxtBox As System.Windows.Forms.TextBox
                    newTxtBox = New System.Windows.Forms.TextBox
                    frmSalesOppEdit.tabDetail.Tabs(7).TabPage.Controls.Add(newTxtBox)
                    newTxtBox.Top = (30 * intCount)
                    newTxtBox.Left = 160
                    newTxtBox.Text = ""
                    newTxtBox.Visible = True
                    newTxtBox.Width = 300
                    newTxtBox.Tag = objRow.Item("id").ToString
                    ' fieldsize must be a whole number for CInt. A value of 0 lifts the TextBox
                    ' length limit, and a negative value throws.
                    newTxtBox.MaxLength = CInt(objRow.Item("fieldsize").ToString)
                Case "LIST"
                    intComboCount = intComboCount + 1
                    Dim newCombo As System.Windows.Forms.ComboBox
                    newCombo = New System.Windows.Forms.ComboBox
                    frmSalesOppEdit.tabDetail.Tabs(7).TabPage.Controls.Add(newCombo)
                    newCombo.Top = (30 * intCount)
                    newCombo.Left = 160
                    newCombo.Text = ""
                    newCombo.Visible = True
                    newCombo.Width = 300
                    newCombo.Tag = objRow.Item("id").ToString
                    ' The list table name and the field id are passed so the combo is filled with
                    ' that field's choices.
                    LoadCustomComboValues(newCombo, "oppertunities_cusfieldlist", CInt(objRow.Item("id").ToString))
                Case "CHECK"
                    intCheckCount = intCheckCount + 1
                    Dim newCheck As System.Windows.Forms.CheckBox
                    newCheck = New System.Windows.Forms.CheckBox
                    frmSalesOppEdit.tabDetail.Tabs(7).TabPage.Controls.Add(newCheck)
                    newCheck.Top = (30 * intCount)
                    newCheck.Left = 160
                    newCheck.Text = ""
                    newCheck.Visible = True
                    newCheck.Width = 300
                    newCheck.Tag = objRow.Item("id").ToString
                Case "DATE"
                    intDateCount = intDateCount + 1
                    Dim newDate As System.Windows.Forms.DateTimePicker
                    newDate = New System.Windows.Forms.DateTimePicker
                    frmSalesOppEdit.tabDetail.Tabs(7).TabPage.Controls.Add(newDate)
                    newDate.Top = (30 * intCount)
                    newDate.Left = 160
                    newDate.Text = ""
                    newDate.Visible = True
                    newDate.Width = 150
                    newDate.Tag = objRow.Item("id").ToString
                    ' Formats 0 and 1 both show dd/MM/yyyy, 2 shows the time only, and any other
                    ' value keeps the picker's default long date. Each check needs a numeric
                    ' fieldformat, or CDbl throws.
                    If CDbl(objRow.Item("fieldformat").ToString) = 0 Then
                        newDate.Format = Windows.Forms.DateTimePickerFormat.Custom
                        newDate.CustomFormat = "dd/MM/yyyy"
                    End If
                    If CDbl(objRow.Item("fieldformat").ToString) = 1 Then
                        newDate.Format = Windows.Forms.DateTimePickerFormat.Custom
                        newDate.CustomFormat = "dd/MM/yyyy"
                    End If
                    If CDbl(objRow.Item("fieldformat").ToString) = 2 Then
                        newDate.Format = Windows.Forms.DateTimePickerFormat.Time
                    End If
            End Select
            ' The row counter advances once per definition, whatever its type, so rows stay evenly
            ' spaced.
            intCount = intCount + 1
        Next objRow
        objDataSet = Nothing
        objRow = Nothing
    End Sub

    ''' <summary>
    ''' Returns one SQL batch as a string. It first deletes every stored value for the opportunity,
    ''' then adds one Insert per editor control on the eighth tab, in control order. Controls are
    ''' recognised by their exact type name, so a control of any other type adds nothing. Running
    ''' the batch is left to the caller.
    ''' </summary>
    Public Function UpdateOppCustomFieldsData(ByVal intOppID As Integer) As String
        UpdateOppCustomFieldsData = "Delete From oppertunities_cusfieldval Where oppid=" & intOppID & ";"
        Dim objCheck As System.Windows.Forms.CheckBox
        Dim objCombo As System.Windows.Forms.ComboBox
        Dim objObject As System.Windows.Forms.Control
        Dim strCheck As String
 
        For Each objObject In frmSalesOppEdit.tabDetail.Tabs(7).TabPage.Controls
            Select Case objObject.GetType.Name
                Case "Label"

                Case "TextBox"
                    ' Text is quoted with each single quote doubled, so a value of it's is stored
                    ' as 'it''s'. The Tag is put in unquoted as the field id.
                    UpdateOppCustomFieldsData = UpdateOppCustomFieldsData & "Insert Into oppertunities_cusfieldval (fieldid, itemvalue, oppid) VALUES (" & objObject.Tag & ",'" & Replace(objObject.Text, "'", "''") & "'," & intOppID & ");"
                Case "ComboBox"
                    objCombo = DirectCast(objObject, System.Windows.Forms.ComboBox)
                    ' Any non-empty text compares greater than "", so this tests for a shown
                    ' selection. An empty combo stores '0', and concatenating SelectedValue with
                    ' "" turns Nothing into empty text.
                    If objObject.Text > "" Then
                        UpdateOppCustomFieldsData = UpdateOppCustomFieldsData & "Insert Into oppertunities_cusfieldval (fieldid, itemvalue, oppid) VALUES (" & objObject.Tag & ",'" & Replace(objCombo.SelectedValue & "", "'", "''") & "'," & intOppID & ");"
                    Else
                        UpdateOppCustomFieldsData = UpdateOppCustomFieldsData & "Insert Into oppertunities_cusfieldval (fieldid, itemvalue, oppid) VALUES (" & objObject.Tag & ", '0'," & intOppID & ");"
                    End If
                Case "CheckBox"
                    objCheck = DirectCast(objObject, System.Windows.Forms.CheckBox)
                    If objCheck.Checked = True Then
                        ' The checkbox state is stored as the text '1' or '0', which
                        ' LoadOppCustomFieldsData reads back through CDbl.
                        strCheck = 1
                    Else
                        strCheck = 0
                    End If
                    UpdateOppCustomFieldsData = UpdateOppCustomFieldsData & "Insert Into oppertunities_cusfieldval (fieldid, itemvalue, oppid) VALUES (" & objObject.Tag & ",'" & strCheck & "'," & intOppID & ");"
                Case "DateTimePicker"
                    ' The picker's displayed Text is stored, so the format chosen in
                    ' LoadOppCustomFields decides the stored string, for example dd/MM/yyyy for
                    ' formats 0 and 1.
                    UpdateOppCustomFieldsData = UpdateOppCustomFieldsData & "Insert Into oppertunities_cusfieldval (fieldid, itemvalue, oppid) VALUES (" & objObject.Tag & ",'" & Replace(objObject.Text, "'", "''") & "'," & intOppID & ");"
            End Select
        Next
    End Function

    ''' <summary>
    ''' Fills the custom field editors with the values stored for one opportunity. Each stored row
    ''' is compared with every control on the eighth tab, matching the row's fieldid text with the
    ''' control's Tag.
    ''' </summary>
    Public Sub LoadOppCustomFieldsData(ByVal intOppID As Integer)
        ' Clearing first means a field with no stored row shows its blank default, not the value
        ' of the previously loaded opportunity.
        ClearOppCustomFieldsData()
        Dim objDataSet As System.Data.DataSet
        Dim objRow As System.Data.DataRow
        Dim objObject2 As System.Windows.Forms.Control
        Try
            ' Any exception in the query or while filling controls goes to the Catch, which logs
            ' it with the method name, so rows after a failure are not loaded.
            objDataSet = frmMain.AdminCustom.QueryDB("Select * From oppertunities_cusfieldval Where oppid=" & intOppID)
            For Each objRow In objDataSet.Tables("query").Rows
                For Each objObject2 In frmSalesOppEdit.tabDetail.Tabs(7).TabPage.Controls
                    Select Case objObject2.GetType.Name
                        Case "Label"

                        Case "TextBox"
                            Dim objText As System.Windows.Forms.TextBox = DirectCast(objObject2, System.Windows.Forms.TextBox)
                            If objRow.Item("fieldid").ToString = objText.Tag Then
                                objText.Text = objRow.Item("itemvalue").ToString
                            End If
                        Case "ComboBox"
                            Dim objCombo As System.Windows.Forms.ComboBox = DirectCast(objObject2, System.Windows.Forms.ComboBox)
                            If objRow.Item("fieldid").ToString = objCombo.Tag Then
                                objCombo.SelectedValue = objRow.Item("itemvalue").ToString
                            End If
                        Case "CheckBox"
                            Dim objCheck As System.Windows.Forms.CheckBox = DirectCast(objObject2, System.Windows.Forms.CheckBox)
                            If objRow.Item("fieldid").ToString = objCheck.Tag Then
                                ' itemvalue must be numeric for CDbl; 1 ticks the box and any
                                ' other number clears it.
                                If CDbl(objRow.Item("itemvalue").ToString) = 1 Then
                                    objCheck.Checked = True
                                Else
                                    objCheck.Checked = False
                                End If

                            End If
                        Case "DateTimePicker"
                            Dim objDate As System.Windows.Forms.DateTimePicker = DirectCast(objObject2, System.Windows.Forms.DateTimePicker)
                            If objRow.Item("fieldid").ToString = objDate.Tag Then
                                ' Date parsing is handed to LoadCustomFieldDate with the stored
                                ' text.
                                LoadCustomFieldDate(objDate, objRow.Item("itemvalue").ToString)
                            End If
                    End Select
                Next
            Next
            objDataSet = Nothing
            objRow = Nothing
        Catch ex As Exception
            objDataSet = Nothing
            objRow = Nothing
            ' The error is written to the log through AddLog with code 1, the method name and
            ' message, 0, and the current user id as text; nothing is shown to the user.
            frmMain.AdminCustom.AddLog(1, "LoadOppCustomFieldsData: " & ex.Message, 0, CStr(frmMain.intCurrentUserID))
        End Try
    End Sub

    ''' <summary>
    ''' Resets every custom field editor on the eighth tab: text boxes to empty, combos to value
    ''' "0", checkboxes unticked and date pickers to today.
    ''' </summary>
    Public Sub ClearOppCustomFieldsData()
        Dim objCheck As System.Windows.Forms.CheckBox
        Dim objCombo As System.Windows.Forms.ComboBox
        Dim objText As System.Windows.Forms.TextBox
        Dim objDate As System.Windows.Forms.DateTimePicker
        Dim objObject As System.Windows.Forms.Control
        For Each objObject In frmSalesOppEdit.tabDetail.Tabs(7).TabPage.Controls
            Select Case objObject.GetType.Name
                Case "Label"

                Case "TextBox"
                    objText = DirectCast(objObject, System.Windows.Forms.TextBox)
                    objText.Text = ""
                Case "ComboBox"
                    objCombo = DirectCast(objObject, System.Windows.Forms.ComboBox)
                    ' "0" is the value UpdateOppCustomFieldsData stores for an empty combo, so
                    ' clearing and saving agree on what counts as no choice.
                    objCombo.SelectedValue = "0"
                Case "CheckBox"
                    objCheck = DirectCast(objObject, System.Windows.Forms.CheckBox)
                    objCheck.Checked = False
                Case "DateTimePicker"
                    objDate = DirectCast(objObject, System.Windows.Forms.DateTimePicker)
                    objDate.Value = Today

            End Select
        Next
    End Sub

    ''' <summary>
    ''' Looks up a status name by id with a linear scan of ListOppStatus. It returns an empty string
    ''' when no id matches, and if ids repeat the last match wins because the loop does not stop
    ''' early.
    ''' </summary>
    Public Function ReturnOppStatus(ByVal intStatusID As Integer) As String
        ReturnOppStatus = ""
        Dim objDataSet As System.Data.DataSet
        Dim objRow As System.Data.DataRow
        objDataSet = frmMain.Sales.ListOppStatus("")
        For Each objRow In objDataSet.Tables("oppstatus").Rows
            ' The row's id is an Object compared late-bound with the integer argument, so an id
            ' stored as text "3" still matches 3.
            If objRow.Item("id") = intStatusID Then
                ReturnOppStatus = objRow.Item("statusname").ToString
            End If
        Next objRow
        objDataSet = Nothing
        objRow = Nothing
    End Function

	''' <summary>
	''' Builds and opens the opportunity version of the activity report. The query and columns match
	''' the lead report, except that the link table is filtered on oppertunityid, and the function
	''' returns the default 0 on each path.
	''' </summary>
	Public Function GenerateOppActivityReport(ByVal intOppID As Integer, ByVal strOppName As String) As Integer
		Dim newField As HTMLReportEngine.Field
		Dim newReport As Report = New Report
		Dim newSection As Section = New Section
		Dim objDataSet As DataSet
		' The opportunity id is concatenated into the query as an integer, which keeps it a plain
		' number in the SQL text.
		objDataSet = frmMain.Reports.ReportDataSet("SELECT activities_types.typename, activities.reference, activities.description, users.firstname, users.lastname, activities.datedue, activities.timedue, activities.duration, activities.completed,activities.datecreated, activities.id, activities_linked.oppertunityid FROM ((activities INNER JOIN activities_types ON activities.typeid = activities_types.id) INNER JOIN users ON activities.userid = users.id) INNER JOIN activities_linked ON activities.id = activities_linked.activityid Where activities_linked.oppertunityid=" & intOppID)
		newReport.ReportSource = objDataSet
		' The title is the opportunity name followed by " Activity Report".
		newReport.ReportTitle = strOppName & " Activity Report"
		newReport.ReportFont = "Arial"
		newReport.IncludeTotal = False
		newField = New Field
		newField.FieldName = "typename"
		newField.HeaderName = "Type"
		newField.Width = 100
		newReport.ReportFields.Add(newField)
		newField = Nothing
		newField = New Field
		newField.FieldName = "reference"
		newField.HeaderName = "Reference"
		newField.Width = 200
		newReport.ReportFields.Add(newField)
		newField = Nothing
		newField = New Field
		newField.FieldName = "description"
		newField.HeaderName = "Description"
		newField.Width = 600
		newReport.ReportFields.Add(newField)
		newField = Nothing
		newField = New Field
		' First and last names share the "Assigned To" heading by giving the last name a blank
		' header.
		newField.FieldName = "firstname"
		newField.HeaderName = "Assigned To"
		newField.Width = 100
		newReport.ReportFields.Add(newField)
		newField = Nothing
		newField = New Field
		newField.FieldName = "lastname"
		newField.HeaderName = " "
		newField.Width = 100
		newReport.ReportFields.Add(newField)
		newField = Nothing
		newField = New Field
		newField.FieldName = "duration"
		newField.HeaderName = "Duration (Min)"
		newField.Width = 100
		newReport.ReportFields.Add(newField)
		newField = Nothing
		newField = New Field
		newField.FieldName = "datedue"
		newField.HeaderName = "Date Due"
		newField.Width = 100
		newReport.ReportFields.Add(newField)
		newField = Nothing
		newField = New Field
		newField.FieldName = "datecreated"
		newField.HeaderName = "Date Created"
		newField.Width = 100
		newReport.ReportFields.Add(newField)
		newField = Nothing
		newField = New Field
		newField.FieldName = "completed"
		newField.HeaderName = "Completed"
		newField.Width = 80
		newReport.ReportFields.Add(newField)
		newField = Nothing
		objDataSet = Nothing

		' With an empty path the user is told to set one, and the function leaves before the
		' report is saved.
		If frmMain.strTempFilePath = "" Then
			MsgBox("Please set the Attachments Default Path under user options before generating a report.", MsgBoxStyle.Critical, "DorvoTor")
			Exit Function
		End If

		' The same fixed file as the lead report is used, so either report overwrites the other.
		newReport.SaveReport(frmMain.strTempFilePath + "\activityreport.htm")

		' Open Report in Default HTML Viewer
		Try
			' Any failure to open the file is ignored, and the saved report stays on disk.
			System.Diagnostics.Process.Start(frmMain.strTempFilePath + "\activityreport.htm")
		Catch ex As Exception

		End Try
	End Function

End Module
