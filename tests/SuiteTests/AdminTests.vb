Imports ZaltaLor
Imports SuiteTests.SalesTests

''' <summary>Jobs C15 to C19: users and groups, admin lists, e-mail, attachments and assign, CSV import.</summary>
Public Class AdminTests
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
                 frmEdit.txtConfirmPassword.Text = "secret2"
                 Click(frmEdit.cmdUpdate)
                 Assert.Equal("Required fields: Password Confirmation; ", Found(frmEdit, "lblStatus").Text)
                 frmEdit.txtConfirmPassword.Text = "secret1"
                 Click(frmEdit.cmdUpdate)
                 Assert.Contains(Rows(Forms.frmUsers.lvwUsers), Function(r) r.Contains("jvella"))
             End Sub)
        Assert.Equal("The new user must be assigned to a User Group before they can login." & vbCrLf & vbCrLf & "Open the User Groups and assign the user to the correct User Group.", LastMessage())
        Dim intUserID As Integer = CInt(Query("select id from users where usernames='jvella'").Rows(0)(0))
        ClickTool("User Groups")
        OnUI(Sub()
                 Click(Forms.frmUserGroups.cmdAdd)
                 Dim frmGroup As frmUserGroupEdit = Forms.frmUserGroupEdit
                 frmGroup.txtName.Text = "Field Sales"
                 SelectRow(frmGroup.lvwAllUsers, "jvella")
                 Click(frmGroup.cmdAdd)
                 Assert.Contains(Rows(frmGroup.lvwGroupUsers), Function(r) r.Contains("jvella"))
                 frmGroup.tabDetail.Tabs(1).Selected = True
                 frmGroup.lvwCat.Items(0).Selected = True
                 Raise(frmGroup.lvwCat, "OnClick", EventArgs.Empty)
                 For Each item As ListViewItem In frmGroup.lvwCatItems.Items
                     item.Checked = True
                 Next
                 Click(frmGroup.cmdUpdate)
                 Assert.Contains(Rows(Forms.frmUserGroups.lvwUserGroups), Function(r) r.Contains("Field Sales"))
             End Sub)
        ClickTool("Log Out")
        Login("jvella", "secret1")
        OnUI(Sub() Assert.Equal(intUserID, Main.intCurrentUserID))
        ClickTool("User Options")
        Dim strDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "suite_files") & "/"
        OnUI(Sub()
                 Forms.frmAdminUserOptions.txtAttachPath.Text = strDir
                 Click(Forms.frmAdminUserOptions.cmdUpdate)
                 Assert.Equal(strDir, Main.strTempFilePath)
             End Sub)
        Assert.Equal(strDir, Query("select tempdirpath from users_options where userid=" & intUserID).Rows(0)(0))
        ClickTool("Log Out")
        Login("admin", "admin")
        OnUI(Sub() Assert.Equal(1, Main.intCurrentUserID))
    End Sub

    <Fact>
    Public Sub DeletedUserIsUndeleted()
        Exec("insert into users (usernames, passwords, isactive, firstname, deleted) values ('gone', 'x', 1, 'Gone', 0)")
        ClickTool("Users")
        OnUI(Sub()
                 Click(Forms.frmUsers.cmdRefresh)
                 SelectRow(Forms.frmUsers.lvwUsers, "gone")
                 Click(Forms.frmUsers.cmdDelete)
                 Assert.DoesNotContain(Rows(Forms.frmUsers.lvwUsers), Function(r) r.Contains("gone"))
                 Click(Forms.frmUsers.cmdUndelete)
                 SelectRow(Forms.frmUsersUndelete.lvwUsers, "gone")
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
                 Raise(Forms.frmAdminActionPlans.lvwActionPlans, "OnDoubleClick", EventArgs.Empty)
                 Click(Forms.frmAdminActionPlansEdit.cmdAdd)
                 Dim frmItem As frmAdminActionPlansItemsEdit = Forms.frmAdminActionPlansItemsEdit
                 frmItem.cboType.SelectedIndex = 1
                 frmItem.txtReference.Text = "Welcome call"
                 frmItem.cboHourFrom.Text = "9"
                 frmItem.cboMinFrom.Text = "00"
                 frmItem.cboAMPMFrom.Text = "AM"
                 frmItem.cboDateCount.Text = "2"
                 frmItem.cboDateType.Text = "Day(s)"
                 Click(frmItem.cmdUpdate)
                 Assert.Contains(Rows(Forms.frmAdminActionPlansEdit.lvwPlanItems), Function(r) r.Contains("Welcome call"))
                 Click(Forms.frmAdminActionPlansEdit.cmdUpdate)
             End Sub)
        Exec("insert into customers (customername, catid, isactive, ispartner, deleted, assignedto) values ('Plan Holdings', 0, 1, 0, 0, 1)")
        OpenAccount("Plan Holdings")
        OnUI(Sub()
                 MenuItem("Set Action Plan", Forms.frmAccountsEdit).PerformClick()
                 Forms.frmActionPlanGenerate.cboActionPlans.Text = "Onboarding"
                 Assert.Equal(1, Forms.frmActionPlanGenerate.lvwPlanItems.Items.Count)
                 Click(Forms.frmActionPlanGenerate.cmdUpdate)
                 Forms.frmAccountsEdit.Close()
             End Sub)
        Assert.Equal("Action Plan Generation Completed.", LastMessage())
        Assert.Equal(1, Query("select count(*) from activities a join customers c on a.customerid = c.id where c.customername = 'Plan Holdings' and a.reference = 'Welcome call'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub EMailFromATemplateIsQueuedOnTheServer()
        Exec("insert into mailtemplate (templatename, templatedescription, mailsubject, mailbody, userid) values ('Follow up', '', 'Following up', 'As promised.', 1)")
        Exec("insert into customers (customername, email, catid, isactive, ispartner, deleted, assignedto) values ('Mail Order Co', 'orders@localhost', 0, 1, 0, 0, 1)")
        OpenAccount("Mail Order Co")
        OnUI(Sub()
                 MenuItem("Send E-Mail", Forms.frmAccountsEdit).PerformClick()
                 Dim frmSend As frmEMailSend = Forms.frmEMailSend
                 Assert.Equal("orders@localhost", frmSend.txtTo.Text)
                 MenuItem("E-Mail Templates", frmSend).PerformClick()
                 SelectRow(Forms.frmEMailSendTemplates.lvwTemplates, "Follow up")
                 Click(Forms.frmEMailSendTemplates.cmdSelect)
                 Assert.Equal("Following up", frmSend.txtSubject.Text)
                 frmSend.optJaldetiaServer.Checked = True
                 MenuItem("Send", frmSend).PerformClick()
                 Forms.frmAccountsEdit.Close()
             End Sub)
        Assert.Equal(1, Query("select count(*) from mailmsg where senderaddress='orders@localhost' and subject='Following up'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub AttachmentIsAddedExtractedAndDeletedAndTheAccountAssigned()
        Dim strDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "suite_attach") & "/"
        IO.Directory.CreateDirectory(strDir)
        Dim strFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "terms.txt")
        IO.File.WriteAllText(strFile, "Net 30 days")
        IO.File.Delete(strDir & "terms.txt")
        Exec("insert into customers (customername, catid, isactive, ispartner, deleted, assignedto) values ('Paperwork Ltd', 0, 1, 0, 0, 0)")
        OpenAccount("Paperwork Ltd")
        OnUI(Sub()
                 Main.strTempFilePath = strDir
                 Dim frmAccount As frmAccountsEdit = Forms.frmAccountsEdit
                 frmAccount.tabDetail.Tabs(3).Selected = True
                 Click(frmAccount.cmdAddAttach)
                 Forms.frmAttachEdit.txtFileName.Text = strFile
                 Click(Forms.frmAttachEdit.cmdUpdate)
                 Assert.Contains(Rows(frmAccount.lvwAttach), Function(r) r.Contains("terms.txt"))
                 SelectRow(frmAccount.lvwAttach, "terms.txt")
                 Click(frmAccount.cmdAttachExtract)
             End Sub)
        For intWait As Integer = 1 To 50
            If IO.File.Exists(strDir & "terms.txt") Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal("Net 30 days", IO.File.ReadAllText(strDir & "terms.txt"))
        OnUI(Sub()
                 Dim frmAccount As frmAccountsEdit = Forms.frmAccountsEdit
                 SelectRow(frmAccount.lvwAttach, "terms.txt")
                 Click(frmAccount.cmdDeleteAttach)
                 Assert.Empty(frmAccount.lvwAttach.Items)
                 frmAccount.Close()
                 SelectRow(Forms.frmAccounts.lvwAccounts, "Paperwork Ltd")
                 Click(Forms.frmAccounts.cmdAssign)
                 Click(Forms.frmAssignTo.cmdOK)
             End Sub)
        Assert.Equal(1, CInt(Query("select assignedto from customers where customername='Paperwork Ltd'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub CsvFileIsValidatedAndImportedIntoContacts()
        Dim strFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "contacts.csv")
        IO.File.WriteAllLines(strFile, New String() {
            "title,first,last,phone,mobile,fax,email,address,zip,notes",
            "Ms,Carmen,Vella,21000000,79000000,,carmen@localhost,1 Main St,SLM1000,",
            "Mr,Joseph,Camilleri,21000001,79000001,,joseph@localhost,2 Main St,MST2000,"})
        ClickTool("Import CSV File")
        OnUI(Sub()
                 Dim frm As frmImportCSV = Forms.frmImportCSV
                 frm.txtFilePath.Text = strFile
                 frm.cboDelimiter.Text = ","
                 frm.chkFirstLineHeader.Checked = True
                 frm.cboImportInto.Text = "Accounts"
                 Click(frm.cmdImport)
                 Assert.Equal("10 Columns found. Accounts must have 14 Columns.", frm.lblImportStatus.Text)
                 frm.cboImportInto.Text = "Contacts"
                 Click(frm.cmdValidate)
                 Assert.Equal("10 Field Columns Found. 2 Row(s) of Data Found.", frm.lblValidateStatus.Text)
                 Click(frm.cmdImport)
             End Sub)
        Assert.Equal(1, Query("select count(*) from contacts where firstname='Carmen' and lastname='Vella'").Rows(0)(0))
        Assert.Equal(1, Query("select count(*) from contacts where firstname='Joseph' and email='joseph@localhost' and zipcode='MST2000'").Rows(0)(0))
    End Sub
End Class
