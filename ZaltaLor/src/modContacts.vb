' Fills WinForms list views, combo boxes and the contact edit form from datasets returned by
' frmMain.Contacts, frmMain.Accounts and frmMain.AdminCustom. It also builds and reads the
' custom-field controls on tab index 7 of frmContactsEdit. Each list refresh clears the view, adds
' one item per row with subitems in a fixed column order, then calls a grouping routine that
' matches groups by subitem text, so column positions and group names must stay in step.
' LoadContactsCustomFields creates the custom-field controls, LoadContactsCustomFieldsData fills
' them, and UpdateContactsCustomFieldsData turns them into a delete-then-insert SQL batch; all
' three pair a control with a field row through the control's Tag, which holds the field id as
' text. A separate routine writes an HTML activity report for one contact to the user's temporary
' path and opens it.
Imports System.Data.SqlClient
Imports System.Data
Imports System.Math
Imports Microsoft.VisualBasic
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Shared
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid


Module modContacts

    ''' <summary>
    ''' Rebuilds the contacts list from rows matching strFilter, then regroups it. Subitem 1 holds
    ''' the company and subitem 10 holds the Active/Inactive label, and CreateContactsListViewGroups
    ''' reads those exact indexes, so adding or reordering columns here must be mirrored there.
    ''' </summary>
    Public Sub ContactsListRefresh(ByVal objListView As ListView, ByVal strGroupBy As String, ByVal strFilter As String)
        Dim dsContacts As DataSet
        dsContacts = frmMain.Contacts.ListContacts(strFilter)

        objListView.Items.Clear()
        ' Dropping any comparer left by an earlier column sort keeps the items in the order the
        ' dataset returns them.
        objListView.ListViewItemSorter = Nothing

        Dim drContacts As DataRow
        Dim liActItem As ListViewItem

        ' BeginUpdate and hiding the view suppress repainting while rows are added; both are
        ' undone right after the loop.
        objListView.BeginUpdate()
        objListView.Visible = False
        For Each drContacts In dsContacts.Tables("contacts").Rows
            ' The item's own text is the row id, so subitems start at index 1 (company) and end at
            ' index 10 (status).
            liActItem = objListView.Items.Add(drContacts.Item("id").ToString)
            liActItem.SubItems.Add(drContacts.Item("company").ToString)
            liActItem.SubItems.Add(drContacts.Item("contacttitle").ToString)
            liActItem.SubItems.Add(drContacts.Item("firstname").ToString)
            liActItem.SubItems.Add(drContacts.Item("lastname").ToString)
            liActItem.SubItems.Add(drContacts.Item("phone").ToString)
            liActItem.SubItems.Add(drContacts.Item("email").ToString)
            liActItem.SubItems.Add(drContacts.Item("state").ToString)
            liActItem.SubItems.Add(drContacts.Item("zipcode").ToString)

            If drContacts.Item("datecreated").ToString = "" Then
                liActItem.SubItems.Add(drContacts.Item("datecreated").ToString)
            Else
                liActItem.SubItems.Add(drContacts.Item("datecreated").ToString)
            End If

            ' Only a value equal to 1 counts as active; 0 or any other number is shown as
            ' Inactive.
            If drContacts.Item("isactive") = 1 Then
                liActItem.SubItems.Add("Active")
            Else
                liActItem.SubItems.Add("Inactive")
            End If

        Next

        objListView.EndUpdate()
        objListView.Visible = True

        dsContacts = Nothing
        drContacts = Nothing

        ' Grouping has to run after the loop because it assigns existing items to groups by
        ' comparing their text.
        CreateContactsListViewGroups(objListView, strGroupBy)
    End Sub

    ''' <summary>
    ''' Shows the default instance of frmContactsEdit and hands it the calling list view, filter and
    ''' group key, plus the ids of any linked account, opportunity, case or lead. It then copies the
    ''' contact's columns into the form's controls. The form's Tag receives the contact id as text.
    ''' If the query returns no row, the controls keep whatever they already held.
    ''' </summary>
    Public Sub LoadContactForEdit(ByVal intContactID As Integer, ByVal objListView As ListView, ByVal strFilter As String, ByVal strGroupBy As String, ByVal intAccountID As Integer, ByVal intOppID As Integer, ByVal intCaseID As Integer, ByVal intLeadID As Integer)
        ' The MDI parent and maximized state follow flags held on frmMain and are applied before
        ' Show so the form opens in the right mode.
        If frmMain.intEditViewMDI = 1 Then frmContactsEdit.MdiParent = frmMain
        If frmMain.intEditViewMAX = 1 Then frmContactsEdit.WindowState = FormWindowState.Maximized
        frmContactsEdit.Show()
        frmContactsEdit.Focus()
        frmContactsEdit.objContactsListView = objListView

        frmContactsEdit.strContactsEditFilter = strFilter
        frmContactsEdit.strContactsEditGroupBy = strGroupBy

        frmContactsEdit.intConAccountID = intAccountID
        frmContactsEdit.intConOppID = intOppID
        frmContactsEdit.intConCaseID = intCaseID
        frmContactsEdit.intConLeadID = intLeadID

        Dim dsContact As DataSet
        dsContact = frmMain.Contacts.GetContactForEdit(intContactID)

        Dim drContact As DataRow
        For Each drContact In dsContact.Tables("contact").Rows
            frmContactsEdit.Tag = drContact.Item("id").ToString
            frmContactsEdit.txtFirstName.Text = drContact.Item("firstname").ToString
            frmContactsEdit.txtLastName.Text = drContact.Item("lastname").ToString

            ' The column text is compared with 1 after VB conversion, so "1" ticks the box and any
            ' other value clears it.
            If drContact.Item("isactive").ToString = 1 Then
                frmContactsEdit.chkActive.Checked = True
            Else
                frmContactsEdit.chkActive.Checked = False
            End If

            frmContactsEdit.txtTitle.Text = drContact.Item("contacttitle").ToString
            frmContactsEdit.txtPhone.Text = drContact.Item("phone").ToString
            frmContactsEdit.txtFax.Text = drContact.Item("fax").ToString
            frmContactsEdit.txtMobile.Text = drContact.Item("mobile").ToString
            frmContactsEdit.txtEMail.Text = drContact.Item("email").ToString
            frmContactsEdit.txtCompany.Text = drContact.Item("company").ToString
            frmContactsEdit.txtNotes.Text = drContact.Item("notes").ToString
            frmContactsEdit.txtAddress.Text = drContact.Item("address").ToString
            frmContactsEdit.txtZIPCode.Text = drContact.Item("zipcode").ToString
            ' This selects by value, so it only takes effect if cboAssign's ValueMember holds the
            ' same text as the assignedto column.
            frmContactsEdit.cboAssign.SelectedValue = drContact.Item("assignedto").ToString
            frmContactsEdit.txtState.Text = drContact.Item("state").ToString
        Next

        dsContact = Nothing
        drContact = Nothing


    End Sub

    ''' <summary>
    ''' Binds a combo box to active, non-deleted contacts shown as "first, last", e.g. "Ann, Lee". A
    ''' blank entry with id 0 comes first so that "no contact" can be picked and stored as 0.
    ''' </summary>
    Public Sub ListContactsCombo(ByVal cboBox As ComboBox)

        Dim dtSourceTable As New DataTable
        Dim drNewRow As DataRow
        ' Columns added by name only are typed as String, so ids sit in the table as text, e.g. 0
        ' becomes "0", and a SelectedValue match elsewhere must use the same text.
        dtSourceTable.Columns.Add("id")
        dtSourceTable.Columns.Add("value")


        'Query the SQL database
        Dim dsContacts As DataSet
        dsContacts = frmMain.Contacts.ListContactsCombo(" where deleted=0 and isactive=1")

        'Rest combo box (delete previous values)
        cboBox.Items.Clear()

        ''Populate combo box with values returned
        cboBox.Visible = False

        ' The blank row is added before the contact rows so it is always the first entry in the
        ' list.
        drNewRow = dtSourceTable.NewRow()
        drNewRow.Item("id") = 0
        drNewRow.Item("value") = " "
        dtSourceTable.Rows.Add(drNewRow)

        Dim drProduct As DataRow
        For Each drProduct In dsContacts.Tables("contacts").Rows
            drNewRow = dtSourceTable.NewRow()
            drNewRow.Item("id") = drProduct.Item("id").ToString
            drNewRow.Item("value") = drProduct.Item("firstname").ToString & ", " & drProduct.Item("lastname").ToString
            dtSourceTable.Rows.Add(drNewRow)
        Next

        ' The table is bound once it is complete; DisplayMember and ValueMember then choose the
        ' shown text and the value returned by SelectedValue.
        cboBox.DataSource = dtSourceTable
        cboBox.DisplayMember = "value"
        cboBox.ValueMember = "id"

        cboBox.Visible = True

        dsContacts = Nothing
        dtSourceTable = Nothing
        drNewRow = Nothing

    End Sub
    ''' <summary>
    ''' Lists the activities linked to one contact in the column order id, type, reference,
    ''' description, due date, completed (Yes/No), user names and created date. No grouping is
    ''' applied, and the view is only hidden during the fill.
    ''' </summary>
    Public Sub ContactActivitiesListRefresh(ByVal objListView As ListView, ByVal intContactID As Integer)
        Dim dsActivities As DataSet
        dsActivities = frmMain.Contacts.ListActivitiesForContact(intContactID)


        objListView.Items.Clear()

        Dim drProducts As DataRow
        Dim liActItem As ListViewItem

        objListView.Visible = False
        For Each drProducts In dsActivities.Tables("activities").Rows
            liActItem = objListView.Items.Add(drProducts.Item("id").ToString)
            liActItem.SubItems.Add(drProducts.Item("typename").ToString)
            liActItem.SubItems.Add(drProducts.Item("reference").ToString)
            liActItem.SubItems.Add(drProducts.Item("description").ToString)

            If drProducts.Item("datedue").ToString = "" Then
                liActItem.SubItems.Add(drProducts.Item("datedue").ToString)
            Else
                liActItem.SubItems.Add(drProducts.Item("datedue").ToString)
            End If

            ' A completed value whose text converts to 1 shows "Yes"; every other value shows
            ' "No".
            If drProducts.Item("completed").ToString = 1 Then
                liActItem.SubItems.Add("Yes")
            Else
                liActItem.SubItems.Add("No")
            End If

            liActItem.SubItems.Add(drProducts.Item("usernames").ToString)

            If drProducts.Item("datecreated").ToString = "" Then
                liActItem.SubItems.Add(drProducts.Item("datecreated").ToString)
            Else
                liActItem.SubItems.Add(drProducts.Item("datecreated").ToString)
            End If


        Next
        objListView.Visible = True

        dsActivities = Nothing
        drProducts = Nothing
    End Sub

    ''' <summary>
    ''' An empty key removes all groups and returns at once. "Account" creates one group per account
    ''' name, sorted by name, and "Active" creates the two status groups; any other key leaves the
    ''' list ungrouped. Items whose text matches no group stay outside every group and appear in the
    ''' view's default group.
    ''' </summary>
    Public Sub CreateContactsListViewGroups(ByVal objListView As ListView, ByVal strGroupBy As String)
        Dim i As Integer
        Dim j As Integer

        Dim w As Integer
        Dim d As Integer

        If strGroupBy = "" Then
            objListView.Groups.Clear()
            Exit Sub
        End If

        objListView.Visible = False

        objListView.Groups.Clear()

        Select Case strGroupBy
            Case "Account"
                Dim dsCompanies As DataSet
                dsCompanies = frmMain.Accounts.ListAccounts(" order by customers.customername")

                Dim drCompany As DataRow

                For Each drCompany In dsCompanies.Tables("accounts").Rows
                    objListView.Groups.Add(New ListViewGroup(drCompany.Item("customername").ToString))
                Next

                ' Every item is compared with every group, so the cost is items × groups, e.g. 500
                ' contacts and 200 accounts make 100,000 comparisons. ListViewGroup.ToString
                ' returns the header, so the company subitem must equal the account name exactly.
                ' The loop never exits early, so if two accounts share a name the later group
                ' wins.
                For w = 0 To objListView.Items.Count - 1
                    For i = 0 To objListView.Groups.Count - 1
                        If objListView.Items.Item(w).SubItems.Item(1).Text = objListView.Groups.Item(i).ToString Then
                            objListView.Items.Item(w).Group = objListView.Groups.Item(i)
                        End If
                    Next
                Next

                dsCompanies = Nothing
                drCompany = Nothing
            Case "Active"
                objListView.Groups.Add(New ListViewGroup("Active"))
                objListView.Groups.Add(New ListViewGroup("Inactive"))
                For d = 0 To objListView.Items.Count - 1
                    For j = 0 To objListView.Groups.Count - 1
                        ' Subitem 10 is the "Active"/"Inactive" text written by
                        ' ContactsListRefresh, which matches these two group headers.
                        If objListView.Items.Item(d).SubItems.Item(10).Text = objListView.Groups.Item(j).ToString Then
                            objListView.Items.Item(d).Group = objListView.Groups.Item(j)
                        End If
                    Next
                Next
        End Select
        objListView.Visible = True

    End Sub

    ''' <summary>
    ''' Lists the opportunities of one contact, then hands grouping to CreateOppListViewGroups with
    ''' the same key. The deal value and currency share one column, joined by two spaces, e.g. "5000
    ''' EUR".
    ''' </summary>
    Public Sub ContactOppListRefresh(ByVal objListView As ListView, ByVal strGroupBy As String, ByVal intContactID As Integer)
        Dim dsOpps As DataSet
        dsOpps = frmMain.Contacts.ListOppsForContact(intContactID)


        objListView.Items.Clear()

        Dim drOpportunities As DataRow
        Dim liOppItem As ListViewItem

        objListView.Visible = False
        For Each drOpportunities In dsOpps.Tables("opps").Rows
            liOppItem = objListView.Items.Add(drOpportunities.Item("id").ToString)
            liOppItem.SubItems.Add(drOpportunities.Item("statusname").ToString)
            liOppItem.SubItems.Add(drOpportunities.Item("name").ToString)
            liOppItem.SubItems.Add(drOpportunities.Item("usernames").ToString)
            liOppItem.SubItems.Add(drOpportunities.Item("dealvalue").ToString & "  " & drOpportunities.Item("dealcurrency").ToString)
            liOppItem.SubItems.Add(drOpportunities.Item("dealranking").ToString)
            liOppItem.SubItems.Add(drOpportunities.Item("percentageofclose").ToString)
            liOppItem.SubItems.Add(drOpportunities.Item("email").ToString)
            liOppItem.SubItems.Add(drOpportunities.Item("country").ToString)

            If drOpportunities.Item("datecreated").ToString = "" Then
                liOppItem.SubItems.Add(drOpportunities.Item("datecreated").ToString)
            Else
                liOppItem.SubItems.Add(drOpportunities.Item("datecreated").ToString)
            End If

        Next

        objListView.Visible = True

        dsOpps = Nothing
        drOpportunities = Nothing

        CreateOppListViewGroups(objListView, strGroupBy)

    End Sub

    ''' <summary>
    ''' Lists the accounts linked to one contact; ispartner text equal to 1 shows "Partner" and
    ''' anything else shows "Account". CreateAccountsListViewGroups then applies the group key.
    ''' </summary>
    Public Sub ContactAccountsListRefresh(ByVal objListView As ListView, ByVal strGroupBy As String, ByVal intContactID As Integer)
        Dim dsAccounts As DataSet
        dsAccounts = frmMain.Contacts.ListAccountsForContact(intContactID)


        objListView.Items.Clear()

        Dim drAccounts As DataRow
        Dim liActItem As ListViewItem

        objListView.Visible = False
        For Each drAccounts In dsAccounts.Tables("accounts").Rows
            liActItem = objListView.Items.Add(drAccounts.Item("id").ToString)
            liActItem.SubItems.Add(drAccounts.Item("customername").ToString)
            liActItem.SubItems.Add(drAccounts.Item("phone").ToString)
            liActItem.SubItems.Add(drAccounts.Item("fax").ToString)
            liActItem.SubItems.Add(drAccounts.Item("email").ToString)
            liActItem.SubItems.Add(drAccounts.Item("country").ToString)

            If drAccounts.Item("ispartner").ToString = 1 Then
                liActItem.SubItems.Add("Partner")
            Else
                liActItem.SubItems.Add("Account")
            End If

            liActItem.SubItems.Add(drAccounts.Item("datecreated").ToString)

        Next

        objListView.Visible = True

        dsAccounts = Nothing
        drAccounts = Nothing
        CreateAccountsListViewGroups(objListView, strGroupBy)
    End Sub
    ''' <summary>
    ''' For each field definition, in ordervalue order, this adds a label at left 9 and an input
    ''' control at left 160 on tab index 7, one row per definition spaced 30 pixels apart. fieldtype
    ''' picks the control: TEXT gives a text box, LIST a combo, CHECK a check box and DATE a date
    ''' picker. A definition of any other type gets only its label but still takes up a row. Each
    ''' input control's Tag is the field id, which links the control to stored values when they are
    ''' saved and loaded.
    ''' </summary>
    Public Sub LoadContactsCustomFields()
        Dim dsGrid As DataSet
        dsGrid = frmMain.AdminCustom.QueryDB("Select * From contacts_cusfields Order by ordervalue")

        Dim drGrid As DataRow
        Dim intTop As Integer
        Dim intFields As Integer
        Dim intListFields As Integer
        Dim intCheckFields As Integer
        Dim intDateFields As Integer
        intTop = 1
        intFields = 0
        intListFields = 0
        intCheckFields = 0
        intDateFields = 0

        For Each drGrid In dsGrid.Tables("query").Rows

            Dim lblField As New Label
            frmContactsEdit.tabDetail.Tabs.Item(7).TabPage.Controls.Add(lblField)
            lblField.Name = "lbl" & drGrid.Item("fieldcode").ToString
            ' intTop starts at 1, so the first row sits at Top 30 and the third at Top 90.
            lblField.Top = (30 * intTop)
            lblField.Left = 9
            lblField.Text = drGrid.Item("fieldname").ToString
            lblField.Visible = True

            Select Case drGrid.Item("fieldtype").ToString
                Case "TEXT"
                    intFields += 1
                    Dim txtField As New TextBox
                    frmContactsEdit.tabDetail.Tabs.Item(7).TabPage.Controls.Add(txtField)
                    txtField.Top = (30 * intTop)
                    txtField.Left = 160
                    txtField.Text = ""
                    txtField.Visible = True
                    txtField.Width = 300
                    txtField.Tag = drGrid.Item("id").ToString
                    ' The size text is converted to an Integer, so the box accepts at most
                    ' fieldsize characters.
                    txtField.MaxLength = drGrid.Item("fieldsize").ToString

                Case "LIST"
                    intListFields += 1
                    Dim cboField As New ComboBox
                    frmContactsEdit.tabDetail.Tabs.Item(7).TabPage.Controls.Add(cboField)
                    cboField.Top = (30 * intTop)
                    cboField.Left = 160
                    cboField.Text = ""
                    cboField.Visible = True
                    cboField.Width = 300
                    cboField.Tag = drGrid.Item("id").ToString

                    ' The combo's options come from contacts_cusfieldlist for this field id, which
                    ' lets stored item values select the matching entry.
                    LoadCustomComboValues(cboField, "contacts_cusfieldlist", drGrid.Item("id").ToString)

                Case "CHECK"
                    intCheckFields += 1
                    Dim chkField As New CheckBox
                    frmContactsEdit.tabDetail.Tabs.Item(7).TabPage.Controls.Add(chkField)
                    chkField.Top = (30 * intTop)
                    chkField.Left = 160
                    chkField.Text = ""
                    chkField.Visible = True
                    chkField.Width = 300
                    chkField.Tag = drGrid.Item("id").ToString

                Case "DATE"
                    intDateFields += 1
                    Dim dtField As New DateTimePicker
                    frmContactsEdit.tabDetail.Tabs.Item(7).TabPage.Controls.Add(dtField)
                    dtField.Top = (30 * intTop)
                    dtField.Left = 160
                    dtField.Text = ""
                    dtField.Visible = True
                    dtField.Width = 150
                    dtField.Tag = drGrid.Item("id").ToString
                    ' Formats 0 and 1 both show dd/MM/yyyy and format 2 shows time only; any other
                    ' value keeps the picker's default format. Because the save routine stores the
                    ' picker text, this choice also sets the stored text.
                    If drGrid.Item("fieldformat").ToString = 0 Then
                        dtField.Format = DateTimePickerFormat.Custom
                        dtField.CustomFormat = "dd/MM/yyyy"
                    End If

                    If drGrid.Item("fieldformat").ToString = 1 Then
                        dtField.Format = DateTimePickerFormat.Custom
                        dtField.CustomFormat = "dd/MM/yyyy"
                    End If

                    If drGrid.Item("fieldformat").ToString = 2 Then
                        dtField.Format = DateTimePickerFormat.Time
                    End If


            End Select

            ' The row counter moves on for every definition, including ones of unknown type, so
            ' rows never overlap.
            intTop = intTop + 1
        Next

        dsGrid = Nothing
        drGrid = Nothing

    End Sub

    ''' <summary>
    ''' Builds, but does not run, one SQL batch that first deletes every stored custom value for the
    ''' contact and then inserts one row per input control on tab index 7, in control order. The
    ''' caller must execute the returned text. Controls are recognised by exact type name, so a
    ''' derived control type would be skipped. For contact 42 with a text field id 5 holding O'Neil,
    ''' the result is "Delete From contacts_cusfieldval Where contactid=42;Insert Into
    ''' contacts_cusfieldval (fieldid, itemvalue, contactid) VALUES (5,'O''Neil',42);".
    ''' </summary>
    Public Function UpdateContactsCustomFieldsData(ByVal intConID As Integer) As String

        Dim strSQLUpdate As String
        strSQLUpdate = "Delete From contacts_cusfieldval Where contactid=" & intConID & ";"

        Dim strCheckValue As String
        Dim objCheck As CheckBox
        Dim objCombo As ComboBox
        Dim cntrl As Control
        For Each cntrl In frmContactsEdit.tabDetail.Tabs.Item(7).TabPage.Controls
            Select Case cntrl.GetType.Name
                Case "Label"
                Case "TextBox"
                    ' Single quotes in the text are doubled so the SQL string literal stays
                    ' closed.
                    strSQLUpdate = strSQLUpdate & "Insert Into contacts_cusfieldval (fieldid, itemvalue, contactid) VALUES (" & cntrl.Tag & ",'" & Replace(cntrl.Text, "'", "''") & "'," & intConID & ");"
                Case "ComboBox"
                    objCombo = cntrl
                    ' A non-empty combo text stores the selected id; an empty one stores '0', the
                    ' same value ClearContactsCustomFieldsData selects.
                    If cntrl.Text > "" Then
                        strSQLUpdate = strSQLUpdate & "Insert Into contacts_cusfieldval (fieldid, itemvalue, contactid) VALUES (" & cntrl.Tag & ",'" & objCombo.SelectedValue & "'," & intConID & ");"
                    Else
                        strSQLUpdate = strSQLUpdate & "Insert Into contacts_cusfieldval (fieldid, itemvalue, contactid) VALUES (" & cntrl.Tag & ", '0'," & intConID & ");"
                    End If

                Case "CheckBox"
                    objCheck = cntrl
                    If objCheck.Checked = True Then
                        ' Check boxes are stored as the text "1" or "0", which
                        ' LoadContactsCustomFieldsData compares with 1.
                        strCheckValue = 1
                    Else
                        strCheckValue = 0
                    End If
                    strSQLUpdate = strSQLUpdate & "Insert Into contacts_cusfieldval (fieldid, itemvalue, contactid) VALUES (" & cntrl.Tag & ",'" & strCheckValue & "'," & intConID & ");"

                Case "DateTimePicker"
                    ' The date is stored as the picker's displayed text, so its layout follows the
                    ' picker's format. LoadContactsCustomFieldsData reads it back.
                    strSQLUpdate = strSQLUpdate & "Insert Into contacts_cusfieldval (fieldid, itemvalue, contactid) VALUES (" & cntrl.Tag & ",'" & cntrl.Text & "'," & intConID & ");"

            End Select

        Next

        Return strSQLUpdate
    End Function

    ''' <summary>
    ''' The controls are cleared first, so fields without a stored row show default values. Each
    ''' stored row is then matched against every control by comparing fieldid with the control's Tag
    ''' as text. Any exception is logged through AddLog with code 1 and the current user id, and any
    ''' rows not yet applied are left unloaded.
    ''' </summary>
    Public Sub LoadContactsCustomFieldsData(ByVal intContactID As Integer)
        ClearContactsCustomFieldsData()
        Dim dsGrid As DataSet
        Dim drGrid As DataRow

        Try

            dsGrid = frmMain.AdminCustom.QueryDB("Select * From contacts_cusfieldval Where contactid=" & intContactID)

            For Each drGrid In dsGrid.Tables("query").Rows
                Dim objCheck As CheckBox
                Dim objCombo As ComboBox
                Dim cntrl As Control
                Dim objDate As DateTimePicker
                Dim objText As TextBox
                For Each cntrl In frmContactsEdit.tabDetail.Tabs.Item(7).TabPage.Controls

                    Select Case cntrl.GetType.Name

                        Case "Label"
                        Case "TextBox"
                            objText = cntrl
                            If drGrid.Item("fieldid").ToString = objText.Tag Then
                                objText.Text = drGrid.Item("itemvalue").ToString
                            End If
                        Case "ComboBox"
                            objCombo = cntrl
                            If drGrid.Item("fieldid").ToString = objCombo.Tag Then
                                objCombo.SelectedValue = drGrid.Item("itemvalue").ToString
                            End If
                        Case "CheckBox"
                            objCheck = cntrl
                            If drGrid.Item("fieldid").ToString = objCheck.Tag Then
                                ' The text "1" ticks the box and anything else clears it,
                                ' mirroring the values written on save.
                                If drGrid.Item("itemvalue").ToString = 1 Then
                                    objCheck.Checked = True
                                Else
                                    objCheck.Checked = False
                                End If
                            End If
                        Case "DateTimePicker"
                            objDate = cntrl
                            If drGrid.Item("fieldid").ToString = objDate.Tag Then
                                LoadCustomFieldDate(objDate, drGrid.Item("itemvalue").ToString)
                            End If

                    End Select

                Next
            Next
            dsGrid = Nothing
            drGrid = Nothing

        Catch ex As Exception
            dsGrid = Nothing
            drGrid = Nothing
            frmMain.AdminCustom.AddLog(1, "LoadContactsCustomFieldsData: " & ex.Message, 0, frmMain.intCurrentUserID)
        End Try
    End Sub
    ''' <summary>
    ''' Resets each custom-field input control to its empty state: text boxes to "", combos to the
    ''' value "0", check boxes off and date pickers to today. A date picker cannot be blank, so an
    ''' untouched picker is saved as today's date.
    ''' </summary>
    Public Sub ClearContactsCustomFieldsData()

        Dim objCheck As CheckBox
        Dim objCombo As ComboBox
        Dim cntrl As Control
        For Each cntrl In frmContactsEdit.tabDetail.Tabs.Item(7).TabPage.Controls

            Select Case cntrl.GetType.Name
                Case "Label"
                Case "TextBox"
                    Dim objText As TextBox
                    objText = cntrl
                    objText.Text = ""
                Case "ComboBox"
                    objCombo = cntrl
                    objCombo.SelectedValue = "0"
                Case "CheckBox"
                    objCheck = cntrl
                    objCheck.Checked = False
                Case "DateTimePicker"
                    Dim objDate As DateTimePicker
                    objDate = cntrl
                    objDate.Value = Today

            End Select

        Next

    End Sub

    ''' <summary>
    ''' Builds an HTML table of the activities linked to one contact, one column per Field added, in
    ''' the order they are added. Inner joins drop any activity whose type or user row is missing.
    ''' The assignee's name is split across firstname and lastname columns, and the second column
    ''' has a blank header so the two read as one name.
    ''' </summary>
    Public Function GenerateContactActivityReport(ByVal intConID As Integer, ByVal strConName As String) As Integer

        Dim dsReport As DataSet
        Dim objReport As New HTMLReportEngine.Report
        Dim objSect As New HTMLReportEngine.Section
        Dim objField As HTMLReportEngine.Field


        dsReport = frmMain.Reports.ReportDataSet("SELECT activities_types.typename, activities.reference, activities.description, users.firstname, users.lastname, " & _
    "activities.datedue, activities.timedue, activities.duration, activities.completed,activities.datecreated, activities.id, activities_linked.contactid " & _
    "FROM ((activities INNER JOIN activities_types ON activities.typeid = activities_types.id) " & _
    "INNER JOIN users ON activities.userid = users.id) INNER JOIN activities_linked ON activities.id = activities_linked.activityid Where activities_linked.contactid=" & intConID)

        ' The report keeps its own reference to the dataset through ReportSource, so clearing
        ' dsReport later does not remove its data.
        objReport.ReportSource = dsReport
        objReport.ReportTitle = strConName & " Activity Report"
        objReport.ReportFont = "Arial"
        objReport.IncludeTotal = False


        objField = New HTMLReportEngine.Field
        objField.FieldName = "typename"
        objField.HeaderName = "Type"
        objField.Width = 100
        objReport.ReportFields.Add(objField)
        objField = Nothing

        objField = New HTMLReportEngine.Field
        objField.FieldName = "reference"
        objField.HeaderName = "Reference"
        objField.Width = 200
        objReport.ReportFields.Add(objField)
        objField = Nothing

        objField = New HTMLReportEngine.Field
        objField.FieldName = "description"
        objField.HeaderName = "Description"
        objField.Width = 600
        objReport.ReportFields.Add(objField)
        objField = Nothing

        objField = New HTMLReportEngine.Field
        objField.FieldName = "firstname"
        objField.HeaderName = "Assigned To"
        objField.Width = 100
        objReport.ReportFields.Add(objField)
        objField = Nothing
        objField = New HTMLReportEngine.Field
        objField.FieldName = "lastname"
        objField.HeaderName = " "
        objField.Width = 100
        objReport.ReportFields.Add(objField)
        objField = Nothing

        objField = New HTMLReportEngine.Field
        objField.FieldName = "duration"
        objField.HeaderName = "Duration (Min)"
        objField.Width = 100
        objReport.ReportFields.Add(objField)
        objField = Nothing

        objField = New HTMLReportEngine.Field
        objField.FieldName = "datedue"
        objField.HeaderName = "Date Due"
        objField.Width = 100
        objReport.ReportFields.Add(objField)
        objField = Nothing

        objField = New HTMLReportEngine.Field
        objField.FieldName = "datecreated"
        objField.HeaderName = "Date Created"
        objField.Width = 100
        objReport.ReportFields.Add(objField)
        objField = Nothing

        objField = New HTMLReportEngine.Field
        objField.FieldName = "completed"
        objField.HeaderName = "Completed"
        objField.Width = 80
        objReport.ReportFields.Add(objField)
        objField = Nothing

        dsReport = Nothing

        'The path notated below is the location to which
        'the report will be saved.
        If frmMain.strTempFilePath = "" Then
            MsgBox("Please set the Attachments Default Path under user options before generating a report.", MsgBoxStyle.Critical, "DorvoTor")
            Exit Function
        End If
        ' The file name is fixed, so each report replaces the previous one at the same path.
        objReport.SaveReport(frmMain.strTempFilePath & "\activityreport.htm")

        Try
            ' Opening the file hands it to the default program for .htm files; any failure is
            ' ignored and the saved file stays on disk.
            Process.Start(frmMain.strTempFilePath & "\activityreport.htm")
        Catch ex As Exception
        End Try


    End Function

    ''' <summary>
    ''' Clears the five boxes first, so an id of 0 or a missing row leaves them empty. The name box
    ''' joins title, first and last name with single spaces, e.g. "Dr Ann Lee"; an empty title
    ''' leaves a leading space. The boxes are made read-only only when a contact was looked up; with
    ''' id 0 they keep their previous ReadOnly state.
    ''' </summary>
    Public Sub PreviewViewKeyContact(ByVal intContactID As Integer, ByVal objContactName As TextBox, ByVal objEMail As TextBox, ByVal objPhone As TextBox, ByVal objFax As TextBox, ByVal objMobile As TextBox)
        objContactName.Text = ""
        objPhone.Text = ""
        objFax.Text = ""
        objMobile.Text = ""
        objEMail.Text = ""

        If intContactID = 0 Then
            Exit Sub
        End If

        Dim dsContact As DataSet
        dsContact = frmMain.Contacts.GetContactForEdit(intContactID)

        Dim drContact As DataRow
        For Each drContact In dsContact.Tables("contact").Rows
            objContactName.Text = drContact.Item("contacttitle").ToString & " " & drContact.Item("firstname").ToString & " " & drContact.Item("lastname").ToString
            objPhone.Text = drContact.Item("phone").ToString
            objFax.Text = drContact.Item("fax").ToString
            objMobile.Text = drContact.Item("mobile").ToString
            objEMail.Text = drContact.Item("email").ToString
        Next

        objContactName.ReadOnly = True
        objPhone.ReadOnly = True
        objFax.ReadOnly = True
        objMobile.ReadOnly = True
        objEMail.ReadOnly = True

        dsContact = Nothing
        drContact = Nothing
    End Sub

    ''' <summary>
    ''' A Tab.Tag of 0 is handled as "no contact linked" and offers "Set Contact"; any other value
    ''' offers "Remove Contact Link". In VB a Nothing Tag also compares equal to 0. Only the
    ''' "Primary" tab has its fields unlocked and the create-contact link shown or hidden; other
    ''' tabs with no link just have their fields emptied.
    ''' </summary>
    Public Sub RefreshKeyContactsTab(ByVal objTabPage As Infragistics.Win.UltraWinTabControl.UltraTabPageControl, ByVal objContactName As TextBox, ByVal objEMail As TextBox, ByVal objPhone As TextBox, ByVal objFax As TextBox, ByVal objMobile As TextBox, ByVal objSetLink As LinkLabel, ByVal objCreateNewContact As LinkLabel)
        If objTabPage.Tab.Tag = 0 Then
            If objTabPage.Tab.Text = "Primary" Then
                objContactName.ReadOnly = False
                objPhone.ReadOnly = False
                objFax.ReadOnly = False
                objMobile.ReadOnly = False
                objEMail.ReadOnly = False
                objSetLink.Text = "Set Contact"
                objCreateNewContact.Visible = True
            Else
                objContactName.Text = ""
                objPhone.Text = ""
                objFax.Text = ""
                objMobile.Text = ""
                objEMail.Text = ""
                objSetLink.Text = "Set Contact"
            End If
        Else
            If objTabPage.Tab.Text = "Primary" Then
                objSetLink.Text = "Remove Contact Link"
                objCreateNewContact.Visible = False
            Else
                objSetLink.Text = "Remove Contact Link"
            End If
        End If
    End Sub
End Module
