''' <summary>
''' Fills the administration screens' combo boxes and list views, and opens their edit forms already
''' loaded with one record. Each routine asks frmMain.AdminCustom for a DataSet and reads one table
''' from it by name. List routines copy its rows into ListView items or into a small id/value
''' DataTable bound to a combo box. Edit routines work on each form's shared default instance: they
''' dock it inside frmMain when frmMain.intEditViewMDI is 1, show it, and hand it the caller's list
''' view, filter or table name. Then they copy the record's columns into its controls.
''' AdminFolderQueryRefresh and ListSearchResults also look up user, status and product names, or
''' drive a status-bar progress bar.
''' </summary>
Module modAdminCustom

    ' COUNTRIES
#Region "Countries"

    ''' <summary>
    ''' Gives the combo the country names as its text and the country ids as its SelectedValue. The
    ''' source is the "countries" table, fetched with an empty filter. If that table is not in the
    ''' DataSet, Tables returns Nothing and the loop fails.
    ''' </summary>
    Public Sub ListCountries(ByVal cboBox As System.Windows.Forms.ComboBox)
        Dim objCountriesDataSet As DataSet
        Dim objCountriesRow, objCountriesDetailsRow As DataRow
        
        ' Columns added by name alone default to String, so even the blank row's id 0 is stored
        ' and later read back as the text "0".
        Dim objCountriesTable As New System.Data.DataTable
        objCountriesTable.Columns.Add("id")
        objCountriesTable.Columns.Add("value")

        objCountriesDataSet = frmMain.AdminCustom.ListCountries("")

        cboBox.Items.Clear()
        ' The combo stays hidden while its source is rebuilt and is shown again only after
        ' binding.
        cboBox.Visible = False

        ' A blank first entry with id 0 and a single-space label comes before every real country,
        ' so the combo can show no choice.
        objCountriesRow = objCountriesTable.NewRow()
        objCountriesRow("id") = 0
        objCountriesRow("value") = " "
        objCountriesTable.Rows.Add(objCountriesRow)

        ' Rows are copied in the order the DataSet returns them; nothing here sorts them.
        For Each objCountriesDetailsRow In objCountriesDataSet.Tables("countries").Rows
            objCountriesRow = objCountriesTable.NewRow()
            objCountriesRow("id") = objCountriesDetailsRow("id").ToString
            objCountriesRow("value") = objCountriesDetailsRow("country_name").ToString
            objCountriesTable.Rows.Add(objCountriesRow)
        Next
        ' Binding replaces the item list. DisplayMember and ValueMember name the two columns built
        ' above, so SelectedValue returns the id column.
        cboBox.DataSource = objCountriesTable
        cboBox.DisplayMember = "value"
        cboBox.ValueMember = "id"

        cboBox.Visible = True

        objCountriesDataSet = Nothing
        objCountriesTable = Nothing
        objCountriesRow = Nothing

    End Sub

    ''' <summary>
    ''' Clears the list, then adds one item per country that matches strFilter: the id as item text,
    ''' then the name, then an active flag. Because it clears first, calling it again after an edit
    ''' replaces rows instead of appending them.
    ''' </summary>
    Public Sub CountriesListRefresh(ByVal objListView As System.Windows.Forms.ListView, ByVal strFilter As String)
        Dim objCountriesDataSet As DataSet
        Dim objCountriesRow As DataRow
        Dim objCountriesDetailsRow As System.Windows.Forms.ListViewItem


        objCountriesDataSet = frmMain.AdminCustom.ListCountries(strFilter)

        objListView.Items.Clear()
        objListView.Visible = False
        For Each objCountriesRow In objCountriesDataSet.Tables("countries").Rows
            objCountriesDetailsRow = objListView.Items.Add(objCountriesRow("id").ToString)
            objCountriesDetailsRow.SubItems.Add(objCountriesRow("country_name").ToString)
            ' Only the text "1" shows Yes. A 0, any other value, or a DBNull (whose ToString is
            ' empty) shows No.
            If objCountriesRow("isactive").ToString = "1" Then
                objCountriesDetailsRow.SubItems.Add("Yes")
            Else
                objCountriesDetailsRow.SubItems.Add("No")
            End If
        Next
        objListView.Visible = True

        objCountriesDataSet = Nothing
        objCountriesRow = Nothing

    End Sub

    ''' <summary>
    ''' Opens the country edit form and fills it with the record for intCountryID. The form is shown
    ''' and focused before its fields are set. It keeps the caller's list view and filter in its own
    ''' fields, so it holds the list and the filter that list was drawn with.
    ''' </summary>
    Public Sub LoadCountryForEdit(ByVal intCountryID As Integer, ByVal objListView As System.Windows.Forms.ListView, ByVal strFilter As String)
        Dim objCountryDataSet As DataSet
        Dim objCountryRow As DataRow

        ' Only the value 1 docks the form as a child window inside frmMain; any other value leaves
        ' MdiParent as it was.
        If frmMain.intEditViewMDI = 1 Then
            frmAdminCountriesEdit.MdiParent = frmMain
        End If

        frmAdminCountriesEdit.Show()
        frmAdminCountriesEdit.Focus()
        frmAdminCountriesEdit.objCountriesListView = objListView
        frmAdminCountriesEdit.strCountriesEditFilter = strFilter

        ' Reads the "country" table. If it returns several rows, the last row's values stay in the
        ' controls. If it returns none, the controls keep whatever the shared form instance held
        ' before.
        objCountryDataSet = frmMain.AdminCustom.GetCountryForEdit(intCountryID)
        For Each objCountryRow In objCountryDataSet.Tables("country").Rows
            ' The record id is kept in the form's Tag as text.
            frmAdminCountriesEdit.Tag = objCountryRow("id").ToString
            frmAdminCountriesEdit.txtName.Text = objCountryRow("country_name").ToString
            ' Comparing the text with the number 1 makes VB convert the text to a number, so "1"
            ' checks the box and "0" clears it.
            If objCountryRow("isactive").ToString = 1 Then
                frmAdminCountriesEdit.chkActive.Checked = True
            Else
                frmAdminCountriesEdit.chkActive.Checked = False
            End If
        Next
        objCountryDataSet = Nothing
        objCountryRow = Nothing
    End Sub

#End Region

    ' CURRENCY
#Region "Currency"

    ''' <summary>
    ''' Works like ListCountries: it builds the same id/value binding with a blank first entry whose
    ''' id is 0. Its rows come from the "currency" table, with currency_name as the label.
    ''' </summary>
    Public Sub ListCurrency(ByVal cboBox As System.Windows.Forms.ComboBox)
        Dim objCurrencyDataSet As DataSet
        Dim objCurrencyRow, objCurrencyDetailsRow As DataRow
       
        Dim objCurrencyTable As New System.Data.DataTable
        objCurrencyTable.Columns.Add("id")
        objCurrencyTable.Columns.Add("value")

        objCurrencyDataSet = frmMain.AdminCustom.ListCurrency("")

        cboBox.Items.Clear()
        cboBox.Visible = False

        objCurrencyRow = objCurrencyTable.NewRow()
        objCurrencyRow("id") = 0
        objCurrencyRow("value") = " "
        objCurrencyTable.Rows.Add(objCurrencyRow)

        ' Each currency row becomes one id/label pair, in the order of the DataSet.
        For Each objCurrencyDetailsRow In objCurrencyDataSet.Tables("currency").Rows
            objCurrencyRow = objCurrencyTable.NewRow()
            objCurrencyRow("id") = objCurrencyDetailsRow("id").ToString
            objCurrencyRow("value") = objCurrencyDetailsRow("currency_name").ToString
            objCurrencyTable.Rows.Add(objCurrencyRow)
        Next
        cboBox.DataSource = objCurrencyTable
        cboBox.DisplayMember = "value"
        cboBox.ValueMember = "id"

        cboBox.Visible = True

        objCurrencyDataSet = Nothing
        objCurrencyTable = Nothing
        objCurrencyRow = Nothing

    End Sub

    ''' <summary>
    ''' Clears and refills the list with one item per currency that matches strFilter. Each item
    ''' holds the id, then currency_name, then Yes or No for isactive.
    ''' </summary>
    Public Sub CurrencyListRefresh(ByVal objListView As System.Windows.Forms.ListView, ByVal strFilter As String)
        Dim objCurrencyDataSet As DataSet
        Dim objCurrencyRow As DataRow
        Dim objCurrencyDetailsRow As System.Windows.Forms.ListViewItem


        objCurrencyDataSet = frmMain.AdminCustom.ListCurrency(strFilter)

        objListView.Items.Clear()
        objListView.Visible = False
        For Each objCurrencyRow In objCurrencyDataSet.Tables("currency").Rows
            objCurrencyDetailsRow = objListView.Items.Add(objCurrencyRow("id").ToString)
            objCurrencyDetailsRow.SubItems.Add(objCurrencyRow("currency_name").ToString)
            ' Text "1" gives Yes; "0", any other value or an empty DBNull text gives No.
            If objCurrencyRow("isactive").ToString = "1" Then
                objCurrencyDetailsRow.SubItems.Add("Yes")
            Else
                objCurrencyDetailsRow.SubItems.Add("No")
            End If
        Next
        objListView.Visible = True

        objCurrencyDataSet = Nothing
        objCurrencyRow = Nothing

    End Sub

    ''' <summary>
    ''' Opens the currency edit form in the same way as the country form. It docks the form when
    ''' intEditViewMDI is 1, shows it, then hands over the list view and filter. Finally it copies
    ''' the "currency" row for intCurrencyID into the name box and active check box.
    ''' </summary>
    Public Sub LoadCurrencyForEdit(ByVal intCurrencyID As Integer, ByVal objListView As System.Windows.Forms.ListView, ByVal strFilter As String)
        Dim objCurrencyDataSet As DataSet
        Dim objCurrencyRow As DataRow

        If frmMain.intEditViewMDI = 1 Then
            frmAdminCurrencyEdit.MdiParent = frmMain
        End If

        frmAdminCurrencyEdit.Show()
        frmAdminCurrencyEdit.Focus()
        frmAdminCurrencyEdit.objCurrencyListView = objListView
        frmAdminCurrencyEdit.strCurrencyEditFilter = strFilter

        ' With no matching row, the form stays open with its earlier contents; with several rows,
        ' the last one wins.
        objCurrencyDataSet = frmMain.AdminCustom.GetCurrencyForEdit(intCurrencyID)
        For Each objCurrencyRow In objCurrencyDataSet.Tables("currency").Rows
            frmAdminCurrencyEdit.Tag = objCurrencyRow("id").ToString
            frmAdminCurrencyEdit.txtName.Text = objCurrencyRow("currency_name").ToString
            ' A numeric comparison: the text "1" checks the box, "0" clears it.
            If objCurrencyRow("isactive").ToString = 1 Then
                frmAdminCurrencyEdit.chkActive.Checked = True
            Else
                frmAdminCurrencyEdit.chkActive.Checked = False
            End If
        Next
        objCurrencyDataSet = Nothing
        objCurrencyRow = Nothing
    End Sub

#End Region

    ' ATTACHMENT CATEGORY
#Region "Attachments"
    ''' <summary>
    ''' Clears and refills the list with the attachments of one item (intItemID) in the table
    ''' strDBTable. It reads columns by position, not by name, so the returned "attachment" table
    ''' must keep its column order.
    ''' </summary>
    Public Sub ListAttachments(ByVal strDBTable As String, ByVal intItemID As Integer, ByVal objListView As System.Windows.Forms.ListView)
        Dim objAttachDataSet As DataSet
        Dim objAttachRow As DataRow
        Dim objAttachDetailsRow As System.Windows.Forms.ListViewItem

        objAttachDataSet = frmMain.AdminCustom.ListAttachments(strDBTable, intItemID)

        objListView.Items.Clear()
        objListView.Visible = False
        For Each objAttachRow In objAttachDataSet.Tables("attachment").Rows
            ' The item text is column 0, the id, as LoadAttachmentForEdit also uses it. The
            ' sub-items come in this order: column 5 (description), column 3 (category), column 1
            ' (file name), then column 2.
            objAttachDetailsRow = objListView.Items.Add(objAttachRow(0).ToString)
            objAttachDetailsRow.SubItems.Add(objAttachRow(5).ToString)
            objAttachDetailsRow.SubItems.Add(objAttachRow(3).ToString)
            objAttachDetailsRow.SubItems.Add(objAttachRow(1).ToString)
            objAttachDetailsRow.SubItems.Add(objAttachRow(2).ToString)
        Next
        objListView.Visible = True

        objAttachDataSet = Nothing
        objAttachRow = Nothing
    End Sub

    ''' <summary>
    ''' Opens the attachment edit form for an existing attachment. First it locks the file controls
    ''' and hands the form the list view, table name and parent item id. Then it shows the form and
    ''' copies the record into it. Unlike the other edit routines, it does not dock the form in
    ''' frmMain.
    ''' </summary>
    Public Sub LoadAttachmentForEdit(ByVal intAttachmentID As Integer, ByVal intAttachItemID As Integer, ByVal strDBTable As String, ByVal objListView As System.Windows.Forms.ListView, ByVal strFilter As String)
        Dim objAttachDataSet As DataSet
        Dim objAttachRow As DataRow

        ' For an existing attachment, the file name box becomes read-only and the open-file button
        ' is disabled, so the stored file name can't be changed from this form.
        frmAttachEdit.txtFileName.ReadOnly = True
        frmAttachEdit.cmdOpenFile.Enabled = False

        frmAttachEdit.objAttachEditListView = objListView
        frmAttachEdit.strAttachDBTable = strDBTable
        frmAttachEdit.intAttachItemID = intAttachItemID
        frmAttachEdit.Show()
        frmAttachEdit.Focus()

        ' GetAttachmentForEdit needs both the table and the attachment id. The positions read
        ' below match ListAttachments: 0 is the id, 3 the category, 5 the description and 1 the
        ' file name.
        objAttachDataSet = frmMain.AdminCustom.GetAttachmentForEdit(strDBTable, intAttachmentID)
        For Each objAttachRow In objAttachDataSet.Tables("attachment").Rows
            frmAttachEdit.Tag = objAttachRow(0).ToString
            ' The category is set through Text, not SelectedValue, because the category combo has
            ' only a display column.
            frmAttachEdit.cboCategory.Text = objAttachRow(3).ToString
            frmAttachEdit.txtDescription.Text = objAttachRow(5).ToString
            frmAttachEdit.txtFileName.Text = objAttachRow(1).ToString
        Next
        objAttachDataSet = Nothing
        objAttachRow = Nothing
    End Sub

    ''' <summary>
    ''' Binds the category combo to a single-column table of category names taken from the
    ''' "attachcat" table for strTableName. Unlike the country and currency combos, it adds no blank
    ''' first entry and sets no ValueMember.
    ''' </summary>
    Public Sub ListAttachmentCategories(ByVal strTableName As String, ByVal cboBox As System.Windows.Forms.ComboBox)
        Dim objAttachCatCBODataSet As DataSet
        Dim objAttachCatCBORow As DataRow
        Dim objAttachCatCBODetailsRow As DataRow

        Dim objAttachCatCBOTable As New System.Data.DataTable
        objAttachCatCBOTable.Columns.Add("value")

        objAttachCatCBODataSet = frmMain.AdminCustom.ListAttachmentCategory(strTableName)

        cboBox.Items.Clear()
        cboBox.Visible = False

        ' The name is taken from column 0 by position, so the first column of the returned table
        ' must hold the category.
        For Each objAttachCatCBODetailsRow In objAttachCatCBODataSet.Tables("attachcat").Rows
            objAttachCatCBORow = objAttachCatCBOTable.NewRow()
            objAttachCatCBORow("value") = objAttachCatCBODetailsRow(0).ToString
            objAttachCatCBOTable.Rows.Add(objAttachCatCBORow)
        Next
        cboBox.DataSource = objAttachCatCBOTable
        cboBox.DisplayMember = "value"
        cboBox.Visible = True

        objAttachCatCBODataSet = Nothing
        objAttachCatCBOTable = Nothing
        objAttachCatCBORow = Nothing
    End Sub
#End Region

    ' EMAIL TEMPLATES
#Region "Email Templates"

    ''' <summary>
    ''' Clears and refills the template list. Each item holds id, name, description, subject, body,
    ''' then a public or private label. The label is worked out from the userid column, and a
    ''' missing or unreadable userid counts as public.
    ''' </summary>
    Public Sub EMailTemplateListRefresh(ByVal objListView As System.Windows.Forms.ListView, ByVal strFilter As String)
        Dim objMailTemplateDataSet As DataSet
        Dim objMailTemplateRow As DataRow
        Dim objMailTemplateDetailsRow As System.Windows.Forms.ListViewItem

        objMailTemplateDataSet = frmMain.AdminCustom.ListEMailTemplates(strFilter)

        objListView.Items.Clear()
        objListView.Visible = False
        For Each objMailTemplateRow In objMailTemplateDataSet.Tables("templates").Rows
            objMailTemplateDetailsRow = objListView.Items.Add(objMailTemplateRow("id").ToString)
            objMailTemplateDetailsRow.SubItems.Add(objMailTemplateRow("templatename").ToString)
            objMailTemplateDetailsRow.SubItems.Add(objMailTemplateRow("templatedescription").ToString)
            objMailTemplateDetailsRow.SubItems.Add(objMailTemplateRow("mailsubject").ToString)
            objMailTemplateDetailsRow.SubItems.Add(objMailTemplateRow("mailbody").ToString)
            ' The Try is there for userid values that can't be compared with 0. A DBNull makes the
            ' comparison throw, and the Catch then shows Public Template.
            Try
                ' A userid of 0 shows Public Template; any other number shows Private User
                ' Template. For example, userid 12 gives Private User Template.
                If objMailTemplateRow("userid") = 0 Then
                    objMailTemplateDetailsRow.SubItems.Add("Public Template")
                Else
                    objMailTemplateDetailsRow.SubItems.Add("Private User Template")
                End If
            Catch ex As Exception
                objMailTemplateDetailsRow.SubItems.Add("Public Template")
            End Try
        Next
        objListView.Visible = True
        objMailTemplateDataSet = Nothing
        objMailTemplateRow = Nothing

    End Sub

    ''' <summary>
    ''' Opens the template edit form: it docks the form when intEditViewMDI is 1, shows it, and
    ''' hands it the list view and filter. It then copies the "mailtemplate" row for intTemplateID
    ''' into the name, description, subject, body and owner controls.
    ''' </summary>
    Public Sub EMailTemplateForEdit(ByVal intTemplateID As Integer, ByVal objListView As System.Windows.Forms.ListView, ByVal strFilter As String)

        Dim objMailTemplateDataSet As DataSet
        Dim objMailTemplateRow As DataRow

        If frmMain.intEditViewMDI = 1 Then
            frmAdminEMailTemplateEdit.MdiParent = frmMain
        End If

        frmAdminEMailTemplateEdit.Show()
        frmAdminEMailTemplateEdit.Focus()
        frmAdminEMailTemplateEdit.objMailTemplateListView = objListView
        frmAdminEMailTemplateEdit.strMailTemplateFilter = strFilter

        objMailTemplateDataSet = frmMain.AdminCustom.GetEMailTemplateForEdit(intTemplateID)
        For Each objMailTemplateRow In objMailTemplateDataSet.Tables("mailtemplate").Rows
            frmAdminEMailTemplateEdit.Tag = objMailTemplateRow("id").ToString
            frmAdminEMailTemplateEdit.txtName.Text = objMailTemplateRow("templatename").ToString
            frmAdminEMailTemplateEdit.txtDescription.Text = objMailTemplateRow("templatedescription").ToString
            frmAdminEMailTemplateEdit.txtSubject.Text = objMailTemplateRow("mailsubject").ToString
            frmAdminEMailTemplateEdit.txtBody.Text = objMailTemplateRow("mailbody").ToString
            ' The owner is selected by value: the userid text must match a value in
            ' cboTemplateUser's bound list, for example "0" for a public template if that list
            ' holds a 0 entry.
            frmAdminEMailTemplateEdit.cboTemplateUser.SelectedValue = objMailTemplateRow("userid").ToString
        Next
        objMailTemplateDataSet = Nothing
        objMailTemplateRow = Nothing
    End Sub

#End Region

    ' LIST VALUES
#Region "List Values"

    ''' <summary>
    ''' An empty table name returns at once and leaves the list exactly as it was, without clearing
    ''' it.
    ''' </summary>
    Public Sub ListValuesListRefresh(ByVal objListView As System.Windows.Forms.ListView, ByVal strDBTable As String)
        If strDBTable = "" Then
            Exit Sub
        End If

        Dim objListValuesDataSet As DataSet
        Dim objListValuesRow As DataRow
        Dim objListValuesDetailsRow As System.Windows.Forms.ListViewItem

        ' Asks for the list values stored in strDBTable, which come back in a table named
        ' "listvalues".
        objListValuesDataSet = frmMain.AdminCustom.ListLisValues(strDBTable)

        objListView.Items.Clear()
        objListView.Visible = False
        For Each objListValuesRow In objListValuesDataSet.Tables("listvalues").Rows
            objListValuesDetailsRow = objListView.Items.Add(objListValuesRow("id").ToString)
            ' The value text is read from column 1 by position, between the named id and
            ' ordervalue columns. The returned table must therefore keep the value in its second
            ' column.
            objListValuesDetailsRow.SubItems.Add(objListValuesRow(1).ToString)
            objListValuesDetailsRow.SubItems.Add(objListValuesRow("ordervalue").ToString)
        Next
        objListView.Visible = True

        objListValuesDataSet = Nothing
        objListValuesRow = Nothing

    End Sub

    ''' <summary>
    ''' Opens the list-value edit form for one entry of strDBTable. Unlike the country form, it
    ''' hands over the item id, table name and list view before the form is shown, and only then
    ''' loads the record.
    ''' </summary>
    Public Sub LoadListValueForEdit(ByVal intItemID As Integer, ByVal objListView As System.Windows.Forms.ListView, ByVal strDBTable As String)
        Dim objListValueDataSet As DataSet
        Dim objListValueRow As DataRow

        If frmMain.intEditViewMDI = 1 Then
            frmAdminListValuesEdit.MdiParent = frmMain
        End If

        frmAdminListValuesEdit.intEditListItemID = intItemID
        frmAdminListValuesEdit.Tag = intItemID
        frmAdminListValuesEdit.strEditListItemDBTable = strDBTable
        frmAdminListValuesEdit.objListValuesListView = objListView

        frmAdminListValuesEdit.Show()
        frmAdminListValuesEdit.Focus()

        ' GetListValueEdit takes the table name as well as the id. The value column is again read
        ' by position 1, as in ListValuesListRefresh.
        objListValueDataSet = frmMain.AdminCustom.GetListValueEdit(strDBTable, intItemID)
        For Each objListValueRow In objListValueDataSet.Tables("listvalue").Rows
            frmAdminListValuesEdit.Tag = objListValueRow("id").ToString
            frmAdminListValuesEdit.txtValue.Text = objListValueRow(1).ToString
            frmAdminListValuesEdit.txtOrderValue.Text = objListValueRow("ordervalue").ToString
        Next
        objListValueDataSet = Nothing
        objListValueRow = Nothing
    End Sub

#End Region

    ' SEARCH
#Region "Search"

    ''' <summary>
    ''' Runs the query text through AdminCustom.ListSearch and lists unique result rows, with the
    ''' status bar's first panel acting as a progress bar. Results over 1000 rows need the user's
    ''' confirmation first.
    ''' </summary>
    Public Sub ListSearchResults(ByVal strSQLQuery As String, ByVal objListView As System.Windows.Forms.ListView, ByVal objStatusBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar)
        Dim objSearchResultsDataSet As DataSet
        Dim objSearchResultsRow As DataRow
        Dim objSearchResultsDetailsRow As System.Windows.Forms.ListViewItem

        Dim intSearchCounter As Integer
        Dim intDupCounter As Integer
        Dim intCounter As Integer

        ' strSQLQuery is passed to ListSearch exactly as the caller built it; nothing here changes
        ' or checks it.
        objSearchResultsDataSet = frmMain.AdminCustom.ListSearch(strSQLQuery)

        objListView.Items.Clear()
        objListView.Visible = False
        ' BeginUpdate holds back list redrawing until the matching EndUpdate. Both the early exit
        ' and the normal end must call EndUpdate.
        objListView.BeginUpdate()

        objStatusBar.Panels.Item(0).ProgressBarInfo.Minimum = 0
        ' The progress maximum is the raw row count, duplicates included, because the counter
        ' below also advances for skipped rows.
        objStatusBar.Panels.Item(0).ProgressBarInfo.Maximum = objSearchResultsDataSet.Tables("searchresults").Rows.Count

        If (objSearchResultsDataSet.Tables("searchresults").Rows.Count > 1000) Then
            ' Answering No restores the list's visibility and drawing and leaves it empty, since
            ' it was already cleared above. Answering Yes, or having 1000 rows or fewer, goes on
            ' to fill the list.
            If (MsgBox("The returned records total " & objSearchResultsDataSet.Tables("searchresults").Rows.Count & ", Do you really want to continue..?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Continue Search...") = MsgBoxResult.No) Then
                objListView.EndUpdate()
                objListView.Visible = True
                objSearchResultsDataSet = Nothing
                objSearchResultsRow = Nothing
                Exit Sub
            End If
        End If

        For Each objSearchResultsRow In objSearchResultsDataSet.Tables("searchresults").Rows
            ' Before adding a row, the loop scans every item already in the list for the same
            ' first-column text. Each row therefore costs a pass over the items added so far.
            For intCounter = 0 To objListView.Items.Count - 1 Step 1
                If objListView.Items.Item(intCounter).Text = objSearchResultsRow(0).ToString Then
                    intDupCounter = 1
                    Exit For
                Else
                    intDupCounter = 0
                End If
            Next

            ' Only rows whose first column is not yet listed are added. For example, ids 5, 7, 5
            ' give two items, 5 and 7, and the second 5 is dropped.
            If intDupCounter = 0 Then
                objSearchResultsDetailsRow = objListView.Items.Add(objSearchResultsRow(0).ToString)
                objSearchResultsDetailsRow.SubItems.Add(objSearchResultsRow(1).ToString)
                objSearchResultsDetailsRow.SubItems.Add(objSearchResultsRow(2).ToString)
                ' The fourth column always holds the fixed text "Double Click".
                objSearchResultsDetailsRow.SubItems.Add("Double Click")
            End If
            ' The flag is reset for each row, so a duplicate found for one row doesn't suppress
            ' the next.
            intDupCounter = 0

            ' The counter counts every row, added or skipped, so with ids 5, 7, 5 the bar ends at
            ' 3 of 3 and matches the maximum.
            intSearchCounter = intSearchCounter + 1
            objStatusBar.Panels.Item(0).ProgressBarInfo.Value = intSearchCounter
            ' The status bar is redrawn after every row so that progress shows while the list
            ' itself is not redrawing.
            objStatusBar.Refresh()
        Next
        objListView.EndUpdate()
        objListView.Visible = True

        objSearchResultsDataSet = Nothing
        objSearchResultsRow = Nothing
    End Sub

#End Region

    ' CUSTOM FIELDS
#Region "Custom Fields"

    ''' <summary>
    ''' An empty table name returns without touching the list. Otherwise the list shows the custom
    ''' fields defined for strDBTable: id, field name and field type.
    ''' </summary>
    Public Sub ListCustomFieldsRefresh(ByVal objListView As System.Windows.Forms.ListView, ByVal strDBTable As String)
        If strDBTable = "" Then
            Exit Sub
        End If

        Dim objCustomFieldsDataSet As DataSet
        Dim objCustomFieldsRow As DataRow
        Dim objCustomFieldsDetailsRow As System.Windows.Forms.ListViewItem

        objCustomFieldsDataSet = frmMain.AdminCustom.ListCustomFields(strDBTable)

        objListView.Items.Clear()
        objListView.Visible = False
        For Each objCustomFieldsRow In objCustomFieldsDataSet.Tables("customfields").Rows
            objCustomFieldsDetailsRow = objListView.Items.Add(objCustomFieldsRow("id").ToString)
            objCustomFieldsDetailsRow.SubItems.Add(objCustomFieldsRow("fieldname").ToString)
            objCustomFieldsDetailsRow.SubItems.Add(objCustomFieldsRow("fieldtype").ToString)
        Next
        objListView.Visible = True

        objCustomFieldsDataSet = Nothing
        objCustomFieldsRow = Nothing

    End Sub

    ''' <summary>
    ''' Opens the custom-field edit form for one field of strDBTable. It hands over the id, table
    ''' name and list view before showing the form, then copies the "customfield" row into the
    ''' label, code, type, size and order boxes.
    ''' </summary>
    Public Sub LoadCustomFieldForEdit(ByVal intItemID As Integer, ByVal objListView As System.Windows.Forms.ListView, ByVal strDBTable As String)
        Dim objCustomFieldDataSet As DataSet
        Dim objCustomFieldRow As DataRow

        If frmMain.intEditViewMDI = 1 Then
            frmAdminCustomFieldsEdit.MdiParent = frmMain
        End If

        frmAdminCustomFieldsEdit.Tag = intItemID
        frmAdminCustomFieldsEdit.strEditCustomFieldDBTable = strDBTable
        frmAdminCustomFieldsEdit.objCustomFieldListView = objListView

        frmAdminCustomFieldsEdit.Show()
        frmAdminCustomFieldsEdit.Focus()

        objCustomFieldDataSet = frmMain.AdminCustom.GetCustomFieldEdit(strDBTable, intItemID)
        For Each objCustomFieldRow In objCustomFieldDataSet.Tables("customfield").Rows
            ' The numeric id set in Tag before Show is replaced here by the row's id as text.
            frmAdminCustomFieldsEdit.Tag = objCustomFieldRow("id").ToString
            frmAdminCustomFieldsEdit.txtFieldLabel.Text = objCustomFieldRow("fieldname").ToString
            frmAdminCustomFieldsEdit.txtFieldCode.Text = objCustomFieldRow("fieldcode").ToString
            ' The field type is put in by text, so it appears as stored even if the combo's own
            ' list spells it differently.
            frmAdminCustomFieldsEdit.cboFieldType.Text = objCustomFieldRow("fieldtype").ToString
            frmAdminCustomFieldsEdit.txtTextLenght.Text = objCustomFieldRow("fieldsize").ToString
            frmAdminCustomFieldsEdit.txtOrder.Text = objCustomFieldRow("ordervalue").ToString

            ' A fieldformat of "1" shows DATE and "2" shows TIME. Any other value leaves
            ' cboDateFormat unchanged from before.
            If objCustomFieldRow("fieldformat").ToString = "1" Then
                frmAdminCustomFieldsEdit.cboDateFormat.Text = "DATE"
            End If

            If objCustomFieldRow("fieldformat").ToString = "2" Then
                frmAdminCustomFieldsEdit.cboDateFormat.Text = "TIME"
            End If

        Next
        objCustomFieldDataSet = Nothing
        objCustomFieldRow = Nothing

    End Sub

    ''' <summary>
    ''' For an Integer, Nothing is 0, so both an empty table name and a field id of 0 return without
    ''' touching the list. Or evaluates both tests either way.
    ''' </summary>
    Public Sub ListCustomFieldListValueRefresh(ByVal objListView As System.Windows.Forms.ListView, ByVal strDBTable As String, ByVal intFieldID As Integer)
        If strDBTable = "" Or intFieldID = Nothing Then
            Exit Sub
        End If

        Dim objCustomFieldsListValuesDataSet As DataSet
        Dim objCustomFieldsListValuesRow As DataRow
        Dim objCustomFieldsListValuesDetailsRow As System.Windows.Forms.ListViewItem

        ' Reads the choices stored for one custom field, intFieldID, and lists each one's id and
        ' listvalue text.
        objCustomFieldsListValuesDataSet = frmMain.AdminCustom.ListCustomFieldListValues(strDBTable, intFieldID)

        objListView.Items.Clear()
        objListView.Visible = False
        For Each objCustomFieldsListValuesRow In objCustomFieldsListValuesDataSet.Tables("customfieldlistvalues").Rows
            objCustomFieldsListValuesDetailsRow = objListView.Items.Add(objCustomFieldsListValuesRow("id").ToString)
            objCustomFieldsListValuesDetailsRow.SubItems.Add(objCustomFieldsListValuesRow("listvalue").ToString)
        Next
        objListView.Visible = True

        objCustomFieldsListValuesDataSet = Nothing
        objCustomFieldsListValuesRow = Nothing
    End Sub

    ''' <summary>
    ''' Opens the edit form for one list value of a custom field. The value's own id goes into Tag.
    ''' The owning custom field's id goes into intEditCustomFieldListItemID, so the two ids must not
    ''' be swapped by callers.
    ''' </summary>
    Public Sub LoadCustomFieldListValueForEdit(ByVal intItemID As Integer, ByVal intCustomFieldID As Integer, ByVal objListView As System.Windows.Forms.ListView, ByVal strDBTable As String)
        Dim objCustomFieldListValueDataSet As DataSet
        Dim objCustomFieldListValueRow As DataRow

        If frmMain.intEditViewMDI = 1 Then
            frmAdminCustomFieldsListValuesEdit.MdiParent = frmMain
        End If

        frmAdminCustomFieldsListValuesEdit.intEditCustomFieldListItemID = intCustomFieldID
        frmAdminCustomFieldsListValuesEdit.Tag = intItemID
        frmAdminCustomFieldsListValuesEdit.strEditCustomFieldListItemDBTable = strDBTable
        frmAdminCustomFieldsListValuesEdit.objCustomFieldListValuesListView = objListView

        frmAdminCustomFieldsListValuesEdit.Show()
        frmAdminCustomFieldsListValuesEdit.Focus()

        objCustomFieldListValueDataSet = frmMain.AdminCustom.GetCustomFieldListValueEdit(strDBTable, intItemID)
        ' The record comes back in a table named "customfield", the same name the custom-field
        ' edit uses, not "customfieldlistvalues".
        For Each objCustomFieldListValueRow In objCustomFieldListValueDataSet.Tables("customfield").Rows
            frmAdminCustomFieldsListValuesEdit.Tag = objCustomFieldListValueRow("id").ToString
            frmAdminCustomFieldsListValuesEdit.txtValue.Text = objCustomFieldListValueRow("listvalue").ToString
            frmAdminCustomFieldsListValuesEdit.txtOrderValue.Text = objCustomFieldListValueRow("ordervalue").ToString
        Next
        objCustomFieldListValueDataSet = Nothing
        objCustomFieldListValueRow = Nothing
    End Sub

#End Region

    ' ADMIN FOLDERS
#Region "Admin Folders"

    ''' <summary>
    ''' An empty table name returns early. Otherwise the list shows each folder of strDBTable with
    ''' its id, name, public or private owner, and order value.
    ''' </summary>
    Public Sub AdminFolderListRefresh(ByVal objListView As System.Windows.Forms.ListView, ByVal strDBTable As String)
        If strDBTable = "" Then
            Exit Sub
        End If

        Dim objAdminFolderDataSet As DataSet
        Dim objAdminFolderRow As DataRow
        Dim objAdminFolderDetailRow As System.Windows.Forms.ListViewItem

        objAdminFolderDataSet = frmMain.AdminCustom.ListAdminFolders(strDBTable)

        objListView.Items.Clear()
        objListView.Visible = False
        For Each objAdminFolderRow In objAdminFolderDataSet.Tables("adminfolders").Rows
            objAdminFolderDetailRow = objListView.Items.Add(objAdminFolderRow("id").ToString)
            objAdminFolderDetailRow.SubItems.Add(objAdminFolderRow("foldername").ToString)
            ' A userid of 0 means Public Folder; any other number, for example 4, means Private
            ' User Folder.
            If objAdminFolderRow("userid") = 0 Then
                objAdminFolderDetailRow.SubItems.Add("Public Folder")
            Else
                objAdminFolderDetailRow.SubItems.Add("Private User Folder")
            End If
            objAdminFolderDetailRow.SubItems.Add(objAdminFolderRow("ordervalue").ToString)

        Next
        objListView.Visible = True

        objAdminFolderDataSet = Nothing
        objAdminFolderRow = Nothing


    End Sub

    ''' <summary>
    ''' Opens the folder edit form for one folder of strDBTable and fills in its name, order, owner
    ''' and custom-query settings. It then fills the form's restriction list through
    ''' AdminFolderQueryRefresh, so the form shows the folder together with its restrictions.
    ''' </summary>
    Public Sub LoadAdminFolderForEdit(ByVal intFolderID As Integer, ByVal objListView As System.Windows.Forms.ListView, ByVal strDBTable As String)

        Dim objAdminFolderDataSet As DataSet
        Dim objAdminFolderRow As DataRow

        If frmMain.intEditViewMDI = 1 Then
            frmAdminFoldersEdit.MdiParent = frmMain
        End If

        ' Both Tag and intEditFolderItemID receive the folder id before the form is shown. Tag is
        ' later replaced by the row's id as text.
        frmAdminFoldersEdit.Tag = intFolderID


        frmAdminFoldersEdit.intEditFolderItemID = intFolderID
        frmAdminFoldersEdit.strFolderItemDBTable = strDBTable
        frmAdminFoldersEdit.objFoldersListView = objListView

        frmAdminFoldersEdit.Show()
        frmAdminFoldersEdit.Focus()

        objAdminFolderDataSet = frmMain.AdminCustom.GetAdminFolderEdit(strDBTable, intFolderID)
        For Each objAdminFolderRow In objAdminFolderDataSet.Tables("adminfolder").Rows
            frmAdminFoldersEdit.Tag = objAdminFolderRow("id").ToString
            frmAdminFoldersEdit.txtFolderName.Text = objAdminFolderRow("foldername").ToString
            frmAdminFoldersEdit.txtOrderValue.Text = objAdminFolderRow("ordervalue").ToString
            ' The owner is chosen by matching the userid text against the values in cboFolderUser.
            frmAdminFoldersEdit.cboFolderUser.SelectedValue = objAdminFolderRow("userid").ToString


            ' Only "1" checks the custom-query box. The query text is still loaded below whatever
            ' the flag is.
            If objAdminFolderRow("usecustomquery").ToString = "1" Then
                frmAdminFoldersEdit.chkCustomQuery.Checked = True
            Else
                frmAdminFoldersEdit.chkCustomQuery.Checked = False
            End If

            frmAdminFoldersEdit.txtCustomQuery.Text = objAdminFolderRow("query").ToString

            ' The row's id is converted to the Integer parameter and the folder's table name is
            ' passed on. This call fills the form's own lvwRestrictions list, not the list the
            ' caller passed in.
            AdminFolderQueryRefresh(objAdminFolderRow("id"), strDBTable, frmAdminFoldersEdit.lvwRestrictions)
        Next
        objAdminFolderDataSet = Nothing
        objAdminFolderRow = Nothing

    End Sub

    ''' <summary>
    ''' Lists the restrictions of one folder. Each row shows the restriction id, a readable field
    ''' label, the operator, a readable value, and the and/or joiner. Empty table names and folder
    ''' id 0 both return without clearing the list.
    ''' </summary>
    Public Sub AdminFolderQueryRefresh(ByVal intFolderID As Integer, ByVal strDBTable As String, ByVal objListView As System.Windows.Forms.ListView)
        If strDBTable = "" Then
            Exit Sub
        End If
        If intFolderID = 0 Then
            Exit Sub
        End If

        Dim objAdminFolderRestDataSet As DataSet
        Dim objAdminFolderRestRow As DataRow
        Dim objAdminFolderRestDetailRow As System.Windows.Forms.ListViewItem
        Dim strFieldName As String
        Dim strValueArray As String()
        Dim strFPart As String

        objAdminFolderRestDataSet = frmMain.AdminCustom.ListAdminFoldersRest(intFolderID, strDBTable)

        objListView.Items.Clear()
        objListView.Visible = False
        For Each objAdminFolderRestRow In objAdminFolderRestDataSet.Tables("adminfoldersrest").Rows
            objAdminFolderRestDetailRow = objListView.Items.Add(objAdminFolderRestRow("id").ToString)

            ' For these three folder tables, fieldname is stored as table and column joined by a
            ' dot, and the part after the first dot is kept. For example, "leads.assignedto"
            ' becomes "assignedto". A name without a dot has no element 1, so indexing it throws.
            If strDBTable = "leads_folders" Then
                strFieldName = objAdminFolderRestRow("fieldname").ToString
                strValueArray = strFieldName.Split(".")
                strFieldName = strValueArray(1)
            End If

            If strDBTable = "oppertunities_folders" Then
                strFieldName = objAdminFolderRestRow("fieldname").ToString
                strValueArray = strFieldName.Split(".")
                strFieldName = strValueArray(1)
            End If

            If strDBTable = "supportcase_folders" Then
                strFieldName = objAdminFolderRestRow("fieldname").ToString
                strValueArray = strFieldName.Split(".")
                strFieldName = strValueArray(1)
            End If

            ' Turns each known column name into a label and its stored restvalue into display
            ' text. User ids go through modUsers.ReturnUsername, for example for assignedto,
            ' createdby and foundby. Product ids go through modProducts.ReturnProductname.
            Select Case strFieldName
                Case "assignedto"
                    strFieldName = "Assigned To"
                    strFPart = modUsers.ReturnUsername(objAdminFolderRestRow("restvalue"))
                Case "country"
                    strFieldName = "Country"
                    strFPart = objAdminFolderRestRow("restvalue").ToString
                Case "datecreated"
                    strFieldName = "Date Created"
                    strFPart = objAdminFolderRestRow("restvalue").ToString
                Case "createdby"
                    strFieldName = "Created By"
                    strFPart = modUsers.ReturnUsername(objAdminFolderRestRow("restvalue"))
                Case "qualifiedby"
                    strFieldName = "Qualified By"
                    strFPart = modUsers.ReturnUsername(objAdminFolderRestRow("restvalue"))
                Case "statusid"
                    strFieldName = "Status"
                    ' The status lookup depends on the folder table: opportunity folders use
                    ' modSales.ReturnOppStatus, and support case folders use
                    ' modCustomerServices.ReturnSupportStatus.
                    If strDBTable = "oppertunities_folders" Then
                        strFPart = modSales.ReturnOppStatus(objAdminFolderRestRow("restvalue"))
                    End If
                    If strDBTable = "supportcase_folders" Then
                        strFPart = modCustomerServices.ReturnSupportStatus(objAdminFolderRestRow("restvalue"))
                    End If
                Case "dealranking"
                    strFieldName = "Deal Ranking"
                    strFPart = objAdminFolderRestRow("restvalue").ToString
                Case "dealvalue"
                    strFieldName = "Deal Value"
                    strFPart = objAdminFolderRestRow("restvalue").ToString
                ' The won, lost and suspended flags compare the text numerically: "1" shows Yes
                ' and "0" shows No.
                Case "stwon"
                    strFieldName = "Won"
                    If objAdminFolderRestRow("restvalue").ToString = 1 Then
                        strFPart = "Yes"
                    End If
                    If objAdminFolderRestRow("restvalue").ToString = 0 Then
                        strFPart = "No"
                    End If
                Case "stlost"
                    strFieldName = "Lost"
                    If objAdminFolderRestRow("restvalue").ToString = 1 Then
                        strFPart = "Yes"
                    End If
                    If objAdminFolderRestRow("restvalue").ToString = 0 Then
                        strFPart = "No"
                    End If
                Case "stsusp"
                    strFieldName = "Suspended"
                    If objAdminFolderRestRow("restvalue").ToString = 1 Then
                        strFPart = "Yes"
                    End If
                    If objAdminFolderRestRow("restvalue").ToString = 0 Then
                        strFPart = "No"
                    End If
                Case "new"
                    strFieldName = "New"
                    ' For the new flag, "1" shows New and "0" shows Current.
                    If objAdminFolderRestRow("restvalue").ToString = 1 Then
                        strFPart = "New"
                    End If
                    If objAdminFolderRestRow("restvalue").ToString = 0 Then
                        strFPart = "Current"
                    End If
                Case "foundby"
                    strFieldName = "Found by"
                    strFPart = modUsers.ReturnUsername(objAdminFolderRestRow("restvalue"))
                Case "productid"
                    strFieldName = "Product"
                    strFPart = modProducts.ReturnProductname(objAdminFolderRestRow("restvalue"))
                ' Any other column keeps its raw name as the label and its raw restvalue as the
                ' value.
                Case Else
                    strFPart = objAdminFolderRestRow("restvalue").ToString
            End Select

            ' The sub-items follow the item id in this order: label, operatortype, value text,
            ' andorvalue.
            objAdminFolderRestDetailRow.SubItems.Add(strFieldName)
            objAdminFolderRestDetailRow.SubItems.Add(objAdminFolderRestRow("operatortype").ToString)
            objAdminFolderRestDetailRow.SubItems.Add(strFPart)
            objAdminFolderRestDetailRow.SubItems.Add(objAdminFolderRestRow("andorvalue").ToString)

        Next
        objListView.Visible = True

        objAdminFolderRestDataSet = Nothing
        objAdminFolderRestRow = Nothing
    End Sub

    ''' <summary>
    ''' Opens the restriction edit form for restriction intRestID of folder intFolderID. It hands
    ''' the form the table name, the restriction list view and a user combo, shows it, then sets the
    ''' restriction combo and value combo from the stored row.
    ''' </summary>
    Public Sub LoadAdminFolderRestForEdit(ByVal intRestID As Integer, ByVal intFolderID As Integer, ByVal objListView As System.Windows.Forms.ListView, ByVal strDBTable As String, ByVal objUserCombo As System.Windows.Forms.ComboBox)
        Dim objAdminFolderRestDataSet As DataSet
        Dim objAdminFolderRestRow As DataRow
        Dim strFieldName As String
        Dim strValueArray As String()

        If frmMain.intEditViewMDI = 1 Then
            frmAdminFoldersRestrictions.MdiParent = frmMain
        End If

        frmAdminFoldersRestrictions.Tag = intRestID
        frmAdminFoldersRestrictions.intEditFolderItemID = intFolderID
        frmAdminFoldersRestrictions.strFolderItemDBTable = strDBTable
        frmAdminFoldersRestrictions.objRestListView = objListView
        frmAdminFoldersRestrictions.objRestUserCombo = objUserCombo

        frmAdminFoldersRestrictions.Show()
        frmAdminFoldersRestrictions.Focus()

        objAdminFolderRestDataSet = frmMain.AdminCustom.GetAdminFolderRestEdit(strDBTable, intRestID)
        For Each objAdminFolderRestRow In objAdminFolderRestDataSet.Tables("adminfolderrest").Rows
            frmAdminFoldersRestrictions.Tag = objAdminFolderRestRow("id").ToString

            strFieldName = objAdminFolderRestRow("fieldname").ToString
            ' The fieldname is split on the dot whatever strDBTable is, so every stored name must
            ' contain one. For example, "oppertunities.statusid" selects the Status case.
            strValueArray = strFieldName.Split(".")

            ' The restriction combo is always set by its label text. The value is set by Text for
            ' dates, flags and unknown columns, and by SelectedValue for id-based columns, where
            ' the stored text must match one of cboValue's values.
            Select Case strValueArray(1)
                Case "datecreated"
                    frmAdminFoldersRestrictions.cboRestriction.Text = "Date Created"
                    frmAdminFoldersRestrictions.cboValue.Text = objAdminFolderRestRow("restvalue").ToString
                Case "assignedto"
                    frmAdminFoldersRestrictions.cboRestriction.Text = "Assigned To"
                    frmAdminFoldersRestrictions.cboValue.SelectedValue = objAdminFolderRestRow("restvalue").ToString
                Case "createdby"
                    frmAdminFoldersRestrictions.cboRestriction.Text = "Created By"
                    frmAdminFoldersRestrictions.cboValue.SelectedValue = objAdminFolderRestRow("restvalue").ToString
                Case "qualifiedby"
                    frmAdminFoldersRestrictions.cboRestriction.Text = "Qualified by"
                    frmAdminFoldersRestrictions.cboValue.SelectedValue = objAdminFolderRestRow("restvalue").ToString
                Case "statusid"
                    frmAdminFoldersRestrictions.cboRestriction.Text = "Status"
                    frmAdminFoldersRestrictions.cboValue.SelectedValue = objAdminFolderRestRow("restvalue").ToString
                Case "stwon"
                    frmAdminFoldersRestrictions.cboRestriction.Text = "Won"
                    ' Text "1" shows Yes and "0" shows No, the same mapping
                    ' AdminFolderQueryRefresh uses for these flags.
                    If objAdminFolderRestRow("restvalue").ToString = 1 Then
                        frmAdminFoldersRestrictions.cboValue.Text = "Yes"
                    End If
                    If objAdminFolderRestRow("restvalue").ToString = 0 Then
                        frmAdminFoldersRestrictions.cboValue.Text = "No"
                    End If
                Case "stlost"
                    frmAdminFoldersRestrictions.cboRestriction.Text = "Lost"
                    If objAdminFolderRestRow("restvalue").ToString = 1 Then
                        frmAdminFoldersRestrictions.cboValue.Text = "Yes"
                    End If
                    If objAdminFolderRestRow("restvalue").ToString = 0 Then
                        frmAdminFoldersRestrictions.cboValue.Text = "No"
                    End If
                Case "stsusp"
                    frmAdminFoldersRestrictions.cboRestriction.Text = "Suspended"
                    If objAdminFolderRestRow("restvalue").ToString = 1 Then
                        frmAdminFoldersRestrictions.cboValue.Text = "Yes"
                    End If
                    If objAdminFolderRestRow("restvalue").ToString = 0 Then
                        frmAdminFoldersRestrictions.cboValue.Text = "No"
                    End If
                Case "new"
                    frmAdminFoldersRestrictions.cboRestriction.Text = "New"
                    If objAdminFolderRestRow("restvalue").ToString = 1 Then
                        frmAdminFoldersRestrictions.cboValue.Text = "New"
                    End If
                    If objAdminFolderRestRow("restvalue").ToString = 0 Then
                        frmAdminFoldersRestrictions.cboValue.Text = "Current"
                    End If
                Case "foundby"
                    frmAdminFoldersRestrictions.cboRestriction.Text = "Found by"
                    frmAdminFoldersRestrictions.cboValue.SelectedValue = objAdminFolderRestRow("restvalue").ToString
                Case "productid"
                    frmAdminFoldersRestrictions.cboRestriction.Text = "Product"
                    frmAdminFoldersRestrictions.cboValue.SelectedValue = objAdminFolderRestRow("restvalue").ToString
                Case "dealranking"
                    frmAdminFoldersRestrictions.cboRestriction.Text = "Deal Ranking"
                    frmAdminFoldersRestrictions.cboValue.SelectedValue = objAdminFolderRestRow("restvalue").ToString
                Case "dealvalue"
                    frmAdminFoldersRestrictions.cboRestriction.Text = "Deal Value"
                    frmAdminFoldersRestrictions.cboValue.SelectedValue = objAdminFolderRestRow("restvalue").ToString
                ' An unknown column puts its raw name in the restriction combo and its raw value
                ' in the value combo.
                Case Else
                    frmAdminFoldersRestrictions.cboRestriction.Text = strValueArray(1).ToString
                    frmAdminFoldersRestrictions.cboValue.Text = objAdminFolderRestRow("restvalue").ToString
            End Select
        Next
        objAdminFolderRestDataSet = Nothing
        objAdminFolderRestRow = Nothing
    End Sub

#End Region

    ' VARIOUS
#Region "Various"
    ''' <summary>
    ''' Sets three combos to the current local time on a 12-hour clock, with hour, minute and AM/PM
    ''' filled in. For example, 14:05 gives hour "2", minute "5" and PM. Minutes are written without
    ''' a leading zero.
    ''' </summary>
    Public Sub LoadTimeDropDown(ByVal objHour As System.Windows.Forms.ComboBox, ByVal objMin As System.Windows.Forms.ComboBox, ByVal objAMPM As System.Windows.Forms.ComboBox)
        Select Case System.DateTime.Now.Hour
            ' Hour is an Integer, and each string case is converted to a number for the
            ' comparison, so "13" matches 13.
            Case "13"
                objHour.Text = "1"
                objMin.Text = System.DateTime.Now.Minute
                objAMPM.Text = "PM"
            Case "14"
                objHour.Text = "2"
                objMin.Text = System.DateTime.Now.Minute
                objAMPM.Text = "PM"
            Case "15"
                objHour.Text = "3"
                objMin.Text = System.DateTime.Now.Minute
                objAMPM.Text = "PM"
            Case "16"
                objHour.Text = "4"
                objMin.Text = System.DateTime.Now.Minute
                objAMPM.Text = "PM"
            Case "17"
                objHour.Text = "5"
                objMin.Text = System.DateTime.Now.Minute
                objAMPM.Text = "PM"
            Case "18"
                objHour.Text = "6"
                objMin.Text = System.DateTime.Now.Minute
                objAMPM.Text = "PM"
            Case "19"
                objHour.Text = "7"
                objMin.Text = System.DateTime.Now.Minute
                objAMPM.Text = "PM"
            Case "20"
                objHour.Text = "8"
                objMin.Text = System.DateTime.Now.Minute
                objAMPM.Text = "PM"
            Case "21"
                objHour.Text = "9"
                objMin.Text = System.DateTime.Now.Minute
                objAMPM.Text = "PM"
            Case "22"
                objHour.Text = "10"
                objMin.Text = System.DateTime.Now.Minute
                objAMPM.Text = "PM"
            Case "23"
                objHour.Text = "11"
                objMin.Text = System.DateTime.Now.Minute
                objAMPM.Text = "PM"
            ' "00" converts to 0, so the midnight hour shows as 12 AM.
            Case "00"
                objHour.Text = "12"
                objMin.Text = System.DateTime.Now.Minute
                objAMPM.Text = "AM"
            ' The noon hour shows as 12 PM, while hours 13 to 23 are reduced by 12.
            Case "12"
                objHour.Text = "12"
                objMin.Text = System.DateTime.Now.Minute
                objAMPM.Text = "PM"
            ' The remaining hours, 1 to 11, are shown as they are, with AM.
            Case Else
                objHour.Text = System.DateTime.Now.Hour
                objMin.Text = System.DateTime.Now.Minute
                objAMPM.Text = "AM"
        End Select
    End Sub

    ''' <summary>
    ''' Writes the list's total and selected counts into two labels. For example, 12 items with 3
    ''' selected show "12 Item(s)" and "3 Selected Item(s)". An empty list, or any exception while
    ''' reading it, shows zero in both.
    ''' </summary>
    Public Sub StatusBarUpdate(ByVal objListView As System.Windows.Forms.ListView, ByVal objLabelAll As System.Windows.Forms.Label, ByVal objLabelSelected As System.Windows.Forms.Label)

        Try
            If objListView.Items.Count > 0 Then
                objLabelAll.Text = objListView.Items.Count & " Item(s)"
                objLabelSelected.Text = objListView.SelectedItems.Count & " Selected Item(s)"
            Else
                objLabelAll.Text = "0 Item(s)"
                objLabelSelected.Text = "0 Selected Item(s)"
            End If
        Catch ex As Exception
            objLabelAll.Text = "0 Item(s)"
            objLabelSelected.Text = "0 Selected Item(s)"
        End Try
    End Sub

    ''' <summary>
    ''' Adds up the items of the activities and to-do lists and writes the same total into both
    ''' labels. For example, 4 activities and 6 to-dos show "10 Item(s)" and "10 Selected Item(s)".
    ''' Any exception leaves both labels unchanged.
    ''' </summary>
    Public Sub ActCalStatusBarUpdate(ByVal objActListView As System.Windows.Forms.ListView, ByVal objToDoListView As System.Windows.Forms.ListView, ByVal objLabelAll As System.Windows.Forms.Label, ByVal objLabelSelected As System.Windows.Forms.Label)
        Try
            Dim intActivitiesCount, intToDoCount, intTotal As Integer

            If objActListView.Items.Count > 0 Then
                intActivitiesCount = objActListView.Items.Count
            Else
                intActivitiesCount = 0
            End If

            If objToDoListView.Items.Count > 0 Then
                intToDoCount = objToDoListView.Items.Count
            Else
                intToDoCount = 0
            End If

            intTotal = intActivitiesCount + intToDoCount

            objLabelAll.Text = intTotal & " Item(s)"
            objLabelSelected.Text = intTotal & " Selected Item(s)"

        Catch ex As Exception
            ' generic error handler
        End Try
    End Sub

    ''' <summary>
    ''' An empty table name returns early. Otherwise the list shows the duplicate-check fields of
    ''' strDBTable: id, field heading, and Yes or No for ischeck.
    ''' </summary>
    Public Sub ListDupFieldsRefresh(ByVal objListView As System.Windows.Forms.ListView, ByVal strDBTable As String)
        If strDBTable = "" Then
            Exit Sub
        End If

        Dim objDuplicateFieldDataSet As DataSet
        Dim objDuplicateFieldRow As DataRow
        Dim objDuplicateFieldDetailRow As System.Windows.Forms.ListViewItem

        objDuplicateFieldDataSet = frmMain.AdminCustom.ListDuplicateFields(strDBTable)

        objListView.Items.Clear()
        objListView.Visible = False
        For Each objDuplicateFieldRow In objDuplicateFieldDataSet.Tables("dupfields").Rows
            objDuplicateFieldDetailRow = objListView.Items.Add(objDuplicateFieldRow("id").ToString)
            objDuplicateFieldDetailRow.SubItems.Add(objDuplicateFieldRow("fieldheading").ToString)
            ' The text is compared numerically with 1, so "1" gives Yes and "0" gives No.
            If objDuplicateFieldRow("ischeck").ToString = 1 Then
                objDuplicateFieldDetailRow.SubItems.Add("Yes")
            Else
                objDuplicateFieldDetailRow.SubItems.Add("No")
            End If
        Next
        objListView.Visible = True

        objDuplicateFieldDataSet = Nothing
        objDuplicateFieldRow = Nothing
    End Sub

    ''' <summary>
    ''' Opens the duplicate-field edit form. It hands over the id, table name and list view before
    ''' showing the form, then loads the heading and check flag from the "dupfield" row.
    ''' </summary>
    Public Sub LoadDupFieldForEdit(ByVal intFieldID As Integer, ByVal objListView As System.Windows.Forms.ListView, ByVal strDBTable As String)
        Dim objDupFieldDataSet As DataSet
        Dim objDupFieldRow As DataRow

        If frmMain.intEditViewMDI = 1 Then
            frmAdminDuplicateFieldsEdit.MdiParent = frmMain
        End If

        frmAdminDuplicateFieldsEdit.Tag = intFieldID
        frmAdminDuplicateFieldsEdit.strEditDupFieldDBTable = strDBTable
        frmAdminDuplicateFieldsEdit.objDupFieldListView = objListView

        frmAdminDuplicateFieldsEdit.Show()
        frmAdminDuplicateFieldsEdit.Focus()

        ' Unlike the other edit loads, only the field id is passed here; the table name reaches
        ' the form solely through strEditDupFieldDBTable.
        objDupFieldDataSet = frmMain.AdminCustom.GetDuplicateFieldEdit(intFieldID)
        For Each objDupFieldRow In objDupFieldDataSet.Tables("dupfield").Rows
            frmAdminDuplicateFieldsEdit.Tag = objDupFieldRow("id").ToString
            frmAdminDuplicateFieldsEdit.cboField.Text = objDupFieldRow("fieldheading").ToString
            ' Only the text "1" checks the box; anything else clears it.
            If objDupFieldRow("ischeck").ToString = "1" Then
                frmAdminDuplicateFieldsEdit.chkCheck.Checked = True
            Else
                frmAdminDuplicateFieldsEdit.chkCheck.Checked = False
            End If
        Next
        objDupFieldDataSet = Nothing
        objDupFieldRow = Nothing
    End Sub

    ''' <summary>
    ''' Binds the combo to a fixed list of fields that can be checked for duplicates in strDBTable.
    ''' Each id is "table.column", for example "contacts.email", and each label is the readable
    ''' name. The list is built here rather than read from the database.
    ''' </summary>
    Public Sub ListDupFieldCombo(ByVal strDBTable As String, ByVal objComboBox As System.Windows.Forms.ComboBox)
        Dim objAdminDupFieldsRow As DataRow
        Dim objAdminDupFieldsTable As New System.Data.DataTable
        objAdminDupFieldsTable.Columns.Add("id")
        objAdminDupFieldsTable.Columns.Add("value")

        objComboBox.Items.Clear()
        objComboBox.Visible = False

        objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
        objAdminDupFieldsRow("id") = 0
        objAdminDupFieldsRow("value") = " "

        ' Each known table adds its own fields in a fixed order. A table name not listed here
        ' binds an empty source, leaving the combo with no entries.
        Select Case strDBTable
            Case "todo_list"
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "todo_list.summary"
                objAdminDupFieldsRow("value") = "Summary"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "todo_list.description"
                objAdminDupFieldsRow("value") = "Description"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
            Case "activities"
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "activities.reference"
                objAdminDupFieldsRow("value") = "Reference"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "activities.description"
                objAdminDupFieldsRow("value") = "Description"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
            Case "contacts"
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                ' This entry's label says it covers first name and last name together, and its id
                ' has the same "table.column" form as the rest.
                objAdminDupFieldsRow("id") = "contacts.contacts"
                objAdminDupFieldsRow("value") = "First Name and Last Name"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "contacts.firstname"
                objAdminDupFieldsRow("value") = "First Name"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "contacts.lastname"
                objAdminDupFieldsRow("value") = "Last Name"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "contacts.email"
                objAdminDupFieldsRow("value") = "E-Mail"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "contacts.address"
                objAdminDupFieldsRow("value") = "Address"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "contacts.phone"
                objAdminDupFieldsRow("value") = "Phone"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "contacts.fax"
                objAdminDupFieldsRow("value") = "Fax"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "contacts.mobile"
                objAdminDupFieldsRow("value") = "Mobile"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "contacts.company"
                objAdminDupFieldsRow("value") = "Account"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
            Case "customers"
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "customers.customername"
                objAdminDupFieldsRow("value") = "Account Name"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "customers.customernumber"
                objAdminDupFieldsRow("value") = "Account Number"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "customers.address"
                objAdminDupFieldsRow("value") = "Address"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "customers.email"
                objAdminDupFieldsRow("value") = "E-Mail"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "customers.phone"
                objAdminDupFieldsRow("value") = "Phone"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "customers.fax"
                objAdminDupFieldsRow("value") = "Fax"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "customers.mobile"
                objAdminDupFieldsRow("value") = "Mobile"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
            Case "supportcases"
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "supportcases.summary"
                objAdminDupFieldsRow("value") = "Summary"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
            Case "products"
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "products.name"
                objAdminDupFieldsRow("value") = "Product Name"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "products.description"
                objAdminDupFieldsRow("value") = "Description"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "products.url"
                objAdminDupFieldsRow("value") = "URL"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "products.company"
                objAdminDupFieldsRow("value") = "Company"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                ' The products choice also offers three columns of the products_price table, so an
                ' id's table prefix can differ from strDBTable.
                objAdminDupFieldsRow("id") = "products_price.description"
                objAdminDupFieldsRow("value") = "Item Description"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "products_price.itemprice"
                objAdminDupFieldsRow("value") = "Item Price"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "products_price.salesprice"
                objAdminDupFieldsRow("value") = "Item Sales Price"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
            Case "kb"
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "kb.kb_num"
                objAdminDupFieldsRow("value") = "KB Number"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "kb.title"
                objAdminDupFieldsRow("value") = "Article Title"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "kb.url"
                objAdminDupFieldsRow("value") = "URL"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
            Case "leads"
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "leads.name"
                objAdminDupFieldsRow("value") = "Name"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "leads.requirments"
                objAdminDupFieldsRow("value") = "Requirements"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "leads.contact_name"
                objAdminDupFieldsRow("value") = "Contact Name"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "leads.email"
                objAdminDupFieldsRow("value") = "E-Mail"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "leads.phone"
                objAdminDupFieldsRow("value") = "Phone"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "leads.fax"
                objAdminDupFieldsRow("value") = "Fax"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "leads.mobile"
                objAdminDupFieldsRow("value") = "Mobile"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
            Case "oppertunities"
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "oppertunities.name"
                objAdminDupFieldsRow("value") = "Name"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "oppertunities.requirments"
                objAdminDupFieldsRow("value") = "Requirements"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "oppertunities.contactname"
                objAdminDupFieldsRow("value") = "Contact Name"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "oppertunities.email"
                objAdminDupFieldsRow("value") = "E-Mail"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "oppertunities.phone"
                objAdminDupFieldsRow("value") = "Phone"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "oppertunities.fax"
                objAdminDupFieldsRow("value") = "Fax"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "oppertunities.mobile"
                objAdminDupFieldsRow("value") = "Mobile"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
            Case "reports"
                objAdminDupFieldsRow = objAdminDupFieldsTable.NewRow()
                objAdminDupFieldsRow("id") = "reports.report_title"
                objAdminDupFieldsRow("value") = "Title"
                objAdminDupFieldsTable.Rows.Add(objAdminDupFieldsRow)
        End Select
        ' The id column holds the "table.column" text, so SelectedValue returns that text. For
        ' example, choosing Phone for leads returns "leads.phone".
        objComboBox.DataSource = objAdminDupFieldsTable
        objComboBox.DisplayMember = "value"
        objComboBox.ValueMember = "id"
        objComboBox.Visible = True

        objAdminDupFieldsTable = Nothing
        objAdminDupFieldsRow = Nothing

    End Sub

#End Region

End Module
