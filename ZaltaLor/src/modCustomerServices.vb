''' <summary>
''' Fills the support-case screens (list views, a folder tree, combo boxes and the edit form) from
''' data sets returned by the service objects on frmMain. Each refresh routine clears its control,
''' hides it while it adds one entry per data row, then shows it again. The case, account and
''' contact lists then hand off to a grouping routine that matches groups to items by the text of a
''' fixed sub-item column. The custom-field routines all work on the controls of tab 6 of
''' frmSupportCaseEdit.tabDetail: LoadSupportCaseCustomFields creates them with the field id in Tag,
''' and the load, clear and update routines later find them by type name and Tag, so the fields must
''' be built before those run. UpdateSupportCaseCustomFieldsData only returns SQL text, and the
''' caller has to run it.
''' </summary>
Module modCustomerServices


    ''' <summary>
    ''' Rebuilds the case list for one folder and filter. The item text and the first sub-item both
    ''' hold the id, so the sub-item indexes are 2 for status name, 3 for name, 5 for usernames and
    ''' 6 for date created. CreateSupportListViewGroups reads sub-items by these positions, so it
    ''' must be updated if a column is added or moved here.
    ''' </summary>
    Sub SupportCaseListRefresh(ByVal objListView As ListView, ByVal strGroupBy As String, ByVal intFolderID As Integer, ByVal strFilter As String)
        Dim objDataSet As DataSet
        Dim objDataRow As DataRow
        Dim objListItem As ListViewItem


        objDataSet = frmMain.CustomerService.ListSupportCases(strFilter, intFolderID)

        objListView.Items.Clear()
        ' Clearing the sorter stops the list from re-sorting on every added item, and it drops any
        ' sort order that was applied earlier.
        objListView.ListViewItemSorter = Nothing
        objListView.BeginUpdate()
        objListView.Visible = False
        ' The service must return a table named "supportcases", or this lookup returns Nothing and
        ' the loop fails.
        For Each objDataRow In objDataSet.Tables("supportcases").Rows
            objListItem = objListView.Items.Add(objDataRow("id").ToString)
            objListItem.SubItems.Add(objDataRow("id").ToString)
            objListItem.SubItems.Add(objDataRow("statusname").ToString)
            objListItem.SubItems.Add(objDataRow("name").ToString)
            objListItem.SubItems.Add(objDataRow("summary").ToString)
            objListItem.SubItems.Add(objDataRow("usernames").ToString)
            ' Both branches add the same raw text, so an empty date still takes up a sub-item and
            ' description stays in the last column.
            If objDataRow("datecreated").ToString = "" Then
                objListItem.SubItems.Add(objDataRow("datecreated").ToString)
            Else
                objListItem.SubItems.Add(objDataRow("datecreated").ToString)
            End If
            objListItem.SubItems.Add(objDataRow("description").ToString)

        Next

        objListView.EndUpdate()
        objListView.Visible = True
        objDataSet = Nothing
        objDataRow = Nothing
        ' Grouping runs last because it matches against the text of items that already exist; an
        ' empty strGroupBy just removes the groups.
        CreateSupportListViewGroups(objListView, strGroupBy)

    End Sub

    ''' <summary>
    ''' With an empty strGroupBy, only the groups are cleared. Otherwise one group is made per
    ''' lookup row, with the header taken from column 1 of that row. Each item then goes into a
    ''' group whose header exactly equals one sub-item's text, since ListViewGroup.ToString returns
    ''' the header. The inner loop never breaks, so if two headers are equal the later group wins.
    ''' Items with no match stay ungrouped. An unrecognised strGroupBy value clears the groups and
    ''' adds none.
    ''' </summary>
    Sub CreateSupportListViewGroups(ByVal objListView As ListView, ByVal strGroupBy As String)
        Dim objDataSet As DataSet
        Dim objDataRow As DataRow
        Dim intColumn As Integer
        Dim intRow As Integer
        If strGroupBy = "" Then
            objListView.Groups.Clear()
        Else
            objListView.Visible = False
            objListView.Groups.Clear()
            Select Case strGroupBy
                Case "Status"
                    objDataSet = frmMain.CustomerService.ListSupportCasesStatus("")
                    For Each objDataRow In objDataSet.Tables("scstatus").Rows
                        objListView.Groups.Add(New ListViewGroup(objDataRow.Item(1).ToString))
                    Next
                    For intRow = 0 To objListView.Items.Count - 1
                        For intColumn = 0 To objListView.Groups.Count - 1
                            ' Sub-item 2 is the status name. For example, an item showing "Open"
                            ' with groups "New" and "Open" matches at intColumn 1 and joins
                            ' Groups(1).
                            If objListView.Items(intRow).SubItems(2).Text = objListView.Groups(intColumn).ToString Then
                                objListView.Items(intRow).Group = objListView.Groups(intColumn)
                            End If
                        Next
                    Next
                    objDataSet = Nothing
                    objDataRow = Nothing
                Case "Product"
                    ' Only rows that pass the " where deleted=0" clause become groups, so a case
                    ' whose sub-item 3 text names a product outside that set stays ungrouped.
                    objDataSet = frmMain.Products.ListProducts(" where deleted=0")
                    For Each objDataRow In objDataSet.Tables("products").Rows
                        objListView.Groups.Add(New ListViewGroup(objDataRow.Item(1).ToString))
                    Next
                    For intRow = 0 To objListView.Items.Count - 1
                        For intColumn = 0 To objListView.Groups.Count - 1
                            If objListView.Items(intRow).SubItems(3).Text = objListView.Groups(intColumn).ToString Then
                                objListView.Items(intRow).Group = objListView.Groups(intColumn)
                            End If
                        Next
                    Next
                    objDataSet = Nothing
                    objDataRow = Nothing
                Case "Assigned"
                    objDataSet = frmMain.Users.ListUserNames("")
                    For Each objDataRow In objDataSet.Tables("usernames").Rows
                        objListView.Groups.Add(New ListViewGroup(objDataRow.Item(1).ToString))
                    Next
                    For intRow = 0 To objListView.Items.Count - 1
                        For intColumn = 0 To objListView.Groups.Count - 1
                            ' Sub-item 5 holds the usernames text. Only an exact whole-text match
                            ' against one user-name group places the item.
                            If objListView.Items(intRow).SubItems(5).Text = objListView.Groups(intColumn).ToString Then
                                objListView.Items(intRow).Group = objListView.Groups(intColumn)
                            End If
                        Next
                    Next
                    objDataSet = Nothing
                    objDataRow = Nothing


            End Select
            objListView.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the edit form through its default instance. It is made an MDI child or maximised only
    ''' when the matching frmMain flag equals 1. The caller's list view, filter, group-by and folder
    ''' id are stored on the form. The form is shown before its fields are filled.
    ''' </summary>
    Sub LoadSupportCaseForEdit(ByVal intSupportCaseID As Integer, ByVal objListView As ListView, ByVal strGroupBy As String, ByVal intFolderID As Integer, ByVal strFilter As String)
        If frmMain.intEditViewMDI = 1 Then
            frmSupportCaseEdit.MdiParent = frmMain

        End If
        If frmMain.intEditViewMAX = 1 Then
            frmSupportCaseEdit.WindowState = FormWindowState.Maximized
        End If

        frmSupportCaseEdit.Show()
        frmSupportCaseEdit.Focus()
        frmSupportCaseEdit.objSupportCaseListView = objListView
        frmSupportCaseEdit.strSupportCaseEditFilter = strFilter
        frmSupportCaseEdit.strSupportEditCaseGroupBy = strGroupBy
        frmSupportCaseEdit.intSupportEditFolderID = intFolderID

        Dim objDataSet As DataSet
        Dim objDataRow As DataRow

        objDataSet = frmMain.CustomerService.GetSupportCaseForEdit(intSupportCaseID)
        ' If the case id returns no row, the form's fields keep their earlier contents. If several
        ' rows come back, the last row's values stay.
        For Each objDataRow In objDataSet.Tables("supportcase").Rows

            ' Tag holds the case id as a string, which identifies the open case on the form.
            frmSupportCaseEdit.Tag = objDataRow("id").ToString

            frmSupportCaseEdit.Text = "Support Case   " & objDataRow("id").ToString
            frmSupportCaseEdit.txtSummary.Text = objDataRow("summary").ToString
            ' SelectedValue is set as a string. A combo bound by ListSupportCaseStatus has an
            ' untyped (string) "id" column, so the string form of the status id is what matches
            ' it.
            frmSupportCaseEdit.cboStatus.SelectedValue = objDataRow("statusid").ToString
            frmSupportCaseEdit.cboProduct.SelectedValue = objDataRow("productid").ToString
            frmSupportCaseEdit.cboAssignedTo.SelectedValue = objDataRow("assignedto").ToString
            frmSupportCaseEdit.cboFoundBy.SelectedValue = objDataRow("foundby").ToString
            frmSupportCaseEdit.cboEnteredBy.SelectedValue = objDataRow("createdby").ToString
            ' Each rich-text field loads on its own. A field that fails to load is emptied and
            ' the error is logged, and the other fields still load.
            Try
                frmSupportCaseEdit.txtDescription.RichText = objDataRow("description").ToString
            Catch ex As Exception
                frmSupportCaseEdit.txtDescription.Text = ""
                frmMain.AdminCustom.AddLog(1, "LoadSupportCaseForEdit: " & ex.Message, 0, frmMain.intCurrentUserID)
            End Try
            Try
                frmSupportCaseEdit.txtReproduce.RichText = objDataRow("steptoreproduce").ToString
            Catch ex As Exception
                frmSupportCaseEdit.txtReproduce.Text = ""
                frmMain.AdminCustom.AddLog(1, "LoadSupportCaseForEdit: " & ex.Message, 0, frmMain.intCurrentUserID)
            End Try
            Try
                frmSupportCaseEdit.txtWorkaround.RichText = objDataRow("workaround").ToString
            Catch ex As Exception
                frmSupportCaseEdit.txtWorkaround.Text = ""
                frmMain.AdminCustom.AddLog(1, "LoadSupportCaseForEdit: " & ex.Message, 0, frmMain.intCurrentUserID)
            End Try
            Try
                frmSupportCaseEdit.txtResolution.RichText = objDataRow("resolution").ToString
            Catch ex As Exception
                frmSupportCaseEdit.txtResolution.Text = ""
                frmMain.AdminCustom.AddLog(1, "LoadSupportCaseForEdit: " & ex.Message, 0, frmMain.intCurrentUserID)
            End Try

        Next
        objDataSet = Nothing
        objDataRow = Nothing

    End Sub

    ''' <summary>
    ''' Copies the status rows into a two-column table and binds the combo to it, showing
    ''' "statusname" while the value is "id". Both columns are created without a type, so they are
    ''' strings, and any value assigned to SelectedValue has to be the id in text form.
    ''' </summary>
    Sub ListSupportCaseStatus(ByVal cboBox As ComboBox)
        Dim objDataSet As DataSet
        Dim objDataRow As DataRow
        Dim objNewRow As DataRow

        Dim tab_datatable As DataTable

        tab_datatable = New DataTable
        tab_datatable.Columns.Add("id")
        tab_datatable.Columns.Add("value")


        objDataSet = frmMain.CustomerService.ListSupportCasesStatus("")
        cboBox.Items.Clear()
        cboBox.Visible = False

        For Each objDataRow In objDataSet.Tables("scstatus").Rows
            objNewRow = tab_datatable.NewRow()
            objNewRow.Item("id") = objDataRow("id").ToString
            objNewRow.Item("value") = objDataRow("statusname").ToString
            tab_datatable.Rows.Add(objNewRow)
        Next


        ' DisplayMember and ValueMember are set after DataSource, so the combo takes their effect
        ' when they are assigned.
        cboBox.DataSource = tab_datatable
        cboBox.DisplayMember = "value"
        cboBox.ValueMember = "id"
        cboBox.Visible = True

        ' Clean up
        objDataSet = Nothing
        ' The combo keeps its own reference to the table, so clearing this variable leaves the
        ' binding in place.
        tab_datatable = Nothing
        objNewRow = Nothing
    End Sub

    ''' <summary>
    ''' Binds a combo listing every case id from ListSupportCases("", 0). A first row with id 0 and
    ''' a single-space label gives a blank choice. Because the columns are strings, that row's id is
    ''' stored as "0".
    ''' </summary>
    Sub ListSupportCaseNumbers(ByVal cboBox As ComboBox)
        Dim objDataSet As DataSet
        Dim objDataRow As DataRow
        Dim objNewRow As DataRow

        Dim tab_datatable As DataTable

        tab_datatable = New DataTable
        tab_datatable.Columns.Add("id")
        tab_datatable.Columns.Add("value")


        objDataSet = frmMain.CustomerService.ListSupportCases("", 0)
        cboBox.Items.Clear()
        cboBox.Visible = False

        objNewRow = tab_datatable.NewRow()
        objNewRow.Item("id") = 0
        objNewRow.Item("value") = " "
        tab_datatable.Rows.Add(objNewRow)

        For Each objDataRow In objDataSet.Tables("supportcases").Rows
            objNewRow = tab_datatable.NewRow()
            objNewRow.Item("id") = objDataRow("id").ToString
            objNewRow.Item("value") = objDataRow("id").ToString
            tab_datatable.Rows.Add(objNewRow)
        Next


        cboBox.DataSource = tab_datatable
        cboBox.DisplayMember = "value"
        cboBox.ValueMember = "id"
        cboBox.Visible = True

        ' Clean up
        objDataSet = Nothing
        tab_datatable = Nothing
        objNewRow = Nothing
    End Sub

    ''' <summary>
    ''' Rebuilds the folder tree for the current user under two roots, "Public Folders" and "Private
    ''' Folders", each with tag 0. Each folder node's Tag holds the folder id as a string.
    ''' </summary>
    Sub SupportCaseFoldersRefresh(ByVal objTreeView As TreeView, ByVal strGroupBy As String, ByVal strFilter As String)
        Dim objDataSet As DataSet
        Dim objDataRow As DataRow
        Dim intPublicCount As Integer = 0
        Dim intPrivateCount As Integer = 0

        objDataSet = frmMain.CustomerService.ListSupportCasesFolders(frmMain.intCurrentUserID)

        objTreeView.Nodes.Clear()
        objTreeView.BeginUpdate()
        objTreeView.Visible = False
        objTreeView.Nodes.Add("Public Folders").Tag = 0
        objTreeView.Nodes.Add("Private Folders").Tag = 0

        For Each objDataRow In objDataSet.Tables("supportcasefolders").Rows
            ' Column 4 is compared by position. A text "0" converts and equals 0, which puts the
            ' folder under the first root, and any other number puts it under the second. Text
            ' that is not a number makes the comparison throw.
            If objDataRow(4).ToString = 0 Then
                objTreeView.Nodes(0).Nodes.Add(objDataRow("foldername").ToString).Tag = objDataRow("id").ToString
                ' intPublicCount equals the child count before the add, so it indexes the node
                ' just added. For example, the third public folder is Nodes(0).Nodes(2).
                objTreeView.Nodes(0).Nodes(intPublicCount).ImageIndex = 1
                objTreeView.Nodes(0).Nodes(intPublicCount).SelectedImageIndex = 1
                intPublicCount = intPublicCount + 1
            Else
                objTreeView.Nodes(1).Nodes.Add(objDataRow("foldername").ToString).Tag = objDataRow("id").ToString
                objTreeView.Nodes(1).Nodes(intPrivateCount).ImageIndex = 1
                objTreeView.Nodes(1).Nodes(intPrivateCount).SelectedImageIndex = 1
                intPrivateCount = intPrivateCount + 1
            End If
        Next

        objTreeView.ExpandAll()
        objTreeView.EndUpdate()
        objTreeView.Visible = True

        ' Clean up
        objDataSet = Nothing
        objDataRow = Nothing
    End Sub

    ''' <summary>
    ''' Lists the change history of one case as id, date changed and description, in the order the
    ''' service returns the rows.
    ''' </summary>
    Sub SupportCaseHistoryListRefresh(ByVal objListView As ListView, ByVal intCaseID As Integer)
        Dim objDataSet As DataSet
        Dim objDataRow As DataRow
        Dim objListItem As ListViewItem

        objDataSet = frmMain.CustomerService.ListSupportCaseHistory(intCaseID, "")
        objListView.Items.Clear()
        objListView.ListViewItemSorter = Nothing

        objListView.BeginUpdate()
        objListView.Visible = False
        For Each objDataRow In objDataSet.Tables("supportcasehistory").Rows
            objListItem = objListView.Items.Add(objDataRow("id").ToString)
            objListItem.SubItems.Add(objDataRow("datechanged").ToString)
            objListItem.SubItems.Add(objDataRow("description").ToString)
        Next

        objListView.EndUpdate()
        objListView.Visible = True

        ' Clean up
        objDataSet = Nothing
        objDataRow = Nothing

    End Sub

    ''' <summary>
    ''' Adds one label and one input control per custom-field definition, in ordervalue order, to
    ''' tab 6 of the edit form. Existing controls there are not removed first. The label sits at
    ''' left 9 and the input at left 160, both at Top 30 × intPos with intPos starting at 1. For
    ''' example, the third field sits at Top 90. A fieldtype that matches no case gets only its
    ''' label, but it still takes up a row.
    ''' </summary>
    Sub LoadSupportCaseCustomFields()
        Dim objDataset As DataSet
        Dim objDataRow As DataRow


        objDataset = frmMain.AdminCustom.QueryDB("Select * From supportcase_cusfields Order by ordervalue")

        Dim intPos As Integer = 1

        Dim intTextCount As Integer = 0
        Dim intListCount As Integer = 0
        Dim intCheckCount As Integer = 0
        Dim intDateCount As Integer = 0

        For Each objDataRow In objDataset.Tables("query").Rows
            Dim objlabel As Label
            objlabel = New Label
            frmSupportCaseEdit.tabDetail.Tabs(6).TabPage.Controls.Add(objlabel)
            objlabel.Name = "lbl" & objDataRow("fieldcode").ToString
            objlabel.Top = 30 * intPos
            objlabel.Left = 9

            objlabel.Text = objDataRow("fieldname").ToString
            objlabel.Visible = True
            Select Case objDataRow("fieldtype").ToString
                Case "TEXT"
                    intTextCount = intTextCount + 1
                    Dim objText As TextBox
                    objText = New TextBox
                    frmSupportCaseEdit.tabDetail.Tabs(6).TabPage.Controls.Add(objText)
                    objText.Top = 30 * intPos
                    objText.Left = 160
                    objText.Text = ""
                    objText.Visible = True
                    objText.Width = 300
                    ' The field id in Tag is the key that the load, clear and update routines
                    ' match on.
                    objText.Tag = objDataRow("id").ToString
                    ' CInt throws on a fieldsize that is not a number. In a TextBox, a MaxLength
                    ' of 0 means no set limit, while a negative value throws.
                    objText.MaxLength = CInt(objDataRow("fieldsize").ToString)
                Case "LIST"
                    intListCount = intListCount + 1
                    Dim objCombo As ComboBox
                    objCombo = New ComboBox
                    frmSupportCaseEdit.tabDetail.Tabs(6).TabPage.Controls.Add(objCombo)
                    objCombo.Top = 30 * intPos
                    objCombo.Left = 160
                    objCombo.Text = ""
                    objCombo.Visible = True
                    objCombo.Width = 300
                    objCombo.Tag = objDataRow("id").ToString
                    ' modCustomFields fills the combo from the "supportcase_cusfieldlist" table
                    ' for this field id.
                    modCustomFields.LoadCustomComboValues(objCombo, "supportcase_cusfieldlist", CInt(objDataRow("id").ToString))
                Case "CHECK"
                    intCheckCount = intCheckCount + 1
                    Dim objCheck As CheckBox
                    objCheck = New CheckBox
                    frmSupportCaseEdit.tabDetail.Tabs(6).TabPage.Controls.Add(objCheck)
                    objCheck.Top = 30 * intPos
                    objCheck.Left = 160
                    objCheck.Text = ""
                    objCheck.Visible = True
                    objCheck.Width = 300
                    objCheck.Tag = objDataRow("id").ToString
                Case "DATE"
                    intDateCount = intDateCount + 1
                    Dim objDate As DateTimePicker
                    objDate = New DateTimePicker
                    frmSupportCaseEdit.tabDetail.Tabs(6).TabPage.Controls.Add(objDate)
                    objDate.Top = 30 * intPos
                    objDate.Left = 160
                    objDate.Text = ""
                    objDate.Visible = True
                    objDate.Width = 150
                    objDate.Tag = objDataRow("id").ToString
                    ' fieldformat values 0 and 1 both give a dd/MM/yyyy picker, and 2 gives a time
                    ' picker. Any other number keeps the picker's default format. A value that is
                    ' not a number makes CDbl throw.
                    If CDbl(objDataRow("fieldformat").ToString) = 0 Then
                        objDate.Format = DateTimePickerFormat.Custom
                        objDate.CustomFormat = "dd/MM/yyyy"
                    End If
                    If CDbl(objDataRow("fieldformat").ToString) = 1 Then
                        objDate.Format = DateTimePickerFormat.Custom
                        objDate.CustomFormat = "dd/MM/yyyy"
                    End If
                    If CDbl(objDataRow("fieldformat").ToString) = 2 Then
                        objDate.Format = DateTimePickerFormat.Time
                    End If
            End Select
            intPos = intPos + 1

        Next

        ' Clean up
        objDataset = Nothing
        objDataRow = Nothing

    End Sub

    ''' <summary>
    ''' Builds, without running it, one SQL batch that deletes every saved value for the case and
    ''' then inserts one row per input control on tab 6, with labels skipped. Text values have each
    ''' single quote doubled before quoting. Tag and the case id go in unquoted. For example, case 7
    ''' with one text box tagged 3 holding it's gives "Delete From supportcase_cusfieldval Where
    ''' caseid=7;" followed by "...VALUES (3,'it''s',7);". A tab with no input controls yields only
    ''' the delete.
    ''' </summary>
    Function UpdateSupportCaseCustomFieldsData(ByVal intCaseID As Integer) As String
        Dim objCombo As ComboBox
        Dim strSQL As String
        Dim objCtrl As Control
        Dim intCheck As String
        Dim objCheck As CheckBox

        strSQL = "Delete From supportcase_cusfieldval Where caseid=" & intCaseID & ";"
        For Each objCtrl In frmSupportCaseEdit.tabDetail.Tabs(6).TabPage.Controls
            ' Matching is on the exact runtime type name, so a control of a derived type would be
            ' skipped.
            Select Case objCtrl.GetType().Name
                Case "Label"

                Case "TextBox"
                    strSQL = strSQL & "Insert Into supportcase_cusfieldval (fieldid, itemvalue, caseid) " & _
                                                     "VALUES (" & objCtrl.Tag & ",'" & objCtrl.Text.Replace("'", "''") & "'," & _
                                                     intCaseID & ");"
                Case "ComboBox"
                    objCombo = objCtrl
                    ' Any non-empty Text compares greater than "". In that case the bound
                    ' SelectedValue is stored, not the shown text, and an empty combo stores '0'.
                    If objCtrl.Text > "" Then
                        strSQL = strSQL & "Insert Into supportcase_cusfieldval (fieldid, itemvalue, caseid) " & _
                                                     "VALUES (" & objCtrl.Tag & ",'" & Convert.ToString(objCombo.SelectedValue).Replace("'", "''") & "'," & _
                                                     intCaseID & ");"
                    Else
                        strSQL = strSQL & "Insert Into supportcase_cusfieldval (fieldid, itemvalue, caseid) " & _
                                                  "VALUES (" & objCtrl.Tag & ", '0'," & _
                                                  intCaseID & ");"
                    End If

                Case "CheckBox"
                    objCheck = objCtrl
                    If objCheck.Checked = True Then
                        ' intCheck is a String, so the stored value is the text '1' or '0'.
                        intCheck = 1
                    Else
                        intCheck = 0
                    End If
                    strSQL = strSQL & "Insert Into supportcase_cusfieldval (fieldid, itemvalue, caseid) " & _
                                                     "VALUES (" & objCtrl.Tag & ",'" & intCheck & "'," & _
                                                     intCaseID & ");"
                ' The picker's displayed Text is stored, so the saved value follows the format
                ' that was set when the control was created, such as dd/MM/yyyy.
                Case "DateTimePicker"
                    strSQL = strSQL & "Insert Into supportcase_cusfieldval (fieldid, itemvalue, caseid) " & _
                                                     "VALUES (" & objCtrl.Tag & ",'" & objCtrl.Text.Replace("'", "''") & "'," & _
                                                     intCaseID & ");"

            End Select
        Next

        Return strSQL

    End Function

    ''' <summary>
    ''' Resets every custom field first, so fields with no saved row show the cleared defaults.
    ''' Then, for each saved value, it scans all controls on tab 6 and sets those whose Tag text
    ''' equals the row's fieldid. Any exception stops the remaining rows, is logged, and leaves the
    ''' fields set so far in place.
    ''' </summary>
    Sub LoadSupportCaseCustomFieldsData(ByVal intCaseID As Integer)
        Dim objDataSet As DataSet
        Dim objDataRow As DataRow

        Dim objCombo As ComboBox
        Dim objCtrl As Control
        Dim objCheck As CheckBox
        Dim objText As TextBox
        Dim objDateTimePicker As DateTimePicker

        ClearSupportCaseCustomFieldsData()


        Try
            Dim strSQL As String
            strSQL = "Select * From supportcase_cusfieldval Where caseid=" & intCaseID
            objDataSet = frmMain.AdminCustom.QueryDB(strSQL)
            For Each objDataRow In objDataSet.Tables("query").Rows
                For Each objCtrl In frmSupportCaseEdit.tabDetail.Tabs(6).TabPage.Controls

                    Select Case objCtrl.GetType().Name
                        Case "Label"

                        Case "TextBox"

                            objText = objCtrl
                            If objDataRow("fieldid").ToString = objText.Tag Then
                                objText.Text = objDataRow("itemvalue").ToString
                            End If

                        Case "ComboBox"
                            objCombo = objCtrl
                            If objDataRow("fieldid").ToString = objCombo.Tag Then
                                objCombo.SelectedValue = objDataRow("itemvalue").ToString
                            End If

                        Case "CheckBox"

                            objCheck = objCtrl
                            If objDataRow("fieldid").ToString = objCheck.Tag Then
                                ' An itemvalue of 1 checks the box and any other number clears it.
                                ' Text that is not a number throws, which ends up in the Catch
                                ' below.
                                If CDbl(objDataRow("itemvalue").ToString) = 1 Then
                                    objCheck.Checked = True
                                Else
                                    objCheck.Checked = False
                                End If
                            End If

                        Case "DateTimePicker"

                            objDateTimePicker = objCtrl
                            If objDataRow("fieldid").ToString = objDateTimePicker.Tag Then
                                ' Parsing the stored text into the picker is left to
                                ' LoadCustomFieldDate.
                                LoadCustomFieldDate(objDateTimePicker, objDataRow("itemvalue").ToString)
                            End If

                    End Select

                Next
            Next
            ' Clean up
            objDataSet = Nothing
            objDataRow = Nothing

        Catch ex As Exception
            ' Clean up
            objDataSet = Nothing
            objDataRow = Nothing
            frmMain.AdminCustom.AddLog(1, "LoadSupportCaseCustomFieldsData: " & ex.Message, 0, frmMain.intCurrentUserID)
        End Try

    End Sub

    ''' <summary>
    ''' Puts every input on tab 6 back to its default. Text boxes are emptied, combos get
    ''' SelectedValue "0" (the same value UpdateSupportCaseCustomFieldsData stores for an empty
    ''' combo), check boxes are unchecked and date pickers are set to today.
    ''' </summary>
    Sub ClearSupportCaseCustomFieldsData()
        Dim objCombo As ComboBox
        Dim objCtrl As Control
        Dim objCheck As CheckBox
        Dim objText As TextBox
        Dim objDateTimePicker As DateTimePicker

        For Each objCtrl In frmSupportCaseEdit.tabDetail.Tabs(6).TabPage.Controls

            Select Case objCtrl.GetType().Name
                Case "Label"

                Case "TextBox"

                    objText = objCtrl
                    objText.Text = ""

                Case "ComboBox"
                    objCombo = objCtrl
                    objCombo.SelectedValue = "0"


                Case "CheckBox"

                    objCheck = objCtrl
                    objCheck.Checked = False


                Case "DateTimePicker"

                    objDateTimePicker = objCtrl

                    objDateTimePicker.Value = Today

            End Select
        Next

    End Sub

    ''' <summary>
    ''' Looks up a status name by id over the full status list. The loop does not stop at a match,
    ''' so a repeated id returns the last name, and an id that is not found returns "".
    ''' </summary>
    Function ReturnSupportStatus(ByVal intStatusID As Integer) As String
        Dim objDataSet As DataSet
        Dim objDataRow As DataRow
        Dim strResult As String = ""

        objDataSet = frmMain.CustomerService.ListSupportCasesStatus("")

        For Each objDataRow In objDataSet.Tables("scstatus").Rows
            If objDataRow("id") = intStatusID Then
                strResult = objDataRow("statusname").ToString
            End If
        Next

        ' Clean up
        objDataSet = Nothing
        objDataRow = Nothing

        Return strResult

    End Function

    ''' <summary>
    ''' Lists the accounts linked to one case. The ispartner value 1 shows as "Partner" and any
    ''' other number as "Account". An empty or non-numeric ispartner makes CDbl throw. Grouping is
    ''' left to CreateAccountsListViewGroups after the items are added.
    ''' </summary>
    Sub SupportCaseAccountsListRefresh(ByVal objListView As ListView, ByVal strGroupBy As String, ByVal intCaseID As Integer)
        Dim objDataSet As DataSet
        Dim objDataRow As DataRow
        Dim objListItem As ListViewItem


        objDataSet = frmMain.CustomerService.ListAccountsForCase(intCaseID)
        objListView.Items.Clear()
        objListView.Visible = False
        For Each objDataRow In objDataSet.Tables("accounts").Rows
            objListItem = objListView.Items.Add(objDataRow("id").ToString)
            objListItem.SubItems.Add(objDataRow("customername").ToString)
            objListItem.SubItems.Add(objDataRow("phone").ToString)
            objListItem.SubItems.Add(objDataRow("fax").ToString)
            objListItem.SubItems.Add(objDataRow("email").ToString)
            objListItem.SubItems.Add(objDataRow("country").ToString)
            If CDbl(objDataRow("ispartner").ToString) = 1 Then
                objListItem.SubItems.Add("Partner")
            Else
                objListItem.SubItems.Add("Account")
            End If
            objListItem.SubItems.Add(objDataRow("datecreated").ToString)
        Next
        objListView.Visible = True
        ' Clean up
        objDataSet = Nothing
        objDataRow = Nothing
        CreateAccountsListViewGroups(objListView, strGroupBy)
    End Sub

    ''' <summary>
    ''' Lists the contacts linked to one case in the column order company, title, first name, last
    ''' name, phone, email and date created. The date branches both add the raw text. Grouping runs
    ''' after the items are added.
    ''' </summary>
    Sub SupportCaseContactsListRefresh(ByVal objListView As ListView, ByVal strGroupBy As String, ByVal intCaseID As Integer)
        Dim objDataSet As DataSet
        Dim objDataRow As DataRow

        Dim objListItem As ListViewItem


        objDataSet = frmMain.CustomerService.ListContactsForCase(intCaseID)
        objListView.Items.Clear()
        objListView.Visible = False
        For Each objDataRow In objDataSet.Tables("contacts").Rows
            objListItem = objListView.Items.Add(objDataRow("id").ToString)
            objListItem.SubItems.Add(objDataRow("company").ToString)
            objListItem.SubItems.Add(objDataRow("contacttitle").ToString)
            objListItem.SubItems.Add(objDataRow("firstname").ToString)
            objListItem.SubItems.Add(objDataRow("lastname").ToString)
            objListItem.SubItems.Add(objDataRow("phone").ToString)
            objListItem.SubItems.Add(objDataRow("email").ToString)
            If objDataRow("datecreated").ToString = "" Then
                objListItem.SubItems.Add(objDataRow("datecreated").ToString)
            Else
                objListItem.SubItems.Add(objDataRow("datecreated").ToString)
            End If
        Next
        objListView.Visible = True
        ' Clean up
        objDataSet = Nothing
        objDataRow = Nothing
        CreateContactsListViewGroups(objListView, strGroupBy)
    End Sub

    ''' <summary>
    ''' Lists the knowledge-base entries linked to one case: product id, name, number, title, url
    ''' and date created. It then calls the same grouping routine that the contact list uses.
    ''' </summary>
    Sub SupportCaseKBListRefresh(ByVal objListView As ListView, ByVal strGroupBy As String, ByVal intCaseID As Integer)

        Dim objDataSet As DataSet
        Dim objDataRow As DataRow

        Dim objListItem As ListViewItem


        objDataSet = frmMain.CustomerService.ListKBsForCase(intCaseID)
        objListView.Items.Clear()
        objListView.Visible = False
        For Each objDataRow In objDataSet.Tables("kb").Rows
            objListItem = objListView.Items.Add(objDataRow("id").ToString)
            objListItem.SubItems.Add(objDataRow("productid").ToString)
            objListItem.SubItems.Add(objDataRow("name").ToString)
            objListItem.SubItems.Add(objDataRow("kb_num").ToString)
            objListItem.SubItems.Add(objDataRow("title").ToString)
            objListItem.SubItems.Add(objDataRow("url").ToString)
            If objDataRow("datecreated").ToString = "" Then
                objListItem.SubItems.Add(objDataRow("datecreated").ToString)
            Else
                objListItem.SubItems.Add(objDataRow("datecreated").ToString)
            End If
        Next
        objListView.Visible = True
        ' Clean up
        objDataSet = Nothing
        objDataRow = Nothing
        CreateContactsListViewGroups(objListView, strGroupBy)
    End Sub


End Module
