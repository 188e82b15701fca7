Imports FenneTo
Imports FenneTo.My

''' <summary>Jobs S1 to S10: the server program from its main window, on the test database.</summary>
Public Class ServerTests
    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so EnsureDatabase runs before every test in this
    ''' class and each test starts with the test database in place.
    ''' </summary>
    Public Sub New()
        EnsureDatabase()
    End Sub

    ''' <summary>
    ''' Returns the My.Forms default instance of the main window, so every test works with the same
    ''' form object for as long as it stays undisposed.
    ''' </summary>
    Private Shared ReadOnly Property Main As frmFenneTo
        Get
            Return MyProject.Forms.frmFenneTo
        End Get
    End Property

    ''' <summary>
    ''' A form passes only when it is shown and also listed among the main window's MDI children, so
    ''' a hidden child fails, and so does a visible form outside the main window.
    ''' </summary>
    Private Shared Function IsOpenChild(ByVal frm As Form) As Boolean
        Return frm.Visible AndAlso Main.MdiChildren.Contains(frm)
    End Function

    <Fact>
    Public Sub CreateDatabaseBuildsTablesAndDefaultData()
        ' Checks the freshly built database. The DBVersion option row must be present. The admin
        ' password must be held in the same encoded string that ServiceTests.Common expects
        ' Encrypt to return for admin. MySQL's show tables must list at least 60 tables; this is a
        ' lower bound, so tables added later do not break the test.
        Assert.Equal("2.3.0.0", Query("select optionvalue from dboptions where optiondescription='DBVersion'").Rows(0)(0))
        Assert.Equal("097100109105110", Query("select passwords from users where usernames='admin'").Rows(0)(0))
        Assert.True(Query("show tables").Rows.Count >= 60)
        ' Once creation has finished, the progress form's status line must carry the ready text.
        OnUI(Sub() Assert.Equal("Database is Ready for use.", MyProject.Forms.frmDatabaseProgress.lblCurrentProcess.Text))
    End Sub

    <Fact>
    Public Sub MainWindowOpensEveryServerFormAndHidesTheConsole()
        OnUI(Sub()
                 ' The status and getting-started windows must already be open before any menu is
                 ' used. After that, each menu click must open its own form as an MDI child.
                 Assert.True(IsOpenChild(MyProject.Forms.frmDorvoTorStatus))
                 Assert.True(IsOpenChild(MyProject.Forms.frmGettingStarted))
                 Main.mnuServerConfig.PerformClick()
                 Assert.True(IsOpenChild(MyProject.Forms.frmServerConfig))
                 Main.mnuServerLog.PerformClick()
                 Assert.True(IsOpenChild(MyProject.Forms.frmServerLog))
                 Main.mnuServerEMailQueue.PerformClick()
                 Assert.True(IsOpenChild(MyProject.Forms.frmServerEMailQueue))
                 Main.mnuAbout.PerformClick()
                 Assert.True(IsOpenChild(MyProject.Forms.frmDorvoTorAbout))
                 Main.mnuDatabaseConnection.PerformClick()
                 Assert.True(IsOpenChild(MyProject.Forms.frmDatabaseConnection))
                 ' Hiding the console hides the main window and leaves the notify icon visible as
                 ' the way back.
                 Click(MyProject.Forms.frmDorvoTorStatus.lblHideConsole)
                 Assert.False(Main.Visible)
                 Assert.True(Main.nicConsole.Visible)
                 ' The icon's double-click handler is called by name, and it must show the main
                 ' window again.
                 Handler(Main, "nicConsole_DoubleClick")
                 Assert.True(Main.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub DatabaseConnectionSavesAndLoadsTheMySqlConnection()
        OnUI(Sub()
                 Main.mnuDatabaseConnection.PerformClick()
                 Dim frm As frmDatabaseConnection = MyProject.Forms.frmDatabaseConnection
                 ' First throws if no node under the first root is titled mySQL. Selecting that
                 ' node is what brings up the mySQL settings group checked later.
                 frm.tvwDatabaseSelection.SelectedNode = frm.tvwDatabaseSelection.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "mySQL")
                 frm.txtmySQLServerIP.Text = DBHost
                 frm.txtmySQLPort.Text = DBPort
                 frm.txtmySQLDBName.Text = DBName
                 frm.txtmySQLUser.Text = DBUser
                 frm.txtmySQLPass.Text = DBPassword
                 ' Saving changes the live connection string at once and also warns that a restart
                 ' is needed; the asserts below check both.
                 Click(frm.cmdSave)
                 Assert.Contains("must be restarted", LastMessage())
                 Assert.Equal(ConnectionString(DBName), strServerConnectionString)
                 Assert.Equal("mySQL", GetDBType(strServerConnectionString))
                 ' Reopening the form must reload the saved values. frm is read again from
                 ' My.Forms because the default instance may have been replaced after the form
                 ' closed.
                 Main.mnuDatabaseConnection.PerformClick()
                 frm = MyProject.Forms.frmDatabaseConnection
                 Assert.True(frm.grpmySQL.Visible)
                 Assert.Equal(DBName, frm.txtmySQLDBName.Text)
                 Assert.Equal(DBUser, frm.txtmySQLUser.Text)
                 frm.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub UpgradeBringsAnOlderDatabaseToThisVersionAndAnswersWhenCurrent()
        ' Rolls the version back one step and removes security item 95, which the upgrade is
        ' expected to put back.
        Exec("update dboptions set optionvalue='2.2.0.0' where optiondescription='DBVersion'")
        Exec("delete from securityitems where id=95")
        ' The test treats an empty return from UpgradeDatabase as success.
        OnUI(Sub() Assert.Equal("", Main.UpgradeDatabase()))
        Assert.Equal("2.3.0.0", Query("select optionvalue from dboptions where optiondescription='DBVersion'").Rows(0)(0))
        Assert.Equal(1, Query("select * from securityitems where id=95").Rows.Count)
        Exec("update dboptions set optionvalue='2.1.0.0' where optiondescription='DBVersion'")
        Exec("delete from securityitems where id=95")
        OnUI(Sub() Assert.Equal("", Main.UpgradeDatabase()))
        Assert.Equal(1, Query("select * from securityitems where id=95").Rows.Count)
        OnUI(Sub()
                 ' With the database already current, the upgrade link reports the current version
                 ' in the progress form.
                 Click(MyProject.Forms.frmDorvoTorStatus.lblDbUpgrade)
                 Assert.Equal("The database is current (version 2.3.0.0).", MyProject.Forms.frmDatabaseProgress.lblCurrentProcess.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub StartServerIsRefusedByTheLicenceCheck()
        OnUI(Sub()
                 Dim frm As frmDorvoTorStatus = MyProject.Forms.frmDorvoTorStatus
                 ' With no row in dblic the start is refused, and the refusal is the last line
                 ' added to the process list.
                 Click(frm.cmdStartServer)
                 Assert.Equal("Unable to Start Server. No License set for Server. Please add a license.", frm.lstProcess.Items(frm.lstProcess.Items.Count - 1))
                 ' A key that is present but cannot be checked is refused with a different
                 ' message. The Finally removes the key so a failed assert does not leave a
                 ' licence row behind for other tests.
                 Exec("insert into dblic (licensekey) values ('AAAA-BBBB-CCCC')")
                 Try
                     Click(frm.cmdStartServer)
                     Assert.Contains("cannot be validated here", CStr(frm.lstProcess.Items(frm.lstProcess.Items.Count - 1)))
                 Finally
                     Exec("delete from dblic")
                 End Try
                 ' Both refusals leave the server stopped, with the status label showing it and
                 ' the main window still shown.
                 Assert.Equal("Stopped", strServerStatus)
                 Assert.Contains("{ Stopped }", frm.lblServerStatus.Text)
                 Assert.True(Main.Visible)
                 ' Stopping a server that never started adds an already-stopped notice to the
                 ' process list.
                 Click(frm.cmdStopServer)
                 Assert.Equal("The server is already stopped.", frm.lstProcess.Items(frm.lstProcess.Items.Count - 1))
             End Sub)
    End Sub

    ''' <summary>What StartupServer does after the licence check: host the services, then Init.</summary>
    <Fact>
    Public Sub StartUpAfterTheLicenceCheckConnectsToItsOwnServices()
        HostServices()
        ' Init is private and shared, so it is reached through reflection. In VB string comparison
        ' Nothing equals an empty string, so this assert passes for Nothing or empty and fails for
        ' any returned error text.
        Assert.False(CStr(GetType(modServer).GetMethod("Init", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, Nothing)) > "")
        ' Init must leave a remoting channel registered under the name FenneToINIT.
        Assert.NotNull(Runtime.Remoting.Channels.ChannelServices.GetChannel("FenneToINIT"))
    End Sub

    <Fact>
    Public Sub AboutRefusesAKey()
        OnUI(Sub()
                 ' A key registered from the About form is refused and the licence status text
                 ' stays unchanged. After the UI run, the test checks that no row reached dblic.
                 Main.mnuAbout.PerformClick()
                 Dim frm As frmDorvoTorAbout = MyProject.Forms.frmDorvoTorAbout
                 frm.txtLicenseKey.Text = "AAAA-BBBB-CCCC"
                 Click(frm.cmdRegister)
                 Assert.Contains("cannot be validated here", LastMessage())
                 Assert.Equal("No License set for Server. Please add a license.", frm.lblLicenseStatus.Text)
             End Sub)
        Assert.Equal(0, Query("select * from dblic").Rows.Count)
    End Sub

    <Fact>
    Public Sub ServerLogListsAndClearsTheLog()
        ' The entry is written through the service, not the form, so Refresh has to read it from
        ' the database. Sub-item 3 holds the message and sub-item 5 the user.
        Call New CalreZo.AdminCustom().AddLog(1, "Server log test entry", 7, "tester")
        OnUI(Sub()
                 Main.mnuServerLog.PerformClick()
                 Dim frm As frmServerLog = MyProject.Forms.frmServerLog
                 Click(frm.cmdRefresh)
                 Assert.Contains(frm.lvwServerLog.Items.Cast(Of ListViewItem)(), Function(i) i.SubItems(3).Text = "Server log test entry" AndAlso i.SubItems(5).Text = "tester")
                 ' Delete must empty the list. Afterwards mslog must hold no rows with deleted=0.
                 Click(frm.cmdDelete)
                 Assert.Contains("Server Log deleted", LastMessage())
                 Assert.Equal(0, frm.lvwServerLog.Items.Count)
             End Sub)
        Assert.Equal(0, Query("select * from mslog where deleted=0").Rows.Count)
    End Sub

    <Fact>
    Public Sub ConfiguredSmtpServerSendsTheQueuedMail()
        OnUI(Sub()
                 Main.mnuServerConfig.PerformClick()
                 Dim frm As frmServerConfig = MyProject.Forms.frmServerConfig
                 Assert.Equal("2.3.0.0", frm.txtDBVersion.Text)
                 ' Choosing the Send E-Mail node shows the SMTP group. The update must store the
                 ' host in dboptions, which is checked after the UI run.
                 frm.tvwServerConfig.SelectedNode = frm.tvwServerConfig.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "Send E-Mail")
                 Assert.True(frm.grpSendMail.Visible)
                 frm.chkSMTPEnabled.Checked = True
                 frm.txtSMTPServer.Text = "127.0.0.1"
                 frm.txtSMTPFromAccount.Text = "crm@example.test"
                 Click(frm.cmdSMTPUpdate)
             End Sub)
        Assert.Equal("127.0.0.1", Query("select optionvalue from dboptions where optiondescription='SMTP Host'").Rows(0)(0))
        ' Any message already queued with sent=0 is moved aside with sent=2, the same value the
        ' malformed message ends with. This leaves only the two messages added here in the queue.
        Exec("update mailmsg set sent=2 where sent=0")
        ' A malformed address fails on every try, so it leaves the queue and the next message goes.
        Dim intBadID As Integer = New CalreZo.EMail().AddSMTPEMail("customer at example", "Sales", "Typo", "", "")
        Dim intID As Integer = New CalreZo.EMail().AddSMTPEMail("customer@example.test", "Sales", "Your quote", "Here it is.", "")
        ' The listener is started before the queue is processed, so the send has something to
        ' connect to.
        Dim smtp As New SmtpListener
        OnUI(Sub()
                 Main.mnuServerEMailQueue.PerformClick()
                 Dim frm As frmServerEMailQueue = MyProject.Forms.frmServerEMailQueue
                 Click(frm.cmdRefresh)
                 ' The malformed message was queued first, so after Refresh the good one is the
                 ' second row.
                 Assert.Equal("Your quote", frm.lvwServerEMailQueue.Items(1).SubItems(2).Text)
                 ' Two processing passes are run, and after them both messages must have left the
                 ' list.
                 Click(frm.cmdProcessSMTP)
                 Click(frm.cmdProcessSMTP)
                 Assert.Equal(0, frm.lvwServerEMailQueue.Items.Count)
             End Sub)
        Assert.True(smtp.Wait())
        Assert.Contains("customer@example.test", smtp.Recipient)
        Assert.Contains("Here it is.", smtp.Message)
        ' Sent ends as 1 for the delivered message and 2 for the dropped one. The expected values
        ' are Long because Assert.Equal compares the boxed column values by type.
        Assert.Equal(1L, Query("select sent from mailmsg where id=" & intID).Rows(0)(0))
        Assert.Equal(2L, Query("select sent from mailmsg where id=" & intBadID).Rows(0)(0))
    End Sub

    <Fact>
    Public Sub UninstallRemovesTheDatabaseAndTheConnectionFile()
        Const strOther As String = "dorvotor_uninstall"
        Dim cn As New ADODB.Connection
        ' This separate connection creates, and later inspects, a spare database apart from the
        ' test database.
        cn.ConnectionString = ConnectionString("")
        cn.Open()
        ' Dropping first lets CREATE DATABASE succeed even when an earlier run left the spare
        ' database behind.
        cn.Execute("DROP DATABASE IF EXISTS " & strOther)
        cn.Execute("CREATE DATABASE " & strOther)
        Try
            ' The shared connection is closed and the connection file is rewritten to point at the
            ' spare database, so CreateDatabase and UninstallServer act on it and not on the test
            ' database.
            CloseCN()
            SaveDatFile(Encrypt(ConnectionString(strOther)), "127.0.0.1", ServerPort)
            OnUI(Sub()
                     Assert.Equal("", Main.CreateDatabase())
                     UninstallServer()
                 End Sub)
            Assert.Equal("DorvoTor WAS successfuly uninstalled.", LastMessage())
            ' EOF on SHOW DATABASES means no database by that name remains.
            Assert.True(cn.Execute("SHOW DATABASES LIKE '" & strOther & "'").EOF)
            ' The file at the path returned by ReadServerConnectRegistryKey must be gone as well.
            Assert.False(IO.File.Exists(ReadServerConnectRegistryKey()))
        Finally
            cn.Close()
            ' The connection file is pointed back at the test database and loaded again, so later
            ' tests use the right database even if an assert above failed.
            CloseCN()
            SaveDatFile(Encrypt(ConnectionString(DBName)), "127.0.0.1", ServerPort)
            LoadDatFile()
        End Try
    End Sub
End Class
