Imports ZaltaLor

''' <summary>Jobs C1 and C2: the client's start, login, menu and start page.</summary>
Public Class ClientTests
    ''' <summary>
    ''' xUnit creates a new instance for each test and each theory row, so every one starts from
    ''' LoginClient.
    ''' </summary>
    Public Sub New()
        LoginClient()
    End Sub

    <Fact>
    Public Sub LoginRefusesAWrongPasswordAndLetsTheAdministratorIn()
        Assert.Contains("127.0.0.1", IO.File.ReadAllText(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(frmMain).Assembly.Location), "connect.dat")))
        ' A message from the startup attempt to reach the DorvoTor Server must be among those
        ' raised.
        Assert.Contains(Messages, Function(m) m.StartsWith("Unable to reach the DorvoTor Server"))
        ClickTool("Log Out")
        OnUI(Sub()
                 Assert.Equal(0, Main.intCurrentUserID)
                 Assert.True(Forms.frmLogin.Visible)
                 ' After logout no user is current, and the login form shows with its server setup
                 ' link disabled.
                 Assert.False(Forms.frmLogin.lblServerSetup.Enabled)
             End Sub)
        Login("admin", "wrong")
        Assert.Equal("Invalid Username And Password.", LastMessage())
        ' A refused login must not set a current user.
        OnUI(Sub() Assert.Equal(0, Main.intCurrentUserID))
        Login("admin", "admin")
        OnUI(Sub()
                 Assert.Equal(1, Main.intCurrentUserID)
                 Assert.False(Forms.frmLogin.Visible)
                 Assert.True(Forms.frmStartup.Visible)
             End Sub)
    End Sub

    ''' <summary>Every tool of the main window's menu opens its screen.</summary>
    <Theory>
    <InlineData("Getting Started", "frmStartup")>
    <InlineData("Search", "frmSearch")>
    <InlineData("Import CSV File", "frmImportCSV")>
    <InlineData("Calendar", "frmActivitiesCalendar")>
    <InlineData("Activities", "frmActivities")>
    <InlineData("To Do", "frmToDo")>
    <InlineData("Accounts", "frmAccounts")>
    <InlineData("Contacts", "frmContacts")>
    <InlineData("Sales", "frmSalesView")>
    <InlineData("Cases", "frmSupportCases")>
    <InlineData("Dashboard", "frmDashboard")>
    <InlineData("Reports", "frmReports")>
    <InlineData("Users", "frmUsers")>
    <InlineData("User Groups", "frmUserGroups")>
    <InlineData("User Options", "frmAdminUserOptions")>
    <InlineData("Setup Countries", "frmAdminCountries")>
    <InlineData("Setup Currency", "frmAdminCurrency")>
    <InlineData("Custom Fields", "frmAdminCustomFields")>
    <InlineData("Duplicate Fields", "frmAdminDuplicateFields")>
    <InlineData("E-Mail Templates", "frmAdminEmailTemplates")>
    <InlineData("Setup Folders", "frmAdminFolders")>
    <InlineData("Setup List Values", "frmAdminListValues")>
    <InlineData("Products", "frmProducts")>
    <InlineData("KB", "frmKnowledgebase")>
    <InlineData("E-Mail Templates1", "frmEMailSendTemplates")>
    <InlineData("Action Plans", "frmAdminActionPlans")>
    <InlineData("Outlook Integration", "frmOutlookIntegration")>
    Public Sub MenuToolOpensItsScreen(ByVal strTool As String, ByVal strForm As String)
        ClickTool(strTool)
        OnUI(Sub()
                 ' The form is found by its Name among open forms and must be visible, not just
                 ' created.
                 Dim frm As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Name = strForm AndAlso f.Visible)
                 Assert.NotNull(frm)
                 ' Each form is closed after it is found.
                 frm.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub SkinToolStoresTheUsersSkin()
        ClickTool("Black")
        OnUI(Sub() Assert.Equal(Infragistics.Win.Office2007ColorScheme.Black, Infragistics.Win.Office2007ColorTable.ColorScheme))
        ' The chosen skin is stored by name in the administrator's users_options row, not only
        ' applied on screen.
        Assert.Equal("Black", Query("select skin_type from users_options where userid=1").Rows(0)(0))
        ' The skin is switched to Blue afterwards. Neither the stored value nor the color scheme
        ' is checked for it.
        ClickTool("Blue")
    End Sub
End Class
