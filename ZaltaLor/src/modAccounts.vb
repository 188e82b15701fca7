Imports Infragistics.Win
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabbedMdi
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Win.UltraWinStatusBar
Imports Microsoft.VisualBasic
Imports System.Runtime.Remoting
Imports System.Windows.Forms

''' <summary>
''' Fills the account screens from datasets returned by frmMain's Accounts, AdminCustom and Reports
''' objects. It loads list views, combo boxes and the frmAccountsEdit and frmAccountsProductsEdit
''' forms, builds grouping for the accounts list, and writes HTML reports to the temp path. List
''' refreshes fill items first and then call a grouping routine, which matches group headers against
''' item columns by position. The custom-field routines all share the control set on tab index 8 of
''' frmAccountsEdit.tabDetail, and each control's Tag holds the field id. LoadAccountsCustomFields
''' must create those controls before ClearAccountsCustomFieldsData, LoadAccountsCustomFieldsData or
''' UpdateAccountsCustomFieldsData can find anything to reset, fill or save.
''' </summary>
Module modAccounts
'**************************************************************************************************
'*** Accounts Modules
'**************************************************************************************************
    Public Sub AccountsListRefresh(ByVal objListView As ListView, ByVal strGroupBy As String, ByVal strFilter As String)
        ' The filter text goes to ListAccounts unchanged, and only the table named "accounts" in
        ' the returned set is read.
        Dim ds As DataSet = frmMain.Accounts.ListAccounts(strFilter)
        Dim row As DataRow
        Dim item As ListViewItem

        objListView.Items.Clear()
        ' With a sorter attached, the ListView sorts as items are added. Removing it first keeps
        ' the rows in the order the dataset returns them. The caller must reattach a sorter if the
        ' user had sorted a column.
        objListView.ListViewItemSorter = Nothing ' remove any existing sorter
        ' BeginUpdate and the hidden state hold back repainting while every row is added;
        ' EndUpdate at the end of the loop releases it.
        objListView.BeginUpdate()
        objListView.Visible = False

        ' Each item gets its subitems in a fixed order: id as the item text, then category, name,
        ' phone, fax, email, country, state, zip, type label and creation date.
        ' CreateAccountsListViewGroups compares group headers with SubItems by index (1 for
        ' category, 6 for country), so inserting or reordering columns here changes what those
        ' comparisons read.
        For Each row In ds.Tables("accounts").Rows
            item = objListView.Items.Add(row("id").ToString)
            item.SubItems.Add(row("catname").ToString)
            item.SubItems.Add(row("customername").ToString)
            item.SubItems.Add(row("phone").ToString)
            item.SubItems.Add(row("fax").ToString)
            item.SubItems.Add(row("email").ToString)
            item.SubItems.Add(row("country").ToString)
            item.SubItems.Add(row("state").ToString)
            item.SubItems.Add(row("zipcode").ToString)

            ' The text is compared with the number 1 through late-bound conversion, so the column
            ' must hold numeric text. "1" gives "Partner", and "0" gives "Account". These two
            ' labels are the same literals the Type grouping uses as headers.
            If row("ispartner").ToString = 1 Then
                item.SubItems.Add("Partner")
            Else
                item.SubItems.Add("Account")
            End If

            item.SubItems.Add(row("datecreated").ToString)
        Next

        objListView.EndUpdate()
        objListView.Visible = True

        ds = Nothing
        row = Nothing

        ' Grouping runs last because it walks the items that already exist. Calling it before the
        ' loop would leave the new items unassigned.
        CreateAccountsListViewGroups(objListView, strGroupBy)
    End Sub

    ''' <summary>
    ''' Opens the shared frmAccountsEdit instance and records where it was opened from. It then
    ''' copies one account's stored values into the form's controls.
    ''' </summary>
    Public Sub LoadAccountForEdit(ByVal intAccountID As Integer, ByVal objListView As ListView, ByVal strFilter As String, ByVal strGroupBy As String, ByVal intContactID As Integer, ByVal intCaseID As Integer)
        Dim ds As DataSet
        Dim row As DataRow

        ' The frmMain flags equal to 1 turn on MDI-child hosting and a maximized window; any other
        ' value leaves the form as a standalone window at its normal size.
        If frmMain.intEditViewMDI = 1 Then
            frmAccountsEdit.MdiParent = frmMain
        End If
        If frmMain.intEditViewMAX = 1 Then
            frmAccountsEdit.WindowState = FormWindowState.Maximized
        End If

        ' The form is shown before any field is filled. Its Load therefore runs first, and the
        ' values assigned below replace whatever Load puts in those controls, not the other way
        ' round.
        frmAccountsEdit.Show()
        frmAccountsEdit.Focus()

        ' The caller's list view, filter and grouping are stored on the form next to the contact
        ' and case ids. The form then holds the context of the screen that opened it.
        frmAccountsEdit.objAccountsListView = objListView
        frmAccountsEdit.strAccountsEditFilter = strFilter
        frmAccountsEdit.strAccountEditGroupBy = strGroupBy
        'The contact id is passed by parameter when editing from the contacts edit window
        frmAccountsEdit.intAccContactID = intContactID
        'The case id is passed by parameter when editing from the cases edit window
        frmAccountsEdit.intAccCaseID = intCaseID

        ' Only the table named "account" is read. If several rows come back, each overwrites the
        ' fields and the last one wins. If the id matches no row, the form stays open with its
        ' controls untouched and its Tag unchanged.
        ds = frmMain.Accounts.GetAccountForEdit(intAccountID)
        For Each row In ds.Tables("account").Rows
            ' The form's Tag carries the account id as text for the form's own code to use.
            frmAccountsEdit.Tag = row("id").ToString
            frmAccountsEdit.txtAccountNumber.Text = row("customernumber").ToString

            ' Same late-bound numeric comparison as in the list: "1" checks the box and "0" clears
            ' it.
            If row("isactive").ToString = 1 Then
                frmAccountsEdit.chkActive.Checked = True
            Else
                frmAccountsEdit.chkActive.Checked = False
            End If
            If row("ispartner").ToString = 1 Then
                frmAccountsEdit.chkPartner.Checked = True
            Else
                frmAccountsEdit.chkPartner.Checked = False
            End If

            frmAccountsEdit.txtName.Text = row("customername").ToString
            frmAccountsEdit.txtPhone.Text = row("phone").ToString
            frmAccountsEdit.txtFax.Text = row("fax").ToString
            frmAccountsEdit.txtMobile.Text = row("mobile").ToString
            frmAccountsEdit.txtEMail.Text = row("email").ToString
            frmAccountsEdit.cboCountry.Text = row("country").ToString
            frmAccountsEdit.txtTown.Text = row("town").ToString
            frmAccountsEdit.txtBussAddress.Text = row("address").ToString
            frmAccountsEdit.txtZIPCode.Text = row("zipcode").ToString
            frmAccountsEdit.txtState.Text = row("state").ToString

            frmAccountsEdit.txtShipAddress.Text = row("shipment_address").ToString
            frmAccountsEdit.txtShipZipCode.Text = row("shipment_zipcode").ToString
            frmAccountsEdit.txtShipState.Text = row("shipment_state").ToString

            frmAccountsEdit.txtBussType.Text = row("business_area").ToString
            frmAccountsEdit.txtBussSize.Text = row("business_size").ToString

            ' SelectedValue is given text. If cboCategory was bound by ListAccountsCategories, its
            ' id column is a string column, so text ids compare directly. Id "0" is the blank
            ' first row.
            frmAccountsEdit.cboCategory.SelectedValue = row("catid").ToString
            frmAccountsEdit.cboAssign.SelectedValue = row("assignedto").ToString
        Next

        ds = Nothing
        row = Nothing

    End Sub

    ''' <summary>
    ''' Binds the combo to a new two-column table. The first row is a blank with id 0, followed by
    ''' every non-deleted active account. The first source column becomes the id and the second the
    ''' display text.
    ''' </summary>
    Public Sub ListAccountsCombo(ByVal cboBox As ComboBox)
        Dim newRow As DataRow
        Dim ds As DataSet
        Dim row As DataRow
        ' Columns.Add with only a name creates String columns. The 0 written to the blank row is
        ' therefore stored as "0", and every id from the dataset is stored as text too.
        Dim cboSource = New DataTable()

        cboSource.Columns.Add("id")
        cboSource.Columns.Add("value")

        ' The where clause is passed as literal text, so only rows with deleted=0 and isactive=1
        ' reach the combo.
        ds = frmMain.Accounts.ListAccountsCombo(" where deleted=0 and isactive=1")

        cboBox.Items.Clear()
        ' The combo stays hidden while its source is swapped and is shown again after
        ' DisplayMember and ValueMember are set.
        cboBox.Visible = False

        newRow = cboSource.NewRow
        ' The blank row lets the user pick "no account". Its value member is "0" and its display
        ' text is a single space.
        newRow.Item("id") = 0
        newRow.Item("value") = " "
        cboSource.Rows.Add(newRow)

        For Each row In ds.Tables("accounts").Rows
            newRow = cboSource.NewRow
            ' Values are read by column position, not by name. The query behind ListAccountsCombo
            ' must return the id first and the display text second.
            newRow.Item("id") = row.Item(0).ToString
            newRow.Item("value") = row.Item(1).ToString
            cboSource.Rows.Add(newRow)
        Next

        cboBox.DataSource = cboSource
        cboBox.DisplayMember = "value"
        cboBox.ValueMember = "id"

        cboBox.Visible = True

        ds = Nothing
        cboSource = Nothing
        newRow = Nothing
    End Sub

    ''' <summary>
    ''' Lists the activities linked to one account, with a Yes/No column for completion. Unlike the
    ''' other list refreshes here, it applies no grouping afterwards.
    ''' </summary>
    Public Sub AccountActivitiesListRefresh(ByVal objListView As ListView, ByVal intAccountID As Integer)
        Dim ds As DataSet = frmMain.Accounts.ListActivitiesForAccount(intAccountID)
        Dim row As DataRow
        Dim item As ListViewItem

        objListView.Items.Clear()
        objListView.Visible = False

        ' Items hold id, type, reference, description, due date, completed flag, assigned users
        ' and creation date, in that order.
        For Each row In ds.Tables("activities").Rows
            item = objListView.Items.Add(row("id").ToString)
            item.SubItems.Add(row("typename").ToString)
            item.SubItems.Add(row("reference").ToString)
            item.SubItems.Add(row("description").ToString)
            If row(3).ToString = "" Then
                item.SubItems.Add(row("datedue").ToString)
            Else
                item.SubItems.Add(row("datedue").ToString)
            End If
            ' Late-bound numeric comparison: "1" shows "Yes", and any other number shows "No".
            If row("completed").ToString = 1 Then
                item.SubItems.Add("Yes")
            Else
                item.SubItems.Add("No")
            End If
            item.SubItems.Add(row("usernames").ToString)
            If row("datecreated").ToString = "" Then
                item.SubItems.Add(row("datecreated").ToString)
            Else
                item.SubItems.Add(row("datecreated").ToString)
            End If
        Next

        objListView.Visible = True

        ds = Nothing
        row = Nothing
    End Sub

    ''' <summary>
    ''' Rebuilds the ListView's groups and places each item into the group whose header equals the
    ''' text in a chosen column. An empty strGroupBy clears all groups, and the ListView then shows
    ''' its items without grouping. A value other than the three cases clears the groups and adds
    ''' none.
    ''' </summary>
    Public Sub CreateAccountsListViewGroups(ByVal objListView As ListView, ByVal strGroupBy As String)
        Dim ds As DataSet
        Dim group As ListViewGroup
        Dim row As DataRow
        Dim i As Integer, j As Integer
        Dim t As Integer, y As Integer

        If strGroupBy = "" Then
            'No Group
            objListView.Groups.Clear()
        Else
            objListView.Visible = False
            ' Groups are removed before new ones are added, so repeated calls do not pile up
            ' duplicate headers.
            objListView.Groups.Clear()

            Select Case strGroupBy
                Case "Country"
                    'Load all countries
                    ds = frmMain.AdminCustom.ListCountries(" where isactive=1")
                    For Each row In ds.Tables("countries").Rows
                        ' The group header is the second column of each country row, and
                        ' ListViewGroup.ToString returns that header for the comparison below.
                        group = New ListViewGroup(row.Item(1).ToString)
                        objListView.Groups.Add(group)
                    Next
                    ' Nested scan of items against groups. For example, an item whose SubItems(6)
                    ' reads "Spain", checked against groups [France, Spain], matches at i=1 and is
                    ' moved into that group. The inner loop does not stop at a match, so when two
                    ' groups share a header, the later one wins.
                    For j = 0 To objListView.Items.Count - 1
                        For i = 0 To objListView.Groups.Count - 1
                            If objListView.Items.Item(j).SubItems(6).Text = objListView.Groups.Item(i).ToString Then
                                objListView.Items.Item(j).Group = objListView.Groups.Item(i)
                            End If
                        Next
                    Next
                    ds = Nothing
                    row = Nothing

                Case "Type"
                    'Load all Types
                    group = New ListViewGroup("Account")
                    objListView.Groups.Add(group)
                    group = New ListViewGroup("Partner")
                    objListView.Groups.Add(group)
                    For t = 0 To objListView.Items.Count - 1
                        For y = 0 To objListView.Groups.Count - 1
                            If objListView.Items.Item(t).SubItems(7).Text = objListView.Groups.Item(y).ToString Then
                                objListView.Items.Item(t).Group = objListView.Groups.Item(y)
                            End If
                        Next
                    Next

                Case "Category"
                    'Load all Category
                    ds = frmMain.Accounts.ListAccountsCategories("")
                    For Each row In ds.Tables("accountscat").Rows
                        group = New ListViewGroup(row.Item(1).ToString)
                        objListView.Groups.Add(group)
                    Next
                    For j = 0 To objListView.Items.Count - 1
                        For i = 0 To objListView.Groups.Count - 1
                            If objListView.Items.Item(j).SubItems(1).Text = objListView.Groups.Item(i).ToString Then
                                objListView.Items.Item(j).Group = objListView.Groups.Item(i)
                            End If
                        Next
                    Next
                    ds = Nothing
                    row = Nothing
            End Select

            objListView.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Lists one account's opportunities and then hands grouping to CreateOppListViewGroups, which
    ''' works on the items already added.
    ''' </summary>
    Public Sub AccountOppListRefresh(ByVal objListView As ListView, ByVal strGroupBy As String, ByVal intAccountID As Integer)
        Dim ds As DataSet = frmMain.Accounts.ListOppsForAccount(intAccountID)
        Dim row As DataRow
        Dim item As ListViewItem

        objListView.Items.Clear()
        objListView.Visible = False

        For Each row In ds.Tables("opps").Rows
            item = objListView.Items.Add(row("id").ToString)
            item.SubItems.Add(row("statusname").ToString)
            item.SubItems.Add(row("name").ToString)
            item.SubItems.Add(row("usernames").ToString)
            ' Value and currency are joined with two spaces into one cell. For example, 1500 and
            ' "USD" display as "1500  USD".
            item.SubItems.Add(row("dealvalue").ToString & "  " & row("dealcurrency").ToString)
            item.SubItems.Add(row("dealranking").ToString)
            item.SubItems.Add(row("percentageofclose").ToString)
            item.SubItems.Add(row("email").ToString)
            item.SubItems.Add(row("country").ToString)
            If row("datecreated").ToString = "" Then
                item.SubItems.Add(row("datecreated").ToString)
            Else
                item.SubItems.Add(row("datecreated").ToString)
            End If
        Next

        objListView.Visible = True

        ds = Nothing
        row = Nothing

        ' Grouping is called after the list is visible again and every item exists, because it can
        ' only place items that are already there.
        CreateOppListViewGroups(objListView, strGroupBy)
    End Sub

    ''' <summary>
    ''' Lists the contacts linked to one account and then applies grouping through
    ''' CreateContactsListViewGroups.
    ''' </summary>
    Public Sub AccountContactsListRefresh(ByVal objListView As ListView, ByVal strGroupBy As String, ByVal intAccountID As Integer)
        Dim ds As DataSet = frmMain.Accounts.ListContactsForAccount(intAccountID)
        Dim row As DataRow
        Dim item As ListViewItem

        objListView.Items.Clear()
        objListView.Visible = False

        ' Items hold id, company, title, first name, last name, phone, email and creation date.
        ' The contacts grouping routine depends on these positions.
        For Each row In ds.Tables("contacts").Rows
            item = objListView.Items.Add(row("id").ToString)
            item.SubItems.Add(row("company").ToString)
            item.SubItems.Add(row("contacttitle").ToString)
            item.SubItems.Add(row("firstname").ToString)
            item.SubItems.Add(row("lastname").ToString)
            item.SubItems.Add(row("phone").ToString)
            item.SubItems.Add(row("email").ToString)
            If row("datecreated").ToString = "" Then
                item.SubItems.Add(row("datecreated").ToString)
            Else
                item.SubItems.Add(row("datecreated").ToString)
            End If
        Next

        objListView.Visible = True

        ds = Nothing
        row = Nothing

        CreateContactsListViewGroups(objListView, strGroupBy)
    End Sub

    ''' <summary>
    ''' Lists the products held by one account: name, description, purchase and expiry dates, quote
    ''' number, serial, price and creation date.
    ''' </summary>
    Public Sub AccountProductsListRefresh(ByVal objListView As ListView, ByVal strGroupBy As String, ByVal intAccountID As Integer)
        Dim ds As DataSet = frmMain.Accounts.ListProductsForAccount(intAccountID)
        Dim row As DataRow
        Dim item As ListViewItem

        objListView.Items.Clear()
        objListView.Visible = False

        For Each row In ds.Tables("products").Rows
            item = objListView.Items.Add(row("id").ToString)
            item.SubItems.Add(row("name").ToString)
            item.SubItems.Add(row("description").ToString)
            If row("datepurchased").ToString = "" Then
                item.SubItems.Add(row("datepurchased").ToString)
            Else
                item.SubItems.Add(row("datepurchased").ToString)
            End If
            If row("dateexpired").ToString = "" Then
                item.SubItems.Add(row("dateexpired").ToString)
            Else
                item.SubItems.Add(row("dateexpired").ToString)
            End If
            item.SubItems.Add(row("quotenum").ToString)
            item.SubItems.Add(row("serialnum").ToString)
            item.SubItems.Add(row("salesprice").ToString)
            If row("datecreated").ToString = "" Then
                item.SubItems.Add(row("datecreated").ToString)
            Else
                item.SubItems.Add(row("datecreated").ToString)
            End If
        Next

        objListView.Visible = True

        ds = Nothing
        row = Nothing
    End Sub

    ''' <summary>
    ''' Opens frmAccountsProductsEdit for one account product. intItemID selects the row to load,
    ''' and intAccountProdID is stored on the form as the item's key. Unlike LoadAccountForEdit, the
    ''' list view and key are assigned before the form is shown.
    ''' </summary>
    Public Sub LoadAccountProductForEdit(ByVal intItemID As Integer, ByVal intAccountProdID As Integer, ByVal objListView As ListView, ByVal strFilter As String)
        Dim ds As DataSet
        Dim row As DataRow

        ' Same frmMain flags as for the account form: 1 hosts the form as an MDI child, and 1
        ' opens it maximized.
        If frmMain.intEditViewMDI = 1 Then
            frmAccountsProductsEdit.MdiParent = frmMain
        End If
        If frmMain.intEditViewMAX = 1 Then
            frmAccountsProductsEdit.WindowState = FormWindowState.Maximized
        End If

        'Account Products List View
        frmAccountsProductsEdit.objAccProductListView = objListView
        'Product Item Primary Key
        frmAccountsProductsEdit.intAccountProdID = intAccountProdID

        frmAccountsProductsEdit.Show()
        frmAccountsProductsEdit.Focus()

        ds = frmMain.Accounts.GetAccountProductForEdit(intItemID)
        ' Only the "accountproduct" table is read. With no matching row, the form stays shown with
        ' its controls as Load left them.
        For Each row In ds.Tables("accountproduct").Rows
            frmAccountsProductsEdit.Tag = row("id").ToString

            ' Both combos receive ids as text, so they match only if their value members compare
            ' equal to that text.
            frmAccountsProductsEdit.cboProduct.SelectedValue = row("productid").ToString
            frmAccountsProductsEdit.cboProductItem.SelectedValue = row("priceid").ToString
            frmAccountsProductsEdit.txtSerial.Text = row("serialnum").ToString
            frmAccountsProductsEdit.txtNotes.Text = row("notes").ToString
            frmAccountsProductsEdit.txtQuoteNumber.Text = row("quotenum").ToString
            frmAccountsProductsEdit.txtSalesPrice.Text = row("salesprice").ToString
            frmAccountsProductsEdit.cboCurrency.Text = row("salescurrency").ToString
            ' Each date column's text is converted to Date by late binding. The column must hold
            ' date text the current culture can parse, or the assignment throws.
            frmAccountsProductsEdit.dtpDatePurchased.Value = row("datepurchased").ToString
            frmAccountsProductsEdit.dtpDateExpire.Value = row("dateexpired").ToString
        Next

        ds = Nothing
        row = Nothing
    End Sub

    ''' <summary>
    ''' Same binding pattern as ListAccountsCombo, but for account categories. A blank row with id
    ''' "0" comes first, then every row of "accountscat" with its first column as id and second as
    ''' text.
    ''' </summary>
    Public Sub ListAccountsCategories(ByVal cboBox As ComboBox)
        Dim ds As DataSet
        Dim newRow As DataRow
        Dim row As DataRow
        Dim cboSource = New DataTable()

        cboSource.Columns.Add("id")
        cboSource.Columns.Add("value")

        ' An empty filter means every category row returned by ListAccountsCategories is listed.
        ds = frmMain.Accounts.ListAccountsCategories("")

        cboBox.Items.Clear()
        cboBox.Visible = False

        newRow = cboSource.NewRow
        newRow.Item("id") = 0
        newRow.Item("value") = " "
        cboSource.Rows.Add(newRow)

        For Each row In ds.Tables("accountscat").Rows
            newRow = cboSource.NewRow
            newRow.Item("id") = row.Item(0).ToString
            newRow.Item("value") = row.Item(1).ToString
            cboSource.Rows.Add(newRow)
        Next

        cboBox.DataSource = cboSource
        cboBox.DisplayMember = "value"
        cboBox.ValueMember = "id"

        cboBox.Visible = True

        ds = Nothing
        cboSource = Nothing
        newRow = Nothing
    End Sub

    ''' <summary>
    ''' Creates one label and one input control on tab index 8 of frmAccountsEdit for every custom
    ''' field definition, in ordervalue order. The input type follows fieldtype. Each input's Tag
    ''' holds the field id, which is how saved values are found and written later. Each call adds
    ''' new controls without removing those already on the page.
    ''' </summary>
    Public Sub LoadAccountsCustomFields()
        Dim ds As DataSet
        Dim row As DataRow
        Dim i As Integer
        Dim j As Integer, k As Integer, l As Integer, m As Integer
        Dim lblField As Label
        Dim txtOption As TextBox
        Dim cboOption As ComboBox
        Dim chkOption As CheckBox
        Dim datOption As DateTimePicker

        ' Field definitions come from customers_cusfields sorted by ordervalue, so that column
        ' sets the top-to-bottom order on the tab.
        ds = frmMain.AdminCustom.QueryDB("Select * From customers_cusfields Order by ordervalue")

        ' i is the row slot. Each field sits at Top = 30 * i, so the first field is at 30 px, the
        ' second at 60 px, and so on.
        i = 1
        j = 0
        k = 0
        l = 0
        m = 0

        For Each row In ds.Tables("query").Rows

            'Create the labels
            lblField = New Label()
            ' The label goes in at Left 9 and its input at Left 160. Both share the same Top, so
            ' they line up on one row.
            frmAccountsEdit.tabDetail.Tabs.Item(8).TabPage.Controls.Add(lblField)
            lblField.Name = "lbl" & row("fieldcode").ToString
            lblField.Top = 30 * i
            lblField.Left = 9
            lblField.Text = row("fieldname").ToString
            lblField.Visible = True

            ' A fieldtype other than TEXT, LIST, CHECK or DATE still gets its label and uses up a
            ' row slot, but gets no input control.
            Select Case row("fieldtype").ToString
                Case "TEXT"
                    j = j + 1
                    txtOption = New TextBox
                    frmAccountsEdit.tabDetail.Tabs.Item(8).TabPage.Controls.Add(txtOption)
                    txtOption.Top = 30 * i
                    txtOption.Left = 160
                    txtOption.Text = ""
                    txtOption.Visible = True
                    txtOption.Width = 300
                    ' The Tag holds the field id as text. Load, clear and save all match controls
                    ' through this value.
                    txtOption.Tag = row("id").ToString
                    ' fieldsize must be numeric text. CInt throws on empty or non-numeric values
                    ' and stops the loop at this field.
                    txtOption.MaxLength = CInt(row("fieldsize").ToString)
                Case "LIST"
                    k = k + 1
                    cboOption = New ComboBox
                    frmAccountsEdit.tabDetail.Tabs.Item(8).TabPage.Controls.Add(cboOption)
                    cboOption.Top = 30 * i
                    cboOption.Left = 160
                    cboOption.Text = ""
                    cboOption.Visible = True
                    cboOption.Width = 300
                    cboOption.Tag = row("id").ToString
                    ' The list's choices come from customers_cusfieldlist for this field id. Load
                    ' and save use the combo's SelectedValue, not its display text.
                    LoadCustomComboValues(cboOption, "customers_cusfieldlist", row("id").ToString)
                Case "CHECK"
                    l = l + 1
                    chkOption = New CheckBox
                    frmAccountsEdit.tabDetail.Tabs.Item(8).TabPage.Controls.Add(chkOption)
                    chkOption.Top = 30 * i
                    chkOption.Left = 160
                    chkOption.Text = ""
                    chkOption.Visible = True
                    chkOption.Width = 300
                    chkOption.Tag = row("id").ToString
                Case "DATE"
                    m = m + 1
                    datOption = New DateTimePicker
                    frmAccountsEdit.tabDetail.Tabs.Item(8).TabPage.Controls.Add(datOption)
                    datOption.Top = 30 * i
                    datOption.Left = 160
                    datOption.Text = ""
                    datOption.Visible = True
                    datOption.Width = 150
                    datOption.Tag = row("id").ToString
                    ' fieldformat 0 and 1 both give a dd/MM/yyyy picker, and 2 shows a time
                    ' picker. Any other number keeps the picker's default long date format. The
                    ' late-bound comparison needs numeric text in fieldformat.
                    If row("fieldformat").ToString = 0 Then
                        datOption.Format = DateTimePickerFormat.Custom
                        datOption.CustomFormat = "dd/MM/yyyy"
                    End If
                    If row("fieldformat").ToString = 1 Then
                        datOption.Format = DateTimePickerFormat.Custom
                        datOption.CustomFormat = "dd/MM/yyyy"
                    End If
                    If row("fieldformat").ToString = 2 Then
                        datOption.Format = DateTimePickerFormat.Time
                    End If

            End Select

            i = i + 1

        Next

        ds = Nothing
        row = Nothing
    End Sub

    ''' <summary>
    ''' Returns, without running it, one SQL batch that replaces every stored custom value for the
    ''' account. The batch is a delete of all the account's rows followed by one insert per input
    ''' control on tab index 8, each keyed by the control's Tag. The caller must execute the string
    ''' for anything to change.
    ''' </summary>
    Public Function UpdateAccountsCustomFieldsData(ByVal intAccID As Integer) As String
        Dim cboOption As ComboBox
        Dim chkOption As CheckBox
        Dim sSql As String
        Dim ctlMe As Control
        Dim sVal As String

        'Clear all the account custom field data in the database
        sSql = "Delete From customers_cusfieldval Where customerid=" & intAccID & ";"

        For Each ctlMe In frmAccountsEdit.tabDetail.Tabs.Item(8).TabPage.Controls
            ' Controls are recognized by their exact type name. A control of any other type,
            ' including a subclass of these, is skipped.
            Select Case ctlMe.GetType.Name
                Case "Label"
                    'Nothing to do
                Case "TextBox"
                    ' Every text box produces a row, even when empty (''). Single quotes are
                    ' doubled, so an account 42 text box with Tag 7 holding "it's" yields VALUES
                    ' (7,'it''s',42).
                    sSql = sSql & "Insert Into customers_cusfieldval (fieldid, itemvalue, customerid) VALUES (" & ctlMe.Tag & ",'" & Replace(ctlMe.Text, "'", "''") & "'," & intAccID & ");"
                Case "ComboBox"
                    cboOption = ctlMe
                    ' An empty combo text stores '0', the same value ClearAccountsCustomFieldsData
                    ' selects. Otherwise the combo's SelectedValue is stored, not the text the
                    ' user sees.
                    If ctlMe.Text > "" Then
                        sSql = sSql & "Insert Into customers_cusfieldval (fieldid, itemvalue, customerid) VALUES (" & ctlMe.Tag & ",'" & Replace(Convert.ToString(cboOption.SelectedValue), "'", "''") & "'," & intAccID & ");"
                    Else
                        sSql = sSql & "Insert Into customers_cusfieldval (fieldid, itemvalue, customerid) VALUES (" & ctlMe.Tag & ", '0'," & intAccID & ");"
                    End If
                Case "CheckBox"
                    chkOption = ctlMe
                    If chkOption.Checked = True Then
                        ' The checkbox state is stored as the text '1' or '0', which
                        ' LoadAccountsCustomFieldsData compares numerically with 1.
                        sVal = 1
                    Else
                        sVal = 0
                    End If
                    sSql = sSql & "Insert Into customers_cusfieldval (fieldid, itemvalue, customerid) VALUES (" & ctlMe.Tag & ",'" & sVal & "'," & intAccID & ");"
                Case "DateTimePicker"
                    ' The picker's displayed Text is stored, so the saved string follows its
                    ' format, such as dd/MM/yyyy for fieldformat 0 and 1.
                    sSql = sSql & "Insert Into customers_cusfieldval (fieldid, itemvalue, customerid) VALUES (" & ctlMe.Tag & ",'" & Replace(ctlMe.Text, "'", "''") & "'," & intAccID & ");"
            End Select
        Next

        UpdateAccountsCustomFieldsData = sSql
    End Function

    ''' <summary>
    ''' Resets every custom-field control, then sets each one whose Tag matches a stored fieldid for
    ''' this account. Fields with no stored row keep the cleared defaults.
    ''' </summary>
    Public Sub LoadAccountsCustomFieldsData(ByVal intAccountID As Integer)
        Dim ds As DataSet
        Dim row As DataRow
        Dim txtOption As TextBox
        Dim cboOption As ComboBox
        Dim chkOption As CheckBox
        Dim datOption As DateTimePicker
        Dim ctlMe As Control

        'Clear all the Account custom fields
        ClearAccountsCustomFieldsData()

        ' A failure anywhere in the query or the loop is logged through AddLog with level 1 and
        ' the current user id. Values already set before the failure stay, and the remaining rows
        ' are skipped.
        Try
            'Load the information in the appropiate fields
            ds = frmMain.AdminCustom.QueryDB("Select * From customers_cusfieldval Where customerid=" & intAccountID)
            ' Each stored row is checked against every control on the tab, so the work grows with
            ' rows times controls. When the same fieldid has several rows, the last one wins.
            For Each row In ds.Tables("query").Rows
                For Each ctlMe In frmAccountsEdit.tabDetail.Tabs.Item(8).TabPage.Controls
                    Select Case ctlMe.GetType.Name
                        Case "Label"
                            'Nothing to do
                        Case "TextBox"
                            txtOption = ctlMe
                            ' The Tag holds the id as text, so this is a text comparison with the
                            ' stored fieldid.
                            If row("fieldid").ToString = txtOption.Tag Then
                                txtOption.Text = row("itemvalue").ToString
                            End If
                        Case "ComboBox"
                            cboOption = ctlMe
                            If row("fieldid").ToString = cboOption.Tag Then
                                ' The stored itemvalue is matched against the combo's value
                                ' member. A saved '0' lands on the same choice the clear step
                                ' selected.
                                cboOption.SelectedValue = row("itemvalue").ToString
                            End If
                        Case "CheckBox"
                            chkOption = ctlMe
                            If row("fieldid").ToString = chkOption.Tag Then
                                ' A late-bound numeric comparison: "1" checks the box, and any
                                ' other number unchecks it.
                                If row("itemvalue").ToString = 1 Then
                                    chkOption.Checked = True
                                Else
                                    chkOption.Checked = False
                                End If
                            End If
                        Case "DateTimePicker"
                            datOption = ctlMe
                            If row("fieldid").ToString = datOption.Tag Then
                                ' Turning the stored text into the picker's value is left to
                                ' LoadCustomFieldDate.
                                LoadCustomFieldDate(datOption, row("itemvalue").ToString)
                                datOption.Refresh()
                            End If
                    End Select 'control.getype.name
                Next 'controls in tab
            Next 'dataset rows
            ds = Nothing
            row = Nothing
        Catch ex As Exception
            ds = Nothing
            row = Nothing
            frmMain.AdminCustom.AddLog(1, "LoadAccountsCustomFieldsData: " & ex.Message, 0, frmMain.intCurrentUserID)
        End Try


    End Sub

    ''' <summary>
    ''' Puts each custom-field input on tab index 8 back to its empty state. Text boxes become "",
    ''' combos select value "0", checkboxes are unchecked, and date pickers are set to Today. Labels
    ''' are left as they are.
    ''' </summary>
    Public Sub ClearAccountsCustomFieldsData()
        Dim txtOption As TextBox
        Dim cboOption As ComboBox
        Dim chkOption As CheckBox
        Dim datOption As DateTimePicker
        Dim ctlMe As Control

        For Each ctlMe In frmAccountsEdit.tabDetail.Tabs.Item(8).TabPage.Controls
            Select Case ctlMe.GetType.Name
                Case "Label"
                    'Nothing to do
                Case "TextBox"
                    txtOption = ctlMe
                    txtOption.Text = ""
                Case "ComboBox"
                    cboOption = ctlMe
                    ' "0" is the same value UpdateAccountsCustomFieldsData writes for an empty
                    ' combo, so a cleared and saved combo reloads to this choice.
                    cboOption.SelectedValue = "0"
                Case "CheckBox"
                    chkOption = ctlMe
                    chkOption.Checked = False
                Case "DateTimePicker"
                    datOption = ctlMe
                    datOption.Value = Today
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Builds an HTML activity report for one account and opens it with the shell's default
    ''' handler. Rows come from activities joined to their type, assigned user and account link. The
    ''' return value is never assigned, so callers receive 0.
    ''' </summary>
    Public Function GenerateAccActivityReport(ByVal intAccID As Integer, ByVal strAccName As String) As Integer
        Dim sSql As String
        Dim ds As DataSet
        Dim rep As New HTMLReportEngine.Report
        Dim sec As New HTMLReportEngine.Section
        Dim fld As HTMLReportEngine.Field

        ' The INNER JOINs keep only activities that have a type, a user and a link row for this
        ' account id.
        sSql = "SELECT activities_types.typename, activities.reference, activities.description, users.firstname, users.lastname, activities.datedue, activities.timedue, activities.duration, activities.completed,activities.datecreated, activities.id, activities_linked.customerid" _
             & " FROM ((activities INNER JOIN activities_types ON activities.typeid = activities_types.id) INNER JOIN users ON activities.userid = users.id) INNER JOIN activities_linked ON activities.id = activities_linked.activityid Where activities_linked.customerid=" & intAccID

        'Generate report dataset
        Dim rptReportDs As System.Data.DataSet = frmMain.Reports.ReportDataSet(sSql)

        ' The report title is the account name followed by " Activity Report".
        rep.ReportSource = rptReportDs
        rep.ReportTitle = strAccName & " Activity Report"
        rep.ReportFont = "Arial"
        rep.IncludeTotal = False

        ' Fields appear in the order they are added, with Width setting each column's size.
        fld = New HTMLReportEngine.Field
        fld.FieldName = "typename"
        fld.HeaderName = "Type"
        fld.Width = 100
        rep.ReportFields.Add(fld)
        fld = Nothing

        fld = New HTMLReportEngine.Field
        fld.FieldName = "reference"
        fld.HeaderName = "Reference"
        fld.Width = 200
        rep.ReportFields.Add(fld)
        fld = Nothing

        fld = New HTMLReportEngine.Field
        fld.FieldName = "description"
        fld.HeaderName = "Description"
        fld.Width = 600
        rep.ReportFields.Add(fld)
        fld = Nothing

        fld = New HTMLReportEngine.Field
        fld.FieldName = "firstname"
        fld.HeaderName = "Assigned To"
        fld.Width = 100
        rep.ReportFields.Add(fld)
        fld = Nothing

        ' The last name gets a one-space header so it reads as the second half of the "Assigned
        ' To" name.
        fld = New HTMLReportEngine.Field
        fld.FieldName = "lastname"
        fld.HeaderName = " "
        fld.Width = 100
        rep.ReportFields.Add(fld)
        fld = Nothing

        fld = New HTMLReportEngine.Field
        fld.FieldName = "duration"
        fld.HeaderName = "Duration (Min)"
        fld.Width = 100
        rep.ReportFields.Add(fld)
        fld = Nothing

        fld = New HTMLReportEngine.Field
        fld.FieldName = "datedue"
        fld.HeaderName = "Date Due"
        fld.Width = 100
        rep.ReportFields.Add(fld)
        fld = Nothing

        fld = New HTMLReportEngine.Field
        fld.FieldName = "datecreated"
        fld.HeaderName = "Date Created"
        fld.Width = 100
        rep.ReportFields.Add(fld)
        fld = Nothing

        fld = New HTMLReportEngine.Field
        fld.FieldName = "completed"
        fld.HeaderName = "Completed"
        fld.Width = 80
        rep.ReportFields.Add(fld)
        fld = Nothing

        ds = Nothing

        ' The path check comes after the query and field setup. Without a temp path, the query
        ' still runs, but nothing is saved or opened.
        If frmMain.strTempFilePath = "" Then
            MsgBox("Please set the Attachments Default Path under user options before generating a report.", MsgBoxStyle.Critical, "DorvoTor")
            Exit Function
        End If
        ' The file name is fixed, so each activity report overwrites the previous one in the temp
        ' folder.
        rep.SaveReport(frmMain.strTempFilePath & "\activityreport.htm")

        Try
            ' Any failure to open the saved file is ignored, and the file stays on disk.
            Process.Start(frmMain.strTempFilePath & "\activityreport.htm")
        Catch ex As Exception
            'do nothing
        End Try
    End Function
    ''' <summary>
    ''' Builds an HTML product report for one account and opens it the same way as the activity
    ''' report. The return value is never assigned, so callers receive 0.
    ''' </summary>
    Public Function GenerateAccProductReport(ByVal intAccID As Integer, ByVal strAccName As String) As Integer
        Dim sSql As String
        Dim ds As DataSet
        Dim rep As New HTMLReportEngine.Report
        Dim sec As New HTMLReportEngine.Section
        Dim fld As HTMLReportEngine.Field

        ' The LEFT OUTER JOIN keeps products that have no price row, and their "Item" column is
        ' then empty. The INNER JOINs drop account products whose product row is missing.
        sSql = "SELECT customers.id, customers_products.datepurchased, customers_products.dateexpired, customers_products.serialnum, customers_products.salesprice, customers_products.notes, customers_products.datecreated, products.name, products_price.description" _
             & " FROM ((customers INNER JOIN customers_products ON customers.id = customers_products.customerid) INNER JOIN products ON customers_products.productid = products.id) LEFT OUTER JOIN products_price ON customers_products.priceid = products_price.id WHERE customers.id=" & intAccID

        'Generate report dataset
        Dim rptReportDs As System.Data.DataSet = frmMain.Reports.ReportDataSet(sSql)

        ' The report title is the account name followed by " Product Report".
        rep.ReportSource = rptReportDs
        rep.ReportTitle = strAccName & " Product Report"
        rep.ReportFont = "Arial"
        rep.IncludeTotal = False

        ' Columns appear in the order added, starting with the purchase and expiry dates.
        fld = New HTMLReportEngine.Field
        fld.FieldName = "datepurchased"
        fld.HeaderName = "Date Purchased"
        fld.Width = 100
        rep.ReportFields.Add(fld)
        fld = Nothing

        fld = New HTMLReportEngine.Field
        fld.FieldName = "dateexpired"
        fld.HeaderName = "Date Expire"
        fld.Width = 100
        rep.ReportFields.Add(fld)
        fld = Nothing

        fld = New HTMLReportEngine.Field
        fld.FieldName = "name"
        fld.HeaderName = "Product"
        fld.Width = 150
        rep.ReportFields.Add(fld)
        fld = Nothing

        fld = New HTMLReportEngine.Field
        fld.FieldName = "description"
        fld.HeaderName = "Item"
        fld.Width = 150
        rep.ReportFields.Add(fld)
        fld = Nothing

        fld = New HTMLReportEngine.Field
        fld.FieldName = "serialnum"
        fld.HeaderName = "Serial"
        fld.Width = 200
        rep.ReportFields.Add(fld)
        fld = Nothing

        fld = New HTMLReportEngine.Field
        fld.FieldName = "salesprice"
        fld.HeaderName = "Price"
        fld.Width = 80
        rep.ReportFields.Add(fld)
        fld = Nothing

        fld = New HTMLReportEngine.Field
        fld.FieldName = "notes"
        fld.HeaderName = "Notes"
        fld.Width = 250
        rep.ReportFields.Add(fld)
        fld = Nothing

        fld = New HTMLReportEngine.Field
        fld.FieldName = "datecreated"
        fld.HeaderName = "Date Created"
        fld.Width = 100
        rep.ReportFields.Add(fld)
        fld = Nothing

        ds = Nothing

        ' As in the activity report, without a temp path the query has already run, but nothing is
        ' saved or opened.
        If frmMain.strTempFilePath = "" Then
            MsgBox("Please set the Attachments Default Path under user options before generating a report.", MsgBoxStyle.Critical, "DorvoTor")
            Exit Function
        End If
        ' The fixed file name means each product report overwrites the last one in the temp
        ' folder.
        rep.SaveReport(frmMain.strTempFilePath & "\accountproductreport.htm")

        Try
            ' Opening errors are ignored, and the saved file stays in place.
            Process.Start(frmMain.strTempFilePath & "\accountproductreport.htm")
        Catch ex As Exception
            'do nothing
        End Try
    End Function


End Module
