Imports Infragistics.Win
Imports Infragistics.Win.UltraWinStatusBar
Imports System.Windows.Forms
Partial Public Class frmSearch
    Inherits System.Windows.Forms.Form

#Region "Search"


    ''' <summary>
    ''' Builds one batch of SELECT statements for the selected tab and passes it to
    ''' ListSearchResults, with one statement for each checked field. Every statement returns three
    ''' columns in the same order: the record id, a name or summary, then the matched field. These
    ''' line up with the ID, Item Description and Search Field columns set up in frmSearch_Load.
    ''' Statements are joined by ";", so ticking Name and Email on the Leads tab sends two SELECTs,
    ''' and a lead matching both appears twice in the results.
    ''' </summary>
    Private Sub cmdQLSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQLSearch.Click

        ' Only a truly empty box stops the search; a single space is searched for as text and
        ' matches any field that contains a space.
        If txtSearch.Text = "" Then
            Exit Sub
        End If


        Dim strsql As String = ""
        ' Doubling each apostrophe keeps the term inside the quoted LIKE literal, so it's becomes
        ' it''s and matches a stored it's. The % and _ characters are left as typed and act as
        ' LIKE wildcards, so 50% matches 50 followed by anything.
        Dim strSearch As String = txtSearch.Text.Replace("'", "''")


        ' The branch is picked by the selected tab's caption, so a caption must match its Case
        ' string exactly or that tab yields no SQL. Only the selected tab's checkboxes are read;
        ' ticks left on other tabs have no effect.
        Select Case tabSearchOptions.SelectedTab.Text
            Case "To Do"
                If chkTODOSummary.Checked = True Then

                    ' Summary is selected twice, so the Search Field column repeats it. The inner
                    ' join to users drops any to-do whose assignedto has no users row, while the
                    ' left join keeps to-dos without an importance.
                    strsql = strsql & "select todo_list.id,todo_list.summary,todo_list.summary FROM (todo_list INNER JOIN users ON todo_list.assignedto = users.id) LEFT OUTER JOIN todo_importance ON todo_list.importanceid = todo_importance.id Where todo_list.summary LIKE '%" & strSearch & "%' And todo_list.deleted=0;"

                End If


                If chkTODOImportance.Checked = True Then

                    ' The filter is on importancename from the left-joined table, where a to-do
                    ' with no importance has a null name, so such to-dos are never returned by
                    ' this statement.
                    strsql = strsql & "select todo_list.id,todo_list.summary,todo_importance.importancename FROM (todo_list INNER JOIN users ON todo_list.assignedto = users.id) LEFT OUTER JOIN todo_importance ON todo_list.importanceid = todo_importance.id Where todo_importance.importancename LIKE '%" & strSearch & "%' And todo_list.deleted=0;"

                End If

                If chkTODODesc.Checked = True Then

                    ' Description is only filtered on, not selected; the third column shows the
                    ' summary instead, so the matched text itself is not displayed.
                    strsql = strsql & "select todo_list.id,todo_list.summary,todo_list.summary FROM (todo_list INNER JOIN users ON todo_list.assignedto = users.id) LEFT OUTER JOIN todo_importance ON todo_list.importanceid = todo_importance.id Where todo_list.description LIKE '%" & strSearch & "%' And todo_list.deleted=0;"

                End If


            ' Both joins in the activity statements are inner, so an activity whose typeid or
            ' userid has no matching row is never found, whatever field matches.
            Case "Activities"
                If chkACTType.Checked = True Then

                    ' The match is on the joined type name, which also fills the Search Field
                    ' column.
                    strsql = strsql & "select activities.id, activities.description,activities_types.typename FROM (activities INNER JOIN activities_types ON activities.typeid = activities_types.id) INNER JOIN users ON activities.userid = users.id Where activities_types.typename LIKE '%" & strSearch & "%' And activities.deleted=0;"

                End If


                If chkACTRef.Checked = True Then

                    ' Reference is shown as the Search Field, with the activity description as the
                    ' item text.
                    strsql = strsql & "select activities.id, activities.description,activities.reference FROM (activities INNER JOIN activities_types ON activities.typeid = activities_types.id) INNER JOIN users ON activities.userid = users.id Where activities.reference LIKE '%" & strSearch & "%' And activities.deleted=0;"

                End If

                If chkACTDesc.Checked = True Then

                    ' Description fills both the item text and the Search Field column.
                    strsql = strsql & "select activities.id, activities.description,activities.description FROM (activities INNER JOIN activities_types ON activities.typeid = activities_types.id) INNER JOIN users ON activities.userid = users.id Where activities.description LIKE '%" & strSearch & "%' And activities.deleted=0;"

                End If

            ' Lead statements read the leads table alone, with the lead name as the item text and
            ' deleted=0 on every one.
            Case "Leads"
                If chkLEADName.Checked = True Then

                    strsql = strsql & "Select id, name, name From leads Where name LIKE '%" & strSearch & "%' And deleted=0;"

                End If
                If chkLEADContact.Checked = True Then

                    strsql = strsql & "Select id, name, contact_name From leads Where contact_name LIKE '%" & strSearch & "%' And deleted=0;"

                End If
                If chkLEADEMail.Checked = True Then

                    strsql = strsql & "Select id, name, email From leads Where email LIKE '%" & strSearch & "%' And deleted=0;"

                End If
                If chkLEADCountry.Checked = True Then

                    strsql = strsql & "Select id, name, country From leads Where country LIKE '%" & strSearch & "%' And deleted=0;"

                End If
                If chkLEADNotes.Checked = True Then

                    strsql = strsql & "Select id, name, notes From leads Where notes LIKE '%" & strSearch & "%' And deleted=0;"

                End If
                If chkLEADAddress.Checked = True Then

                    strsql = strsql & "Select id, name, address From leads Where address LIKE '%" & strSearch & "%' And deleted=0;"

                End If
                If chkLEADZip.Checked = True Then

                    strsql = strsql & "Select id, name, zipcode From leads Where zipcode LIKE '%" & strSearch & "%' And deleted=0;"

                End If
                If chkLEADState.Checked = True Then

                    strsql = strsql & "Select id, name, state From leads Where state LIKE '%" & strSearch & "%' And deleted=0;"

                End If


            ' Opportunity statements inner-join users on assignedto and oppertunities_status on
            ' statusid, so only opportunities with both matching rows can be returned.
            Case "Opportunities"
                If chkOPPName.Checked = True Then

                    strsql = strsql & "SELECT oppertunities.id, oppertunities.name, oppertunities.name FROM (oppertunities INNER JOIN users ON oppertunities.assignedto = users.id) INNER JOIN oppertunities_status ON oppertunities.statusid= oppertunities_status.id Where oppertunities.name LIKE '%" & strSearch & "%' And oppertunities.deleted=0;"

                End If
                If chkOPPContact.Checked = True Then

                    strsql = strsql & "SELECT oppertunities.id, oppertunities.name, oppertunities.contactname FROM (oppertunities INNER JOIN users ON oppertunities.assignedto = users.id) INNER JOIN oppertunities_status ON oppertunities.statusid= oppertunities_status.id Where oppertunities.contactname LIKE '%" & strSearch & "%' And oppertunities.deleted=0;"

                End If
                If chkOPPEMail.Checked = True Then

                    strsql = strsql & "SELECT oppertunities.id, oppertunities.name, oppertunities.email FROM (oppertunities INNER JOIN users ON oppertunities.assignedto = users.id) INNER JOIN oppertunities_status ON oppertunities.statusid= oppertunities_status.id Where oppertunities.email LIKE '%" & strSearch & "%' And oppertunities.deleted=0;"

                End If
                If chkOPPStatus.Checked = True Then

                    ' Here the match is on the joined status name, so a term such as Won finds
                    ' every opportunity whose status name contains Won, and the Search Field
                    ' column shows that name.
                    strsql = strsql & "SELECT oppertunities.id, oppertunities.name, oppertunities_status.statusname FROM (oppertunities INNER JOIN users ON oppertunities.assignedto = users.id) INNER JOIN oppertunities_status ON oppertunities.statusid= oppertunities_status.id Where oppertunities_status.statusname LIKE '%" & strSearch & "%' And oppertunities.deleted=0;"

                End If
                If chkOPPCountry.Checked = True Then

                    strsql = strsql & "SELECT oppertunities.id, oppertunities.name, oppertunities.country FROM (oppertunities INNER JOIN users ON oppertunities.assignedto = users.id) INNER JOIN oppertunities_status ON oppertunities.statusid= oppertunities_status.id Where oppertunities.country LIKE '%" & strSearch & "%' And oppertunities.deleted=0;"

                End If
                If chkOPPNotes.Checked = True Then

                    strsql = strsql & "SELECT oppertunities.id, oppertunities.name, oppertunities.notes FROM (oppertunities INNER JOIN users ON oppertunities.assignedto = users.id) INNER JOIN oppertunities_status ON oppertunities.statusid= oppertunities_status.id Where oppertunities.notes LIKE '%" & strSearch & "%' And oppertunities.deleted=0;"

                End If
                If chkOPPAddress.Checked = True Then

                    strsql = strsql & "SELECT oppertunities.id, oppertunities.name, oppertunities.address FROM (oppertunities INNER JOIN users ON oppertunities.assignedto = users.id) INNER JOIN oppertunities_status ON oppertunities.statusid= oppertunities_status.id Where oppertunities.address LIKE '%" & strSearch & "%' And oppertunities.deleted=0;"

                End If
                If chkOPPZip.Checked = True Then

                    strsql = strsql & "SELECT oppertunities.id, oppertunities.name, oppertunities.zipcode FROM (oppertunities INNER JOIN users ON oppertunities.assignedto = users.id) INNER JOIN oppertunities_status ON oppertunities.statusid= oppertunities_status.id Where oppertunities.zipcode LIKE '%" & strSearch & "%' And oppertunities.deleted=0;"

                End If
                If chkOPPState.Checked = True Then

                    strsql = strsql & "SELECT oppertunities.id, oppertunities.name, oppertunities.state FROM (oppertunities INNER JOIN users ON oppertunities.assignedto = users.id) INNER JOIN oppertunities_status ON oppertunities.statusid= oppertunities_status.id Where oppertunities.state LIKE '%" & strSearch & "%' And oppertunities.deleted=0;"

                End If
            ' Account statements left-join customers_cat, so customers without a category are
            ' still searched on their own fields.
            Case "Accounts"
                If chkACCName.Checked = True Then

                    strsql = strsql & "SELECT customers.id, customers.customername, customers.customername FROM customers LEFT OUTER JOIN customers_cat ON customers.catid = customers_cat.id WHERE customers.customername LIKE '%" & strSearch & "%' And customers.deleted=0;"
                End If

                If chkACCEMail.Checked = True Then

                    strsql = strsql & "SELECT customers.id, customers.customername, customers.email FROM customers LEFT OUTER JOIN customers_cat ON customers.catid = customers_cat.id WHERE customers.email LIKE '%" & strSearch & "%' And customers.deleted=0;"
                End If

                If chkACCCat.Checked = True Then

                    ' Filtering on catname from the left join means customers without a category
                    ' never match the category search.
                    strsql = strsql & "SELECT customers.id, customers.customername, customers_cat.catname FROM customers LEFT OUTER JOIN customers_cat ON customers.catid = customers_cat.id WHERE customers_cat.catname LIKE '%" & strSearch & "%' And customers.deleted=0;"
                End If


                If chkACCTown.Checked = True Then

                    strsql = strsql & "SELECT customers.id, customers.customername, customers.town FROM customers LEFT OUTER JOIN customers_cat ON customers.catid = customers_cat.id WHERE customers.town LIKE '%" & strSearch & "%' And customers.deleted=0;"
                End If

                If chkACCBussArea.Checked = True Then

                    strsql = strsql & "SELECT customers.id, customers.customername, customers.business_area FROM customers LEFT OUTER JOIN customers_cat ON customers.catid = customers_cat.id WHERE customers.business_area LIKE '%" & strSearch & "%' And customers.deleted=0;"

                End If

                If chkACCCountry.Checked = True Then

                    strsql = strsql & "SELECT customers.id, customers.customername, customers.country FROM customers LEFT OUTER JOIN customers_cat ON customers.catid = customers_cat.id WHERE customers.country LIKE '%" & strSearch & "%' And customers.deleted=0;"

                End If

                ' This one checkbox adds two statements over customers_products, one on serial
                ' number and one on notes. Unlike the other account statements they carry no
                ' deleted=0 condition. The left join runs from customers_products, so a product
                ' whose CustomerID has no customers row still comes back, with a null id and name.
                If chkACCProducts.Checked = True Then

                    strsql = strsql & "SELECT customers.ID, customers.customername, customers_products.serialnum FROM customers_products LEFT OUTER JOIN customers ON customers_products.CustomerID = customers.ID where customers_products.serialnum like '%" & strSearch & "%';"
                    ' This matches the product's own notes, not the customer's; a product whose
                    ' serial number and notes both match appears twice.
                    strsql = strsql & "SELECT customers.ID, customers.customername, customers_products.notes FROM customers_products LEFT OUTER JOIN customers ON customers_products.CustomerID = customers.ID where customers_products.notes like '%" & strSearch & "%';"

                End If
                If chkACCAddress.Checked = True Then

                    strsql = strsql & "SELECT customers.id, customers.customername, customers.address FROM customers LEFT OUTER JOIN customers_cat ON customers.catid = customers_cat.id WHERE customers.address LIKE '%" & strSearch & "%' And customers.deleted=0;"

                End If
                If chkACCZip.Checked = True Then

                    strsql = strsql & "SELECT customers.id, customers.customername, customers.zipcode FROM customers LEFT OUTER JOIN customers_cat ON customers.catid = customers_cat.id WHERE customers.zipcode LIKE '%" & strSearch & "%' And customers.deleted=0;"

                End If
                If chkACCShipAddress.Checked = True Then

                    strsql = strsql & "SELECT customers.id, customers.customername, customers.shipment_address FROM customers LEFT OUTER JOIN customers_cat ON customers.catid = customers_cat.id WHERE customers.shipment_address LIKE '%" & strSearch & "%' And customers.deleted=0;"

                End If
                If chkACCShipZip.Checked = True Then

                    strsql = strsql & "SELECT customers.id, customers.customername, customers.shipment_zipcode FROM customers LEFT OUTER JOIN customers_cat ON customers.catid = customers_cat.id WHERE customers.shipment_zipcode LIKE '%" & strSearch & "%' And customers.deleted=0;"

                End If
                If chkACCBussState.Checked = True Then

                    strsql = strsql & "SELECT customers.id, customers.customername, customers.state FROM customers LEFT OUTER JOIN customers_cat ON customers.catid = customers_cat.id WHERE customers.state LIKE '%" & strSearch & "%' And customers.deleted=0;"

                End If
            ' Contact statements read contacts alone, and the first name fills the item text
            ' column in every one of them.
            Case "Contacts"
                If chkCONFirstname.Checked = True Then

                    strsql = strsql & "select contacts.id, contacts.firstname, contacts.firstname from contacts Where contacts.firstname LIKE '%" & strSearch & "%' And contacts.deleted=0;"


                End If
                If chkCONLastname.Checked = True Then

                    strsql = strsql & "select contacts.id, contacts.firstname, contacts.lastname from contacts Where contacts.lastname LIKE '%" & strSearch & "%' And contacts.deleted=0;"

                End If
                If chkCONEMail.Checked = True Then

                    strsql = strsql & "select contacts.id, contacts.firstname, contacts.email from contacts Where contacts.email LIKE '%" & strSearch & "%' And contacts.deleted=0;"

                End If
                If chkCONAccount.Checked = True Then

                    ' The Account checkbox searches the contact's own company column, not the
                    ' customers table.
                    strsql = strsql & "select contacts.id, contacts.firstname, contacts.company from contacts Where contacts.company LIKE '%" & strSearch & "%' And contacts.deleted=0;"

                End If

                If chkCONNotes.Checked = True Then

                    strsql = strsql & "select contacts.id, contacts.firstname, contacts.notes from contacts Where contacts.notes LIKE '%" & strSearch & "%' And contacts.deleted=0;"

                End If
                If chkCONAddress.Checked = True Then

                    strsql = strsql & "select contacts.id, contacts.firstname, contacts.address from contacts Where contacts.address LIKE '%" & strSearch & "%' And contacts.deleted=0;"

                End If
                If chkCONZip.Checked = True Then

                    strsql = strsql & "select contacts.id, contacts.firstname, contacts.zipcode from contacts Where contacts.zipcode LIKE '%" & strSearch & "%' And contacts.deleted=0;"

                End If
                If chkCONState.Checked = True Then

                    strsql = strsql & "select contacts.id, contacts.firstname, contacts.state from contacts Where contacts.state LIKE '%" & strSearch & "%' And contacts.deleted=0;"

                End If
            ' Product statements read products alone, with the product name as item text.
            Case "Products"
                If chkPROName.Checked = True Then

                    strsql = strsql & "Select id, name, name From products Where name LIKE '%" & strSearch & "%' And deleted=0;"

                End If

                If chkPROCompany.Checked = True Then

                    strsql = strsql & "Select id, name, company From products Where company LIKE '%" & strSearch & "%' And deleted=0;"

                End If

                If chkPROurl.Checked = True Then

                    strsql = strsql & "Select id, name, url From products Where url LIKE '%" & strSearch & "%' And deleted=0;"

                End If

                If chkPRONotes.Checked = True Then

                    strsql = strsql & "Select id, name, notes From products Where notes LIKE '%" & strSearch & "%' And deleted=0;"

                End If

                If chkPRODesc.Checked = True Then

                    strsql = strsql & "Select id, name, description From products Where description LIKE '%" & strSearch & "%' And deleted=0;"

                End If

            ' Support case statements inner-join status, users and products, so a case missing any
            ' of those three matching rows is never found.
            Case "Support Cases"
                If chkSCSummary.Checked = True Then

                    strsql = strsql & "select supportcases.id,supportcases.summary,supportcases.summary FROM ((supportcases INNER JOIN supportcase_status ON supportcases.statusid = supportcase_status.id) INNER JOIN users ON supportcases.assignedto = users.id) INNER JOIN products ON supportcases.productid = products.id where supportcases.summary LIKE '%" & strSearch & "%' And supportcases.deleted=0;"

                End If

                If chkSCStatus.Checked = True Then

                    strsql = strsql & "select supportcases.id,supportcases.summary,supportcase_status.statusname FROM ((supportcases INNER JOIN supportcase_status ON supportcases.statusid = supportcase_status.id) INNER JOIN users ON supportcases.assignedto = users.id) INNER JOIN products ON supportcases.productid = products.id where supportcase_status.statusname LIKE '%" & strSearch & "%' And supportcases.deleted=0;"

                End If

                If chkSCProduct.Checked = True Then

                    ' The match is on the joined product name, so one term returns every case for
                    ' products whose name contains it.
                    strsql = strsql & "select supportcases.id,supportcases.summary,products.name FROM ((supportcases INNER JOIN supportcase_status ON supportcases.statusid = supportcase_status.id) INNER JOIN users ON supportcases.assignedto = users.id) INNER JOIN products ON supportcases.productid = products.id where products.name LIKE '%" & strSearch & "%' And supportcases.deleted=0;"

                End If

                If chkSCdesc.Checked = True Then

                    strsql = strsql & "select supportcases.id,supportcases.summary,supportcases.description FROM ((supportcases INNER JOIN supportcase_status ON supportcases.statusid = supportcase_status.id) INNER JOIN users ON supportcases.assignedto = users.id) INNER JOIN products ON supportcases.productid = products.id where supportcases.description LIKE '%" & strSearch & "%' And supportcases.deleted=0;"

                End If

                If chkSCwork.Checked = True Then

                    strsql = strsql & "select supportcases.id,supportcases.summary,supportcases.workaround FROM ((supportcases INNER JOIN supportcase_status ON supportcases.statusid = supportcase_status.id) INNER JOIN users ON supportcases.assignedto = users.id) INNER JOIN products ON supportcases.productid = products.id where supportcases.workaround LIKE '%" & strSearch & "%' And supportcases.deleted=0;"

                End If
            ' KB statements inner-join products on productid, so an article without a matching
            ' product row is never found; the title fills the item text column.
            Case "KB"
                If chkKBNumber.Checked = True Then

                    strsql = strsql & "SELECT kb.id, kb.title,kb.kb_num FROM products INNER JOIN kb ON products.id = kb.productid where kb.kb_num LIKE '%" & strSearch & "%' And kb.deleted=0;"

                End If
                If chkKBProduct.Checked = True Then

                    ' Matching on the product name returns every article tied to each product
                    ' whose name contains the term.
                    strsql = strsql & "SELECT kb.id, kb.title,products.name FROM products INNER JOIN kb ON products.id = kb.productid where products.name LIKE '%" & strSearch & "%' And kb.deleted=0;"

                End If
                If chkKBTitle.Checked = True Then

                    strsql = strsql & "SELECT kb.id, kb.title,kb.title FROM products INNER JOIN kb ON products.id = kb.productid where kb.title LIKE '%" & strSearch & "%' And kb.deleted=0;"

                End If
                If chkKBurl.Checked = True Then

                    strsql = strsql & "SELECT kb.id, kb.title,kb.url FROM products INNER JOIN kb ON products.id = kb.productid where kb.url LIKE '%" & strSearch & "%' And kb.deleted=0;"

                End If
                If chkKBdesc.Checked = True Then

                    strsql = strsql & "SELECT kb.id, kb.title,kb.article FROM products INNER JOIN kb ON products.id = kb.productid where kb.article LIKE '%" & strSearch & "%' And kb.deleted=0;"

                End If
            ' User statements select usernames as item text, so the username heads each row
            ' whichever name field matched.
            Case "Users"
                If chkUSRFirstname.Checked = True Then

                    strsql = strsql & "Select id, usernames, firstname From users Where firstname LIKE '%" & strSearch & "%' And deleted=0;"

                End If
                If chkUSRLastname.Checked = True Then

                    strsql = strsql & "Select id, usernames, lastname From users Where lastname LIKE '%" & strSearch & "%' And deleted=0;"

                End If
                If chkUSREMail.Checked = True Then

                    strsql = strsql & "Select id, usernames, email From users Where email LIKE '%" & strSearch & "%' And deleted=0;"

                End If
                If chkUSRusername.Checked = True Then

                    strsql = strsql & "Select id, usernames, usernames From users Where usernames LIKE '%" & strSearch & "%' And deleted=0;"

                End If

        End Select
        ' A tab with nothing ticked, or a caption matching no Case, leaves strsql empty; returning
        ' here avoids sending an empty batch.
        If strsql = "" Then
            Exit Sub
        End If

        ' The caption reads New Search... while ListSearchResults runs. Afterwards it shows how
        ' many rows lvwResults holds, so three rows give Last Search...    3 Results. That count
        ' includes any duplicates from overlapping statements.
        Me.Text = "New Search..."
        ListSearchResults(strsql, Me.lvwResults, StatusBar)
        Me.Text = "Last Search...    " & lvwResults.Items.Count & " Results"

    End Sub
    ''' <summary>
    ''' Sets up the results columns and disables the controls on each search tab whose permission is
    ''' not granted.
    ''' </summary>
    Private Sub frmSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim c As Control
        Me.BackColor = System.Drawing.Color.White
        Me.lvwResults.View = View.Details

        ' The ID column has width 0, so each row's id from the first selected column is held in
        ' the row but not shown.
        Me.lvwResults.Columns.Add("ID", 0, HorizontalAlignment.Left)
        Me.lvwResults.Columns.Add("Item Description", 450, HorizontalAlignment.Left)
        Me.lvwResults.Columns.Add("Search Field", 450, HorizontalAlignment.Left)
        ' No search statement selects a fourth value for the View column.
        Me.lvwResults.Columns.Add("View", 150, HorizontalAlignment.Left)
        ' Each tab position is paired with one ItemPermission index, and any value other than 1
        ' disables every control on that page. The pairing is by position and the indices are not
        ' in tab order: 46 and 47 guard tabs 2 and 3, and 69 guards tab 8. Moving a tab in the
        ' designer therefore changes which permission locks it.
        If frmMain.ItemPermission(40) <> 1 Then
            For Each c In tabSearchOptions.Tabs(0).TabPage.Controls
                c.Enabled = False
            Next

        End If
        If frmMain.ItemPermission(41) <> 1 Then
            For Each c In tabSearchOptions.Tabs(1).TabPage.Controls
                c.Enabled = False
            Next
        End If

        If frmMain.ItemPermission(46) <> 1 Then
            For Each c In tabSearchOptions.Tabs(2).TabPage.Controls
                c.Enabled = False
            Next
        End If

        If frmMain.ItemPermission(47) <> 1 Then
            For Each c In tabSearchOptions.Tabs(3).TabPage.Controls
                c.Enabled = False
            Next
        End If

        If frmMain.ItemPermission(42) <> 1 Then
            For Each c In tabSearchOptions.Tabs(4).TabPage.Controls
                c.Enabled = False
            Next
        End If

        If frmMain.ItemPermission(43) <> 1 Then
            For Each c In tabSearchOptions.Tabs(5).TabPage.Controls
                c.Enabled = False
            Next
        End If
        If frmMain.ItemPermission(45) <> 1 Then
            For Each c In tabSearchOptions.Tabs(6).TabPage.Controls
                c.Enabled = False
            Next
        End If

        If frmMain.ItemPermission(44) <> 1 Then
            For Each c In tabSearchOptions.Tabs(7).TabPage.Controls
                c.Enabled = False
            Next


        End If
        If frmMain.ItemPermission(69) <> 1 Then
            For Each c In tabSearchOptions.Tabs(8).TabPage.Controls
                c.Enabled = False
            Next
        End If
        ' Tab 9 with index 39 is the last pair checked; a tab added after it gets no permission
        ' check.
        If frmMain.ItemPermission(39) <> 1 Then
            For Each c In tabSearchOptions.Tabs(9).TabPage.Controls
                c.Enabled = False
            Next

        End If
    End Sub
#End Region


End Class
