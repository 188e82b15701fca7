''' <summary>
''' Job L1: each CalreZo service adds, lists, updates and deletes rows on the database that the
''' server's Create Database built, through the ADODB stand-in, and reads back what it wrote.
''' </summary>

Public Class ServiceTests
    ''' <summary>
    ''' Each Fact gets a new instance, so every test first makes sure the test database exists.
    ''' </summary>
    Public Sub New()
        EnsureDatabase()
    End Sub

    ''' <summary>
    ''' The service list and get methods return DataSets with their rows in the first table.
    ''' </summary>
    Private Shared Function Rows(ByVal ds As DataSet) As DataRowCollection
        Return ds.Tables(0).Rows
    End Function

    <Fact>
    Public Sub Accounts()
        Dim svc As New CalreZo.Accounts
        Dim id As Integer = svc.AddAccount("A-1", 0, "Acme Pty", "1 Main St", "", "Perth", "Australia", "555", "", "", "a@acme.example", "", 10, 1, 0, 0, 0, 0, "6000", "", 0, 1, "WA", "")
        ' AddAccount must return an id above zero, and LastLog() supplies the failure message for
        ' this assert.
        Assert.True(id > 0, LastLog())
        ' The filter is an SQL fragment beginning with and, so it follows a condition the service
        ' already applies.
        Assert.Equal("Acme Pty", Rows(svc.ListAccounts("and customers.id=" & id))(0)("customername"))
        ' Update returns the id it was given, and GetAccountForEdit then shows the new name.
        Assert.Equal(id, svc.UpdateAccount(id, "A-1", 0, "Acme Ltd", "1 Main St", "", "Perth", "Australia", "555", "", "", "a@acme.example", "", 10, 1, 0, 0, 0, "", "6000", "", 1, "WA", ""))
        Assert.Equal("Acme Ltd", Rows(svc.GetAccountForEdit(id))(0)("customername"))
        ' A custom field's text may hold a semicolon: the statements are split only between them.
        Assert.Equal(1, svc.UpdateAccountsCustomFields("Delete From customers_cusfieldval Where customerid=" & id & ";Insert Into customers_cusfieldval (fieldid, itemvalue, customerid) VALUES (1,'9am; 5pm'," & id & ");"))
        ' The value is read straight from the table. This shows both statements ran and the
        ' semicolon inside the quoted text stayed part of the value.
        Assert.Equal("9am; 5pm", Query("select itemvalue from customers_cusfieldval where customerid=" & id).Rows(0)(0))
        Dim intProduct As Integer = New CalreZo.Products().AddProduct("Widget", "", "", "", "", 0)
        ' The account is linked to a product created here, and exactly that one link must be
        ' listed.
        Assert.True(svc.AddAccountProduct(id, intProduct, "1/2/2026", "1/2/2027", "SN1", "Q1", "100", "", "AUD", 0, 0) > 0, LastLog())
        Assert.Equal(1, Rows(svc.ListProductsForAccount(id)).Count)
        ' After DeleteAccount, the same id filter lists nothing.
        svc.DeleteAccount(id, "")
        Assert.Equal(0, Rows(svc.ListAccounts("and customers.id=" & id)).Count)
    End Sub

    <Fact>
    Public Sub Contacts()
        Dim svc As New CalreZo.Contacts
        ' Contacts follow the same add, list, update, read and delete round trip, checked on
        ' lastname.
        Dim id As Integer = svc.AddContact(0, 1, "Ms", "Jane", "Doe", "555", "", "", "jane@doe.example", "Doe Inc", "2 High St", "", 1, 0, 0, 0, 0, "6000", 0, 1, "WA", 0)
        Assert.True(id > 0, LastLog())
        Assert.Equal("Doe", Rows(svc.ListContacts("and contacts.id=" & id))(0)("lastname"))
        Assert.Equal(id, svc.UpdateContact(id, 0, 1, "Ms", "Jane", "Smith", "555", "", "", "jane@doe.example", "Doe Inc", "2 High St", "", 1, 0, 0, "", "6000", 1, "WA"))
        Assert.Equal("Smith", Rows(svc.GetContactForEdit(id))(0)("lastname"))
        svc.DeleteContact(id, "")
        Assert.Equal(0, Rows(svc.ListContacts("and contacts.id=" & id)).Count)
    End Sub

    <Fact>
    Public Sub Activities()
        Dim svc As New CalreZo.Activities
        Dim intAccount As Integer = New CalreZo.Accounts().AddAccount("", 0, "Linked Pty", "", "", "", "", "", "", "", "", "", 0, 1, 0, 0, 0, 0, "", "", 0, 1, "", "")
        ' The account created above is passed in two argument positions, and ListActivityLinks
        ' must then report it by name. That method's result is read through Rows directly, unlike
        ' the DataSet methods.
        Dim id As Integer = svc.AddActivity(1, 1, 0, intAccount, "Call Acme", "About the order", "15/12/2026", "10:00 AM", 30, 0, 0, 0, 0, 0, intAccount, 0)
        Assert.True(id > 0, LastLog())
        Assert.Equal("Call Acme", Rows(svc.ListActivities("and activities.id=" & id))(0)("reference"))
        Assert.Equal("Linked Pty", svc.ListActivityLinks(id).Rows(0)("name"))
        ' The date and time are changed alone first, and then the full update marks the activity
        ' completed. datedue comes back in the text form it was given, and completed comes back as
        ' a Long.
        Assert.Equal(id, svc.UpdateActivityDateTime(id, "Call Acme", "16/12/2026", "11:00 AM", 30))
        Assert.Equal(id, svc.UpdateActivity(id, 1, 1, 0, intAccount, "Call Acme", "Done", "16/12/2026", "11:00 AM", 30, 0, 1, 0))
        Dim row As DataRow = Rows(svc.GetActivityForEdit(id))(0)
        Assert.Equal("16/12/2026", row("datedue"))
        Assert.Equal(1L, row("completed"))
        svc.DeleteActivity(id, "")
        Assert.Equal(0, Rows(svc.ListActivities("and activities.id=" & id)).Count)
    End Sub

    <Fact>
    Public Sub AdminCustom()
        Dim svc As New CalreZo.AdminCustom
        Dim id As Integer = svc.AddCountry("Atlantis", 1)
        Assert.True(id > 0, LastLog())
        ' ListCountries takes a filter that begins with where, unlike the account and contact
        ' lists.
        Assert.Equal("Atlantis", Rows(svc.ListCountries("where id=" & id))(0)("country_name"))
        Assert.Equal(id, svc.UpdateCountry(id, "Lemuria", 1))
        Assert.Equal("Lemuria", Rows(svc.GetCountryForEdit(id))(0)("country_name"))
        ' Inactivating keeps the country row and sets isactive to 0, so GetCountryForEdit still
        ' finds it.
        svc.InactivateCountry(id, "")
        Assert.Equal(0L, Rows(svc.GetCountryForEdit(id))(0)("isactive"))
        Dim intTemplate As Integer = svc.AddEMailTemplate("Welcome", "First mail", "Hello", "Dear customer", 1)
        Assert.True(intTemplate > 0, LastLog())
        Assert.Equal(intTemplate, svc.UpdateEMailTemplate(intTemplate, "Welcome", "First mail", "Hi there", "Dear customer", 1))
        Assert.Equal("Hi there", Rows(svc.GetEMailTemplateForEdit(intTemplate))(0)("mailsubject"))
        ' Deleting a template leaves GetEMailTemplateForEdit with no rows, unlike the inactivated
        ' country.
        svc.DeleteEMailTemplate(intTemplate, "")
        Assert.Equal(0, Rows(svc.GetEMailTemplateForEdit(intTemplate)).Count)
    End Sub

    <Fact>
    Public Sub Common()
        Dim svc As New CalreZo.Common
        ' Encrypt and Decrypt must reverse each other for this value, and the encoded string is
        ' the same one ServerTests finds as the admin password.
        Assert.Equal("097100109105110", svc.Encrypt("admin"))
        Assert.Equal("admin", svc.Decrypt("097100109105110"))
        ' CheckConnection must leave the service's own cn open, and CloseCN must close it.
        svc.CheckConnection()
        Assert.Equal(ADODB.ObjectStateEnum.adStateOpen, svc.cn.State)
        svc.CloseCN()
        Assert.Equal(ADODB.ObjectStateEnum.adStateClosed, svc.cn.State)
    End Sub

    <Fact>
    Public Sub CustomerService()
        Dim svc As New CalreZo.CustomerService
        Dim intProduct As Integer = New CalreZo.Products().AddProduct("Case Product", "", "", "", "", 0)
        Dim id As Integer = svc.AddSupportCase(0, 1, "", "C-1", "Crash on save", "It crashes", "", "Click save", 1, 1, 1, intProduct, 0)
        Assert.True(id > 0, LastLog())
        ' No id filter is passed, so the new case is picked out of the returned rows by its id.
        Assert.Equal("Crash on save", Rows(svc.ListSupportCases("", 0)).Cast(Of DataRow)().First(Function(r) CInt(r("id")) = id)("summary"))
        Assert.Equal(id, svc.UpdateSupportCase(id, 0, 1, "Fixed in 2.3", "C-1", "Crash on save", "It crashes", "", "Click save", 1, 1, 1, intProduct, 0, ""))
        Assert.Equal("Fixed in 2.3", Rows(svc.GetSupportCaseForEdit(id))(0)("resolution"))
        svc.DeleteSupportCase(id, "")
        ' After deletion, that id is absent from the same listing.
        Assert.False(Rows(svc.ListSupportCases("", 0)).Cast(Of DataRow)().Any(Function(r) CInt(r("id")) = id))
    End Sub

    <Fact>
    Public Sub EMail()
        Dim svc As New CalreZo.EMail
        Dim id As Integer = svc.AddSMTPEMail("to@example.test", "Sender", "Subject 1", "Body", "")
        Assert.True(id > 0, LastLog())
        ' AddSMTPEMail only queues the message. The recipient lands in the senderaddress column
        ' and sent stays 0, which is the value ServerTests moves aside before its own queue run.
        Dim row As DataRow = Query("select * from mailmsg where id=" & id).Rows(0)
        Assert.Equal("to@example.test", row("senderaddress"))
        Assert.Equal(0L, row("sent"))
    End Sub

    <Fact>
    Public Sub Knowledgebase()
        Dim svc As New CalreZo.Knowledgebase
        Dim intProduct As Integer = New CalreZo.Products().AddProduct("KB Product", "", "", "", "", 0)
        Dim id As Integer = svc.AddKB("KB-1", intProduct, "How to save", "Press save.", "", 1, 0, 0)
        Assert.True(id > 0, LastLog())
        Assert.Equal("How to save", Rows(svc.ListKB("where kb.id=" & id))(0)("title"))
        Assert.Equal(id, svc.UpdateKB(id, "KB-1", intProduct, "How to save twice", "Press save.", "", 1, 0))
        Assert.Equal("How to save twice", Rows(svc.GetKBForEdit(id))(0)("title"))
        svc.DeleteKB(id, "")
        ' The deleted=0 condition lets the check pass whether DeleteKB removes the row or only
        ' flags it; the product, report and to-do checks below use the same pattern.
        Assert.Equal(0, Rows(svc.ListKB("where kb.id=" & id & " and kb.deleted=0")).Count)
    End Sub

    <Fact>
    Public Sub Products()
        Dim svc As New CalreZo.Products
        Dim id As Integer = svc.AddProduct("Gadget", "A gadget", "", "", "Gadget Co", 0)
        Assert.True(id > 0, LastLog())
        Assert.Equal("Gadget", Rows(svc.ListProducts("where id=" & id))(0)("name"))
        Assert.Equal(id, svc.UpdateProduct(id, "Gadget 2", "A gadget", "", "", "Gadget Co", 0))
        Assert.Equal("Gadget 2", Rows(svc.GetProductForEdit(id))(0)("name"))
        Dim intItem As Integer = svc.AddProductItem(id, "Licence", "10", "12", "AUD", "0", 1, 1)
        Assert.True(intItem > 0, LastLog())
        Assert.Equal(intItem, svc.UpdateProductItem(intItem, id, "Licence", "10", "15", "AUD", "0", 1, 1))
        ' The sales price is stored and returned as the text 15.
        Assert.Equal("15", Rows(svc.GetProductItemForEdit(intItem))(0)("salesprice"))
        svc.DeleteProduct(id, "")
        Assert.Equal(0, Rows(svc.ListProducts("where deleted=0 and id=" & id)).Count)
    End Sub

    <Fact>
    Public Sub Reports()
        Dim svc As New CalreZo.Reports
        ' AddReport stores the report's SQL as text. The update changes only the title, and one
        ' field heading must then be listed for the report.
        Dim id As Integer = svc.AddReport(1, "All accounts", "select * from customers", "List", "Accounts", "", 0, "", "", "", "", "Arial", "10", 0, 0, 1, 0)
        Assert.True(id > 0, LastLog())
        Assert.Equal("All accounts", Rows(svc.ListReport("where id=" & id))(0)("report_title"))
        Assert.Equal(id, svc.UpdateReport(id, 1, "Accounts", "List", "Accounts", "", 0, "", "", "", "", "Arial", "10", 0, 0, 1, 0))
        Assert.Equal("Accounts", Rows(svc.GetReportForEdit(id))(0)("report_title"))
        Assert.True(svc.AddReportField(id, "customername", "Name", "100", "Left", 0) > 0, LastLog())
        Assert.Equal("Name", Rows(svc.ListReportFields(id))(0)("fieldheading"))
        svc.DeleteReport(id, "")
        Assert.Equal(0, Rows(svc.ListReport("where deleted=0 and id=" & id)).Count)
    End Sub

    <Fact>
    Public Sub Sales()
        Dim svc As New CalreZo.Sales
        Dim id As Integer = svc.AddLead(1, "Lead Co", "", "Australia", "555", "", "", "Bob", "bob@lead.example", "Wants widgets", "", 1, 0, 0, 0, "", "", 1, 0, 0, "6000", "WA")
        Assert.True(id > 0, LastLog())
        ' ListLeads takes a bare condition plus a folder id. 0 is passed for the folder when the
        ' condition alone picks the row.
        Assert.Equal("Lead Co", Rows(svc.ListLeads("leads.id=" & id, 0))(0)("name"))
        Assert.Equal(id, svc.UpdateLead(id, 1, "Lead Co 2", "", "Australia", "555", "", "", "Bob", "bob@lead.example", "Wants widgets", "", 1, 0, 0, 0, "", "", 1, 0, "6000", "WA"))
        Assert.Equal("Lead Co 2", Rows(svc.GetLeadForEdit(id))(0)("name"))
        ' The new lead's id is passed among the opportunity's arguments.
        Dim intOpp As Integer = svc.AddOpp(1, "Opp Co", "", "Australia", "555", "", "", "Bob", "bob@opp.example", "", "", 1, 0, 0, 0, "", "", 1, 1, 1, 1, 50, 1, "1000", "AUD", "2026-12-31", 0, id, 0, 0, "6000", "WA")
        Assert.True(intOpp > 0, LastLog())
        Assert.Equal("Opp Co", Rows(svc.GetOppForEdit(intOpp))(0)("name"))
        ' A folder without a query of its own lists its rows when no filter is given.
        Dim intLeadFolder As Integer = CInt(Query("select id from leads_folders where foldername='All Leads'").Rows(0)(0))
        Assert.Contains(Rows(svc.ListLeads("", intLeadFolder)).Cast(Of DataRow)(), Function(r) CInt(r("id")) = id)
        Dim intOppFolder As Integer = CInt(Query("select id from oppertunities_folders where foldername='All Opps'").Rows(0)(0))
        Assert.Contains(Rows(svc.ListOpps("", intOppFolder)).Cast(Of DataRow)(), Function(r) CInt(r("id")) = intOpp)
        ' An address that no lead has finds the lead named like its domain.
        Assert.NotEqual("0", svc.SearchForLeadID("ann@lead.example").Split(":"c)(0))
        svc.DeleteLead(id, "")
        Assert.Equal(0, Rows(svc.ListLeads("leads.id=" & id, 0)).Count)
        svc.DeleteOpp(intOpp, "")
        Assert.Equal(0, Rows(svc.ListOpps("oppertunities.id=" & intOpp, 0)).Count)
    End Sub

    <Fact>
    Public Sub ToDo()
        Dim svc As New CalreZo.ToDo
        Dim id As Integer = svc.AddToDo("Send quote", "To Acme", 1, 1, 1, "15/12/2026", "9:00 AM", 0, 1, "", 0)
        Assert.True(id > 0, LastLog())
        Assert.Equal("Send quote", Rows(svc.ListToDo("where todo_list.id=" & id))(0)("summary"))
        Assert.Equal(id, svc.UpdateToDo(id, "Send quote", "To Acme", 1, 1, 1, "15/12/2026", "9:00 AM", 1, 1, "15/12/2026", 0))
        ' UpdateToDo sets completed, which is read back as the Long 1.
        Assert.Equal(1L, Rows(svc.GetToDoForEdit(id))(0)("completed"))
        svc.DeleteToDo(id, "")
        Assert.Equal(0, Rows(svc.ListToDo("where todo_list.deleted=0 and todo_list.id=" & id)).Count)
    End Sub

    <Fact>
    Public Sub Users()
        Dim svc As New CalreZo.Users
        ' The password is passed as the same string to AddUser, UpdateUser and RequestLogin.
        Dim id As Integer = svc.AddUser("jdoe", "112097115115", 1, "John", "Doe", "", "", "", "", "", "", "", "")
        Assert.True(id > 0, LastLog())
        Assert.Equal("jdoe", Rows(svc.ListUsers("where id=" & id))(0)("usernames"))
        Assert.Equal(id, svc.UpdateUser(id, "jdoe", "112097115115", 1, "Johnny", "Doe", "", "", "", "", "", "", 0, "", ""))
        Assert.Equal("Johnny", Rows(svc.GetUserForEdit(id))(0)("firstname"))
        Dim intGroup As Integer = svc.AddUserGroups("Sales", "Sales people", 1)
        Assert.True(intGroup > 0, LastLog())
        svc.AddUserToGroup(id, intGroup)
        ' A successful login returns the user's id as text. After DeleteUser, the same credentials
        ' get the invalid-login message.
        Assert.Equal(CStr(id), svc.RequestLogin("jdoe", "112097115115"))
        svc.DeleteUser(id, "", 1)
        Assert.Equal("Invalid Username and Password.", svc.RequestLogin("jdoe", "112097115115"))
    End Sub
End Class
