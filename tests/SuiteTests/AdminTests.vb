Imports ZaltaLor
Imports SuiteTests.SalesTests

''' <summary>Jobs C15 to C19: users and groups, admin lists, e-mail, attachments and assign, CSV import.</summary>
Public Class AdminTests
    ''' <summary>
    ''' xUnit builds a new instance of the test class for every test, so each test here starts from
    ''' a fresh LoginClient call.
    ''' </summary>
    Public Sub New()
        LoginClient()
    End Sub

    <Fact>
    Public Sub NewUserInAGroupLogsInAndSavesTheirOptions()
        ClickTool("Users")
        OnUI(Sub()
                 Click(Forms.frmUsers.cmdAdd)
                 Dim frmEdit As frmUsersEdit = Forms.frmUsersEdit
                 frmEdit.txtFirstName.Text = "Jane"
                 frmEdit.txtUsername.Text = "jvella"
                 frmEdit.txtPassword.Text = "secret1"
                 ' The confirmation is deliberately different at first, so the first Update is
                 ' refused and the status names the missing confirmation. The line after the
                 ' assert then corrects it.
                 frmEdit.txtConfirmPassword.Text = "secret2"
                 Click(frmEdit.cmdUpdate)
                 ' The expected status is exact, including the trailing "; " after the last
                 ' required field.
                 Assert.Equal("Required fields: Password Confirmation; ", Found(frmEdit, "lblStatus").Text)
                 frmEdit.txtConfirmPassword.Text = "secret1"
                 Click(frmEdit.cmdUpdate)
                 Assert.Contains(Rows(Forms.frmUsers.lvwUsers), Function(r) r.Contains("jvella"))
             End Sub)
        ' Checked after the UI block returns: the user is saved but warned that, without a group,
        ' they cannot log in yet.
        Assert.Equal("The new user must be assigned to a User Group before they can login." & vbCrLf & vbCrLf & "Open the User Groups and assign the user to the correct User Group.", LastMessage())
        ' The new ID is kept so that, after logging in as jvella, Main.intCurrentUserID can be
        ' compared with the row the form wrote.
        Dim intUserID As Integer = CInt(Query("select id from users where usernames='jvella'").Rows(0)(0))
        ClickTool("User Groups")
        OnUI(Sub()
                 Click(Forms.frmUserGroups.cmdAdd)
                 Dim frmGroup As frmUserGroupEdit = Forms.frmUserGroupEdit
                 frmGroup.txtName.Text = "Field Sales"
                 SelectRow(frmGroup.lvwAllUsers, "jvella")
                 Click(frmGroup.cmdAdd)
                 Assert.Contains(Rows(frmGroup.lvwGroupUsers), Function(r) r.Contains("jvella"))
                 ' The second tab holds the permissions. Selecting Accounts and raising OnClick
                 ' fills lvwCatItems with that category's items, and every one of them is then
                 ' checked.
                 frmGroup.tabDetail.Tabs(1).Selected = True
                 SelectRow(frmGroup.lvwCat, "Accounts")
                 Raise(frmGroup.lvwCat, "OnClick", EventArgs.Empty)
                 For Each item As ListViewItem In frmGroup.lvwCatItems.Items
                     item.Checked = True
                 Next
                 Click(frmGroup.cmdUpdate)
                 Assert.Contains(Rows(Forms.frmUserGroups.lvwUserGroups), Function(r) r.Contains("Field Sales"))
             End Sub)
        ClickTool("Log Out")
        Login("jvella", "secret1")
        OnUI(Sub()
                 Assert.Equal(intUserID, Main.intCurrentUserID)
                 ' The logged-in user's permissions come only from the Field Sales group. Item 10
                 ' is expected granted (1) and item 7 not (0).
                 Assert.Equal(1, Main.ItemPermission(10))
                 Assert.Equal(0, Main.ItemPermission(7))
             End Sub)
        ClickTool("User Options")
        ' The path keeps its trailing "/". Both asserts below compare the whole string, so a
        ' stored value that lost or changed the separator would fail them.
        Dim strDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "suite_files") & "/"
        OnUI(Sub()
                 Forms.frmAdminUserOptions.txtAttachPath.Text = strDir
                 Click(Forms.frmAdminUserOptions.cmdUpdate)
                 Assert.Equal(strDir, Main.strTempFilePath)
             End Sub)
        ClickTool("Log Out")
        ' Logging out and back in proves the attachment path was stored for the user, not just
        ' held in Main for the session.
        Login("jvella", "secret1")
        OnUI(Sub() Assert.Equal(strDir, Main.strTempFilePath))
        ClickTool("Log Out")
        ' The test ends as the administrator again, and the assert confirms that session is user
        ' ID 1.
        Login("admin", "admin")
        OnUI(Sub() Assert.Equal(1, Main.intCurrentUserID))
    End Sub

    <Fact>
    Public Sub OptionsLeftUnsetByTheDefaultDataDoNotStopTheOthersLoading()
        ' send_mail is left NULL to mimic an option the default data never sets. opps_active=1 is
        ' the option that must still load past it.
        Exec("update users_options set send_mail=NULL, opps_active=1 where userid=1")
        ' The message count is taken before the options screen opens, so any message box raised
        ' while the options load makes the last assert fail.
        Dim intMessages As Integer = Messages.Count
        ClickTool("User Options")
        OnUI(Sub()
                 Assert.True(Forms.frmAdminUserOptions.chkOPPActive.Checked)
                 Forms.frmAdminUserOptions.Close()
             End Sub)
        Assert.Equal(intMessages, Messages.Count)
    End Sub

    <Fact>
    Public Sub AdministratorSelectedWithAnotherUserIsNotDeleted()
        ' A second active user, so the delete below can be tried on a selection of two rows that
        ' includes the administrator.
        Exec("insert into users (usernames, passwords, isactive, firstname, deleted) values ('temp', 'x', 1, 'Temp', 0)")
        ClickTool("Users")
        Try
            OnUI(Sub()
                     Dim lvw As ListView = Forms.frmUsers.lvwUsers
                     ' Refresh so the row inserted straight into the database is listed.
                     Click(Forms.frmUsers.cmdRefresh)
                     ' Sorted by ID downwards, the administrator is not the first selected row.
                     For i As Integer = 1 To 2
                         ' Column 0 is clicked only while the top row is ID 1, and at most twice.
                         ' Each click re-sorts, so after the loop the administrator is no longer
                         ' the first row.
                         If lvw.Items(0).Text = "1" Then Raise(lvw, "OnColumnClick", New ColumnClickEventArgs(0))
                     Next
                     SelectRow(lvw, "admin", "temp")
                     Click(Forms.frmUsers.cmdDelete)
                 End Sub)
            ' The refusal message must appear even though the administrator is not the first
            ' selected row.
            Assert.Equal("The Administrator Cannot be deleted.", LastMessage())
            ' 0L because the column comes back as a boxed Long, and Assert.Equal on objects would
            ' not count a boxed Integer 0 as equal to it.
            Assert.Equal(0L, Query("select deleted from users where id=1").Rows(0)(0))
        Finally
            ' Runs even when an assert fails, so the administrator is never left marked deleted,
            ' which would stop later tests logging in as admin.
            Exec("update users set deleted=0 where id=1")
        End Try
    End Sub

    <Fact>
    Public Sub DeletedUserIsUndeleted()
        Exec("insert into users (usernames, passwords, isactive, firstname, deleted) values ('gone', 'x', 1, 'Gone', 0)")
        ClickTool("Users")
        OnUI(Sub()
                 Click(Forms.frmUsers.cmdRefresh)
                 SelectRow(Forms.frmUsers.lvwUsers, "gone")
                 Click(Forms.frmUsers.cmdDelete)
                 ' Deleting removes the row from the main list at once.
                 Assert.DoesNotContain(Rows(Forms.frmUsers.lvwUsers), Function(r) r.Contains("gone"))
                 Click(Forms.frmUsers.cmdUndelete)
                 SelectRow(Forms.frmUsersUndelete.lvwUsers, "gone")
                 ' Undelete works from its own list of deleted users, and the restored user must
                 ' reappear in frmUsers' list.
                 Click(Forms.frmUsersUndelete.cmdUndelete)
                 Assert.Contains(Rows(Forms.frmUsers.lvwUsers), Function(r) r.Contains("gone"))
             End Sub)
    End Sub

    <Fact>
    Public Sub CountryTemplateAndActionPlanAreSetUpAndThePlanGeneratesActivities()
        ClickTool("Setup Countries")
        OnUI(Sub()
                 Click(Forms.frmAdminCountries.cmdAdd)
                 Forms.frmAdminCountriesEdit.txtName.Text = "Atlantis"
                 Click(Forms.frmAdminCountriesEdit.cmdUpdate)
                 Assert.Contains(Rows(Forms.frmAdminCountries.lvwCountries), Function(r) r.Contains("Atlantis"))
             End Sub)
        ClickTool("E-Mail Templates")
        OnUI(Sub()
                 Click(Forms.frmAdminEmailTemplates.cmdAdd)
                 Forms.frmAdminEMailTemplateEdit.txtName.Text = "Welcome"
                 Forms.frmAdminEMailTemplateEdit.txtSubject.Text = "Welcome aboard"
                 Forms.frmAdminEMailTemplateEdit.txtBody.Text = "Glad to have you."
                 Click(Forms.frmAdminEMailTemplateEdit.cmdUpdate)
                 Assert.Contains(Rows(Forms.frmAdminEmailTemplates.lvwTemplates), Function(r) r.Contains("Welcome"))
             End Sub)
        ClickTool("Action Plans")
        OnUI(Sub()
                 Click(Forms.frmAdminActionPlans.cmdAdd)
                 Forms.frmAdminActionPlansEdit.txtName.Text = "Onboarding"
                 Click(Forms.frmAdminActionPlansEdit.cmdUpdate)
                 SelectRow(Forms.frmAdminActionPlans.lvwActionPlans, "Onboarding")
                 ' Double-clicking the selected plan opens it in frmAdminActionPlansEdit, where
                 ' items are added.
                 Raise(Forms.frmAdminActionPlans.lvwActionPlans, "OnDoubleClick", EventArgs.Empty)
                 Click(Forms.frmAdminActionPlansEdit.cmdAdd)
                 Dim frmItem As frmAdminActionPlansItemsEdit = Forms.frmAdminActionPlansItemsEdit
                 ' Index 1 is the second activity type in the combo.
                 frmItem.cboType.SelectedIndex = 1
                 frmItem.txtReference.Text = "Welcome call"
                 ' The item is timed for 9:00 AM, two days on from when the plan is applied.
                 frmItem.cboHourFrom.Text = "9"
                 frmItem.cboMinFrom.Text = "00"
                 frmItem.cboAMPMFrom.Text = "AM"
                 frmItem.cboDateCount.Text = "2"
                 frmItem.cboDateType.Text = "Day(s)"
                 Click(frmItem.cmdUpdate)
                 Assert.Contains(Rows(Forms.frmAdminActionPlansEdit.lvwPlanItems), Function(r) r.Contains("Welcome call"))
                 Click(Forms.frmAdminActionPlansEdit.cmdUpdate)
             End Sub)
        ' The account is inserted directly, assigned to user 1, so only the plan's effect on it is
        ' tested.
        Exec("insert into customers (customername, catid, isactive, ispartner, deleted, assignedto) values ('Plan Holdings', 0, 1, 0, 0, 1)")
        OpenAccount("Plan Holdings")
        OnUI(Sub()
                 MenuItem("Set Action Plan", Forms.frmAccountsEdit).PerformClick()
                 Forms.frmActionPlanGenerate.cboActionPlans.Text = "Onboarding"
                 ' Choosing the plan by its text must list its single item before Update generates
                 ' activities.
                 Assert.Equal(1, Forms.frmActionPlanGenerate.lvwPlanItems.Items.Count)
                 Click(Forms.frmActionPlanGenerate.cmdUpdate)
                 Forms.frmAccountsEdit.Close()
             End Sub)
        Assert.Equal("Action Plan Generation Completed.", LastMessage())
        ' Exactly one activity carrying the item's reference must exist for this account, so the
        ' plan generated it once.
        Assert.Equal(1, Query("select count(*) from activities a join customers c on a.customerid = c.id where c.customername = 'Plan Holdings' and a.reference = 'Welcome call'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub EMailFromATemplateIsQueuedOnTheServer()
        ' The template belongs to user 1, the administrator the test runs as, so it shows in the
        ' template picker.
        Exec("insert into mailtemplate (templatename, templatedescription, mailsubject, mailbody, userid) values ('Follow up', '', 'Following up', 'As promised.', 1)")
        Exec("insert into customers (customername, email, catid, isactive, ispartner, deleted, assignedto) values ('Mail Order Co', 'orders@localhost', 0, 1, 0, 0, 1)")
        OpenAccount("Mail Order Co")
        OnUI(Sub()
                 MenuItem("Send E-Mail", Forms.frmAccountsEdit).PerformClick()
                 Dim frmSend As frmEMailSend = Forms.frmEMailSend
                 ' The To box is filled from the account's e-mail column when sending from the
                 ' account.
                 Assert.Equal("orders@localhost", frmSend.txtTo.Text)
                 MenuItem("E-Mail Templates", frmSend).PerformClick()
                 SelectRow(Forms.frmEMailSendTemplates.lvwTemplates, "Follow up")
                 Click(Forms.frmEMailSendTemplates.cmdSelect)
                 Assert.Equal("Following up", frmSend.txtSubject.Text)
                 ' Picks the option that queues the mail in the mailmsg table rather than sending
                 ' it another way.
                 frmSend.optJaldetiaServer.Checked = True
                 frmSend.txtCC.Text = "accounts@localhost"
                 MenuItem("Send", frmSend).PerformClick()
                 Forms.frmAccountsEdit.Close()
             End Sub)
        ' One queued row is expected for the To address and one for the CC address, both with the
        ' template's subject.
        Assert.Equal(1, Query("select count(*) from mailmsg where senderaddress='orders@localhost' and subject='Following up'").Rows(0)(0))
        Assert.Equal(1, Query("select count(*) from mailmsg where senderaddress='accounts@localhost' and subject='Following up'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub AttachmentIsAddedExtractedAndDeletedAndTwoAccountsAreAssigned()
        Dim strDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "suite_attach") & "/"
        ' CreateDirectory does nothing if the folder already exists. It must run before
        ' File.Delete, which needs the folder but does not fail when the file is absent.
        IO.Directory.CreateDirectory(strDir)
        Dim strFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "terms.txt")
        IO.File.WriteAllText(strFile, "Net 30 days")
        ' An extracted copy left by an earlier run is removed, so the read after the wait proves
        ' this run wrote the file.
        IO.File.Delete(strDir & "terms.txt")
        ' Both accounts start assigned to 0, so the count at the end only sees the assignment made
        ' here.
        Exec("insert into customers (customername, catid, isactive, ispartner, deleted, assignedto) values ('Paperwork Ltd', 0, 1, 0, 0, 0), ('Paperclip Ltd', 0, 1, 0, 0, 0)")
        Exec("insert into users (usernames, passwords, isactive, firstname, deleted) values ('helper', 'x', 1, 'Helper', 0)")
        OpenAccount("Paperwork Ltd")
        ' Declared outside the UI block so the polling loop below can watch the viewer the block
        ' opens.
        Dim frmViewer As frmAttachProgressViewer = Nothing
        OnUI(Sub()
                 ' The extract step writes into Main.strTempFilePath, so it is pointed at the
                 ' folder checked later.
                 Main.strTempFilePath = strDir
                 Dim frmAccount As frmAccountsEdit = Forms.frmAccountsEdit
                 ' The fourth tab holds the account's attachment list and buttons.
                 frmAccount.tabDetail.Tabs(3).Selected = True
                 Click(frmAccount.cmdAddAttach)
                 Forms.frmAttachEdit.txtFileName.Text = strFile
                 Click(Forms.frmAttachEdit.cmdUpdate)
                 Assert.Contains(Rows(frmAccount.lvwAttach), Function(r) r.Contains("terms.txt"))
                 SelectRow(frmAccount.lvwAttach, "terms.txt")
                 Click(frmAccount.cmdAttachExtract)
                 frmViewer = Forms.frmAttachProgressViewer
             End Sub)
        ' The viewer's worker writes the file, and the viewer closes when the worker has finished;
        ' the next step waits for both.
        Dim bDone As Boolean = False
        ' Polls up to 100 times, 100 ms apart, about ten seconds in all. bDone stays False if the
        ' viewer never finishes, and the assert after the loop fails.
        For intWait As Integer = 1 To 100
            OnUI(Sub() bDone = Not frmViewer.BackgroundWorkerDownload.IsBusy AndAlso Not frmViewer.Visible)
            If bDone Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.True(bDone)
        Assert.Equal("Net 30 days", IO.File.ReadAllText(strDir & "terms.txt"))
        OnUI(Sub()
                 Dim frmAccount As frmAccountsEdit = Forms.frmAccountsEdit
                 SelectRow(frmAccount.lvwAttach, "terms.txt")
                 Click(frmAccount.cmdDeleteAttach)
                 ' Deleting the only attachment must leave the list empty.
                 Assert.Empty(frmAccount.lvwAttach.Items)
                 frmAccount.Close()
                 ' The account form is closed first, then both new accounts are selected together
                 ' in the accounts list and assigned in one step.
                 SelectRow(Forms.frmAccounts.lvwAccounts, "Paperwork Ltd", "Paperclip Ltd")
                 Click(Forms.frmAccounts.cmdAssign)
                 Forms.frmAssignTo.cboAssign.Text = "helper"
                 Click(Forms.frmAssignTo.cmdOK)
             End Sub)
        ' Both "Paper" accounts must now point at the helper user.
        Assert.Equal(2, CInt(Query("select count(*) from customers c join users u on c.assignedto = u.id where u.usernames='helper' and c.customername like 'Paper%'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub CsvFileOfThreeAccountsIsValidatedAndImported()
        Dim strFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "accounts.csv")
        ' A header line and three data rows, each with 14 comma-separated fields.
        IO.File.WriteAllLines(strFile, New String() {
            "number,name,address,zip,shipaddress,shipzip,town,country,phone,fax,mobile,email,type,size",
            "A1,Harbour Bakery,1 Quay,VLT1000,,,Valletta,Malta,21000010,,,bakery@localhost,Retail,12",
            "A2,Citadel Books,2 Gate,VCT1000,,,Victoria,Malta,21000011,,,books@localhost,Retail,4",
            "A3,Marsa Motors,3 Road,MRS1000,,,Marsa,Malta,21000012,,,motors@localhost,Trade,30"})
        ClickTool("Import CSV File")
        OnUI(Sub()
                 Dim frm As frmImportCSV = Forms.frmImportCSV
                 frm.txtFilePath.Text = strFile
                 frm.cboDelimiter.Text = ","
                 frm.chkFirstLineHeader.Checked = True
                 frm.cboImportInto.Text = "Contacts"
                 Click(frm.cmdImport)
                 ' Importing into Contacts is refused because the file has 14 columns and Contacts
                 ' needs 10, so nothing is written before the target is switched to Accounts.
                 Assert.Equal("14 Columns found. Contacts must have 10 Columns.", frm.lblImportStatus.Text)
                 frm.cboImportInto.Text = "Accounts"
                 Click(frm.cmdValidate)
                 ' With the first line taken as a header, validation counts 3 data rows, not 4.
                 Assert.Equal("14 Field Columns Found. 3 Row(s) of Data Found.", frm.lblValidateStatus.Text)
                 Click(frm.cmdImport)
             End Sub)
        Assert.Equal(3, CInt(Query("select count(*) from customers where customername in ('Harbour Bakery', 'Citadel Books', 'Marsa Motors') and country='Malta'").Rows(0)(0)))
        ' The 12th field of the second row lands in the account's email column.
        Assert.Equal("books@localhost", Query("select email from customers where customername='Citadel Books'").Rows(0)(0))
    End Sub
    <Fact>
    Public Sub CurrencyAndListValueAreAddedEditedAndRemoved()
        ClickTool("Setup Currency")
        OnUI(Sub()
                 Dim frm As frmAdminCurrency = Forms.frmAdminCurrency
                 Click(frm.cmdAdd)
                 Forms.frmAdminCurrencyEdit.txtName.Text = "Scudo"
                 Forms.frmAdminCurrencyEdit.chkActive.Checked = True
                 Click(Forms.frmAdminCurrencyEdit.cmdUpdate)
                 ' The edit form is closed by hand after Update, so the next double-click opens it
                 ' afresh.
                 Forms.frmAdminCurrencyEdit.Close()
                 SelectRow(frm.lvwCurrency, "Scudo")
                 Raise(frm.lvwCurrency, "OnDoubleClick", EventArgs.Empty)
                 Forms.frmAdminCurrencyEdit.txtName.Text = "Scudo Maltese"
                 Click(Forms.frmAdminCurrencyEdit.cmdUpdate)
                 Forms.frmAdminCurrencyEdit.Close()
                 SelectRow(frm.lvwCurrency, "Scudo Maltese")
                 ' A left mouse click on the selected row is raised before Delete, so the screen
                 ' takes that row as the current one.
                 Raise(frm.lvwCurrency, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                 Click(frm.cmdDelete)
             End Sub)
        ' Deleting a currency only marks it inactive. The row stays, and isactive is read as 0.
        Assert.Equal(0, CInt(Query("select isactive from currency_types where currency_name='Scudo Maltese'").Rows(0)(0)))
        ClickTool("Setup List Values")
        OnUI(Sub()
                 Dim frm As frmAdminListValues = Forms.frmAdminListValues
                 ' First throws when no child of the first root node is tagged customers_cat,
                 ' which fails the test at this point.
                 Dim nodeCategories As TreeNode = frm.tvwListValues.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) CStr(n.Tag) = "customers_cat")
                 ' Raising the node click loads that list's values into lvwListValues before Add.
                 Raise(frm.tvwListValues, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(nodeCategories, MouseButtons.Left, 1, 0, 0))
                 Click(frm.cmdAdd)
                 Forms.frmAdminListValuesEdit.txtValue.Text = "Wholesale"
                 Click(Forms.frmAdminListValuesEdit.cmdUpdate)
                 Forms.frmAdminListValuesEdit.Close()
                 SelectRow(frm.lvwListValues, "Wholesale")
                 Click(frm.cmdEdit)
                 Forms.frmAdminListValuesEdit.txtValue.Text = "Wholesale trade"
                 Click(Forms.frmAdminListValuesEdit.cmdUpdate)
                 Forms.frmAdminListValuesEdit.Close()
                 Assert.Contains(Rows(frm.lvwListValues), Function(r) r.Contains("Wholesale trade"))
                 SelectRow(frm.lvwListValues, "Wholesale trade")
                 Click(frm.cmdDelete)
                 ' After deletion, no row contains even "Wholesale", so neither the old nor the
                 ' edited value survives.
                 Assert.DoesNotContain(Rows(frm.lvwListValues), Function(r) r.Contains("Wholesale"))
             End Sub)
    End Sub
    ''' <summary>The node of the tree, at any depth, whose Tag is the text.</summary>
    Private Shared Function NodeTagged(ByVal tvw As TreeView, ByVal strTag As String) As TreeNode
        Dim pending As New Queue(Of TreeNode)(tvw.Nodes.Cast(Of TreeNode)())
        Do While pending.Count > 0
            Dim node As TreeNode = pending.Dequeue()
            If CStr(node.Tag) = strTag Then Return node
            For Each child As TreeNode In node.Nodes
                pending.Enqueue(child)
            Next
        Loop
        Return Nothing
    End Function

    ''' <summary>
    ''' Raises the tree's node click as a single left click, which is how these screens get the node
    ''' whose items they should list.
    ''' </summary>
    Private Shared Sub ClickNode(ByVal tvw As TreeView, ByVal node As TreeNode)
        Raise(tvw, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0))
    End Sub

    <Fact>
    Public Sub DuplicateFieldCustomFieldAndFolderRestrictionTakeEffect()
        ClickTool("Duplicate Fields")
        OnUI(Sub()
                 Dim frm As frmAdminDuplicateFields = Forms.frmAdminDuplicateFields
                 ' Picks the customers module, so the new duplicate rule applies to accounts.
                 ClickNode(frm.tvwModules, NodeTagged(frm.tvwModules, "customers"))
                 Click(frm.cmdAdd)
                 ' The field is picked by its key. The list then shows it by its caption, Account
                 ' Name.
                 Forms.frmAdminDuplicateFieldsEdit.cboField.SelectedValue = "customers.customername"
                 Forms.frmAdminDuplicateFieldsEdit.chkCheck.Checked = True
                 Click(Forms.frmAdminDuplicateFieldsEdit.cmdUpdate)
                 Forms.frmAdminDuplicateFieldsEdit.Close()
                 Assert.Contains(Rows(frm.lvwDuplicateFields), Function(r) r.Contains("Account Name"))
             End Sub)
        ' An account of this name already exists, so creating it again through the form must trip
        ' the new duplicate check.
        Exec("insert into customers (customername, catid, isactive, ispartner, deleted, assignedto) values ('Twin Ltd', 0, 1, 0, 0, 1)")
        ClickTool("Accounts")
        OnUI(Sub()
                 Click(Forms.frmAccounts.cmdAdd)
                 Forms.frmAccountsEdit.txtName.Text = "Twin Ltd"
                 Click(Forms.frmAccountsEdit.cmdUpdate)
             End Sub)
        ' Only the start of the message is fixed. The field list that follows it is not checked.
        Assert.StartsWith("Duplicate values have been found in the following field(s): ", LastMessage())
        ClickTool("Duplicate Fields")
        OnUI(Sub()
                 Dim frm As frmAdminDuplicateFields = Forms.frmAdminDuplicateFields
                 SelectRow(frm.lvwDuplicateFields, "Account Name")
                 Click(frm.cmdDelete)
                 ' The rule is removed again and the list must be empty, so later account saves
                 ' are not stopped by it.
                 Assert.Empty(frm.lvwDuplicateFields.Items)
             End Sub)

        ClickTool("Custom Fields")
        OnUI(Sub()
                 Dim frm As frmAdminCustomFields = Forms.frmAdminCustomFields
                 ClickNode(frm.tvwCustomFields, NodeTagged(frm.tvwCustomFields, "customers_cusfields"))
                 Click(frm.cmdAdd)
                 Dim frmField As frmAdminCustomFieldsEdit = Forms.frmAdminCustomFieldsEdit
                 frmField.cboFieldType.Text = "LIST"
                 frmField.txtFieldLabel.Text = "Region"
                 ' The field is saved with Update before its list items are opened, and saved
                 ' again after the label changes.
                 Click(frmField.cmdUpdate)
                 Click(frmField.cmdListItems)
                 Click(Forms.frmAdminCustomFieldsListValues.cmdAdd)
                 Forms.frmAdminCustomFieldsListValuesEdit.txtValue.Text = "North"
                 Click(Forms.frmAdminCustomFieldsListValuesEdit.cmdUpdate)
                 Assert.Contains(Rows(Forms.frmAdminCustomFieldsListValues.lvwListValues), Function(r) r.Contains("North"))
                 frmField.txtFieldLabel.Text = "Sales Region"
                 Click(frmField.cmdUpdate)
                 ' The custom field list must show the new label, proving the second Update
                 ' changed the saved field.
                 Assert.Contains(Rows(frm.lvwCustomFields), Function(r) r.Contains("Sales Region"))
                 SelectRow(frm.lvwCustomFields, "Sales Region")
                 Click(frm.cmdDelete)
                 Assert.DoesNotContain(Rows(frm.lvwCustomFields), Function(r) r.Contains("Sales Region"))
             End Sub)

        Exec("insert into products (name, deleted) values ('Folder Product', 0)")
        ' Both cases use max(id) of products, the product just inserted. Their summaries name the
        ' status each is expected to show under the folder.
        Exec("insert into supportcases (statusid, productid, summary, assignedto, createdby, foundby, deleted) select 1, max(id), 'Open paper jam', 1, 1, 1, 0 from products")
        Exec("insert into supportcases (statusid, productid, summary, assignedto, createdby, foundby, deleted) select 3, max(id), 'Closed paper jam', 1, 1, 1, 0 from products")
        ClickTool("Setup Folders")
        OnUI(Sub()
                 Dim frm As frmAdminFolders = Forms.frmAdminFolders
                 ClickNode(frm.tvwFolders, NodeTagged(frm.tvwFolders, "supportcase_folders"))
                 Click(frm.cmdAdd)
                 Forms.frmAdminFoldersEdit.txtFolderName.Text = "Open cases"
                 Click(Forms.frmAdminFoldersEdit.cmdUpdate)
                 Click(Forms.frmAdminFoldersEdit.cmdAdd)
                 Forms.frmAdminFoldersRestrictions.cboRestriction.Text = "Status"
                 Forms.frmAdminFoldersRestrictions.cboValue.Text = "Closed"
                 Click(Forms.frmAdminFoldersRestrictions.cmdUpdate)
                 ' One restriction exists after the first Update. It is then edited, not re-added,
                 ' from Closed to Open.
                 Assert.Equal(1, Forms.frmAdminFoldersEdit.lvwRestrictions.Items.Count)
                 Forms.frmAdminFoldersEdit.lvwRestrictions.Items(0).Selected = True
                 Click(Forms.frmAdminFoldersEdit.cmdEdit)
                 Forms.frmAdminFoldersRestrictions.cboValue.Text = "Open"
                 Click(Forms.frmAdminFoldersRestrictions.cmdUpdate)
                 Forms.frmAdminFoldersEdit.Close()
                 ' Any open cases screen is closed, so the next Cases tool builds its tree again
                 ' with the new folder.
                 If SalesTests.Shown("frmSupportCases") IsNot Nothing Then Forms.frmSupportCases.Close()
             End Sub)
        ClickTool("Cases")
        OnUI(Sub()
                 Dim tvw As TreeView = Forms.frmSupportCases.tvwTreeview
                 ' The new folder is looked up by its text among the children of the first root
                 ' node.
                 ClickNode(tvw, tvw.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "Open cases"))
                 Assert.Contains(Rows(Forms.frmSupportCases.lvwSupportCases), Function(r) r.Contains("Open paper jam"))
                 ' Only the open case passes the folder's Status = Open restriction, so the edit
                 ' to the restriction took effect.
                 Assert.DoesNotContain(Rows(Forms.frmSupportCases.lvwSupportCases), Function(r) r.Contains("Closed paper jam"))
             End Sub)
        ClickTool("Setup Folders")
        OnUI(Sub()
                 Dim frm As frmAdminFolders = Forms.frmAdminFolders
                 SelectRow(frm.lvwFolders, "Open cases")
                 Click(frm.cmdDelete)
                 ' The folder is deleted again, leaving the folder setup as it was.
                 Assert.DoesNotContain(Rows(frm.lvwFolders), Function(r) r.Contains("Open cases"))
             End Sub)
    End Sub
End Class
