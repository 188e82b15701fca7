' Runs the DorvoTor server inside this program. StartServer checks the saved connection, IP
' address, port, license and database version. It then registers the FenneTo TCP remoting channel,
' publishes the CalreZo classes as singleton services and, through Init, builds client proxies to
' those same services on a second channel. StopServer unregisters every channel and stops
' frmFenneTo's mail timer. The text field strServerStatus holds the state that the forms read,
' while bServerRunning tests the registered channel instead; the install helpers check, upgrade or
' create the database and remove the database, its version row and the connection file on
' uninstall.
Imports CalreZo
Imports System.IO

Public Module modServer

#Region "Public Declarations"

    Public strServerName As String                                          ' Name of Server
    ''' <summary>
    ''' Holds the words Starting, Running, Stopping or Stopped as set below. It begins as Nothing,
    ''' so before the first start or stop neither the Running check nor the Stopped check matches.
    ''' </summary>
    Public strServerStatus As String                                        ' Current Server Status [Running, Stopping, Stopped, Starting]
    Public abCancelStartup As Boolean = False                               ' Cancel Server Operation
    Public abCancelShutdown As Boolean = False                              ' Cancel Server Shutdown
    ''' <summary>
    ''' Receives the exception message from DbUninstall or DbUninstallAll, which catch their errors
    ''' instead of raising them.
    ''' </summary>
    Public strUninstallError As String
    ''' <summary>
    ''' ServiceChannel is the FenneTo server channel, and Channel is the FenneToINIT channel that
    ''' Init registers. ShutDownServer removes both when it unregisters every channel.
    ''' </summary>
    Private ServiceChannel As System.Runtime.Remoting.Channels.IChannel
    Private Channel As System.Runtime.Remoting.Channels.Tcp.TcpChannel

    ''' <summary>
    ''' Writes the server start and stop entries to the log.
    ''' </summary>
    Private objLog As AdminCustom = New AdminCustom
    Private objEMail As EMail = New EMail

#End Region

#Region "Server Functions"

    ''' <summary>
    ''' Before anything is removed, the database must answer at the current version. A version
    ''' mismatch hands off to frmFenneTo's upgrade and the uninstall then continues. A connection
    ''' that cannot open hands off to create and ends the uninstall.
    ''' </summary>
    Public Sub UninstallServer()
        Dim strText As String
        Dim strSetupPath As String = GetStartDir()
        strSetupPath = StripBinFolder(strSetupPath)

        If DbUpgradeNeeded(strSetupPath) Then
            UpgradeDatabase()
        Else
            If DbConnectionStatus(strServerConnectionString) = False Then
                CreateDatabase()
                Exit Sub
            End If
        End If

        'Remove Version Check Table
        DbUninstall()

        strText = "Would you like to remove all Databases related to DorvoTor?"
        ' Answering No to the first question skips the second. Only two Yes answers drop the
        ' database, and either way the connection file is still deleted.
        If MsgBox(strText, vbYesNo) = vbYes Then
            'Uninstall Databases

            strText = "Would you like to remove ALL lanleVo Databases?  This is not alreversible?"
            If MsgBox(strText, vbYesNo) = vbYes Then
                DbUninstallAll()
            End If
        End If

        'Uninstall Connection File
        If File.Exists(ReadServerConnectRegistryKey()) Then
            ' The connection file's path is read from the registry, so the file removed is
            ' whichever one that key names.
            File.Delete(ReadServerConnectRegistryKey())
        End If

        ' DbUninstall and DbUninstallAll keep their errors in strUninstallError, so this message
        ' is shown even when one of them failed.
        strText = "DorvoTor WAS successfuly uninstalled."
        MsgBox(strText, MsgBoxStyle.Information, "Done")
    End Sub
    ''' <summary>
    ''' A status of Stopped returns a message and does nothing else. Otherwise the channels are shut
    ''' down only when the FenneTo channel is registered. Setting Stopping first keeps
    ''' ShutDownServer's own Stopped guard from ending it early.
    ''' </summary>
    Public Function StopServer() As String

        StopServer = ""

        If strServerStatus = "Stopped" Then
            StopServer = "The server is already stopped."
            Exit Function
        End If

        If bServerRunning() Then
            strServerStatus = "Stopping"
            StopServer = ShutDownServer()
        End If

        ' Whatever ShutDownServer returned, including an error text, the status ends as Stopped.
        strServerStatus = "Stopped"


    End Function

    ''' <summary>
    ''' Refuses a second start while the status is Running. Starting is set before StartupServer
    ''' runs, so StartupServer's own Running guard cannot return early.
    ''' </summary>
    Public Function StartServer() As String

        StartServer = ""

        If strServerStatus = "Running" Then
            StartServer = "The server is already running."
            Exit Function
        End If

        'Start the Server
        strServerStatus = "Starting"

        'Startup
        StartServer = StartupServer()

        ' Any text from StartupServer says why the server did not start, so the status only
        ' becomes Running when it returned none.
        If StartServer > "" Then
            strServerStatus = "Stopped"
        Else
            strServerStatus = "Running"
        End If


        Return StartServer

    End Function

    ''' <summary>
    ''' Tests the registered FenneTo channel rather than strServerStatus, so the two can disagree.
    ''' One case is an Init failure that leaves the channel registered while StartServer sets the
    ''' status to Stopped.
    ''' </summary>
    Public Function bServerRunning() As Boolean
        ' The remoting channel that StartupServer registers is there while the server runs.
        Return System.Runtime.Remoting.Channels.ChannelServices.GetChannel("FenneTo") IsNot Nothing
    End Function

#End Region

#Region "Install Functions"

    ''' <summary>
    ''' Returns the folder holding the running executable.
    ''' </summary>
    Public Function GetStartDir() As String
        Return My.Application.Info.DirectoryPath
    End Function

    ''' <summary>
    ''' The setup folder is the one above a "bin" folder that the program runs from.
    ''' </summary>
    Public Function StripBinFolder(ByVal strPath As String) As String
        ' Trailing slashes are trimmed first, so C:\App\bin\ gives C:\App, and the LCase check
        ' also matches BIN. Any other last folder, such as C:\App\Release, comes back unchanged.
        strPath = strPath.TrimEnd("\"c, "/"c)
        If LCase(Path.GetFileName(strPath)) = "bin" Then
            Return Path.GetDirectoryName(strPath)
        End If
        Return strPath
    End Function

    ''' <summary>
    ''' True when the database at the saved connection answers and its DBVersion is not the
    ''' version of the server installed at strSetupPath (this program).
    ''' </summary>
    Public Function DbUpgradeNeeded(ByVal strSetupPath As String) As Boolean
        ' A database that cannot be reached is not reported as needing an upgrade, and
        ' UninstallServer then treats it as needing create. Any non-empty text from CheckDBVersion
        ' for this program's version means the versions differ.
        If DbConnectionStatus(strServerConnectionString) = False Then
            Return False
        End If
        Return CheckDBVersion(My.Application.Info.Version.ToString) > ""
    End Function

    ''' <summary>
    ''' True when a connection can be opened with the connection string.
    ''' </summary>
    Public Function DbConnectionStatus(ByVal strConnectionString As String) As Boolean
        ' Opens and closes a new ADODB connection only to test it. Any exception while setting the
        ' string or opening the connection gives False.
        Dim cn As New ADODB.Connection
        Try
            cn.ConnectionString = strConnectionString
            cn.Open()
            cn.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Removes the version check (the DBVersion option), so the server no longer starts on this
    ''' database without a new create or upgrade.
    ''' </summary>
    Public Sub DbUninstall()
        ' CheckConnection runs before serverCN is used. A failing delete does not raise; its
        ' message is left in strUninstallError.
        CheckConnection()
        Try
            serverCN.Execute("Delete From dboptions Where optiondescription='DBVersion'")
        Catch ex As Exception
            strUninstallError = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Drops the database that the saved connection names.
    ''' </summary>
    Public Sub DbUninstallAll()
        Dim strDatabase As String = ""
        Dim strPart As String
        ' Finds the database name in the connection string. For Provider=SQLOLEDB;Data
        ' Source=srv;Initial Catalog=Crm, the part Initial Catalog=Crm gives Crm. The match
        ' ignores case but must be at the start of the part, and when several parts match the last
        ' one wins.
        For Each strPart In Split(strServerConnectionString, ";")
            If UCase(strPart).StartsWith("DATABASE=") Or UCase(strPart).StartsWith("INITIAL CATALOG=") Then
                strDatabase = Mid(strPart, InStr(strPart, "=") + 1)
            End If
        Next
        CheckConnection()
        Try
            ' With no Database or Initial Catalog part the name stays empty, and the failing
            ' statement's message goes to strUninstallError. CloseCN runs only after a successful
            ' drop.
            serverCN.Execute("DROP DATABASE " & strDatabase)
            CloseCN()
        Catch ex As Exception
            strUninstallError = ex.Message
        End Try
    End Sub

    Public Sub CreateDatabase()
        frmFenneTo.CreateDatabase()
    End Sub

    Public Sub UpgradeDatabase()
        frmFenneTo.UpgradeDatabase()
    End Sub

#End Region

#Region "Remoting Host"

    ''' <summary>
    ''' Marked one-way, so remoting callers do not wait for this method to finish.
    ''' </summary>
    <System.Runtime.Remoting.Messaging.OneWay()> _
    Public Sub ReceiveLibCall(ByVal message As String)
    End Sub

    ''' <summary>
    ''' Reads the address stored in the call context under ClientIP for the current remote call.
    ''' </summary>
    Private Function GetClientIP() As String
        'The method below will retrieve the IP
        'address of the client across the network.
        Dim RemoteIpAddress As System.Net.IPAddress
        ' Get the remote client's address as an IPAddress object.
        RemoteIpAddress = CType( _
          System.Runtime.Remoting.Messaging.CallContext.GetData("ClientIP"), _
          System.Net.IPAddress)
        ' Get the remote client's address as a string.
        Return RemoteIpAddress.ToString()
    End Function

    ''' <summary>
    ''' The checks run in a fixed order, and the first failure is returned prefixed with Unable to
    ''' Start Server. For example, an empty strServerIP returns the IP message before the license is
    ''' ever checked. Only when all checks pass are the channel and services set up, and no text
    ''' back from Init means success.
    ''' </summary>
    Private Function StartupServer() As String
        Dim strMsg As String

        If strServerStatus = "Running" Then Exit Function

        If strServerConnectionString = "" Then
            strMsg = "Unable to Start Server. No Database Connection Set. You need to Setup a Connection."
            Return strMsg
        End If

        If strServerIP = "" Then
            strMsg = "Unable to Start Server. No Server IP set. Update server_connect.dat file."
            Return strMsg
        End If

        If strServerPort = "" Then
            strMsg = "Unable to Start Server. No Server Port set. Update server_connect.dat file."
            Return strMsg
        End If

        'check for # of modules, concurrent connections, etc.
        Dim strC As String = SystemLicense.CheckDBLicense()

        If strC > "" Then
            strMsg = "Unable to Start Server. " & strC
            Return strMsg
        End If

        ' This is the same CheckDBVersion call that DbUpgradeNeeded uses. Any text means the
        ' database is not at this program's version, so the server will not start on it.
        strC = CheckDBVersion(My.Application.Info.Version.ToString)

        If strC > "" Then
            strMsg = "Unable to Start Server. " & strC
            Return strMsg
        End If

        Try
            'The lines of code below add the IpInjectorSinkProvider
            'to the server channel's sink chain and create the channel.
            'Builtin .NET Formatters object 
            Dim providerServer As New System.Runtime.Remoting.Channels.BinaryServerFormatterSinkProvider
            Dim providerClient As New System.Runtime.Remoting.Channels.BinaryClientFormatterSinkProvider

            'Creates a hashtable (dictionary) to contain the 
            'properties for the Tcp channel
            Dim properties As System.Collections.IDictionary = New System.Collections.Hashtable

            'The server sink provider is last in the chain of sinks and
            'references our custom sink provider.
            Dim ipinjector As IpInjectorSinkProvider = New IpInjectorSinkProvider

            'The calls carry strings, numbers and data sets only: the low filter level takes them
            providerServer.TypeFilterLevel = System.Runtime.Serialization.Formatters.TypeFilterLevel.Low

            'Creates the channel properties for the Tcp channel
            properties("port") = strServerPort
            ' bServerRunning looks up this FenneTo name. Registering a channel under a name
            ' already registered throws, and ShutDownServer's unregistering of all channels avoids
            ' that on a restart.
            properties("name") = "FenneTo"

            ' Assigns our IPInjector sink provider as the server provider
            ' We now have a properly formed IpInjector sink provider chain.
            providerServer.Next = ipinjector

            ServiceChannel = New System.Runtime.Remoting.Channels.Tcp.TcpChannel(properties, providerClient, providerServer)
            System.Runtime.Remoting.Channels.ChannelServices.RegisterChannel(ServiceChannel, False)

            'Register the server objects as "Singleton" WKNOs.
            System.Runtime.Remoting.RemotingConfiguration.RegisterWellKnownServiceType(GetType(CalreZo.Common), "Common", System.Runtime.Remoting.WellKnownObjectMode.Singleton)
            System.Runtime.Remoting.RemotingConfiguration.RegisterWellKnownServiceType(GetType(CalreZo.Users), "Users", System.Runtime.Remoting.WellKnownObjectMode.Singleton)
            System.Runtime.Remoting.RemotingConfiguration.RegisterWellKnownServiceType(GetType(CalreZo.Activities), "Activities", System.Runtime.Remoting.WellKnownObjectMode.Singleton)
            System.Runtime.Remoting.RemotingConfiguration.RegisterWellKnownServiceType(GetType(CalreZo.Accounts), "Accounts", System.Runtime.Remoting.WellKnownObjectMode.Singleton)
            System.Runtime.Remoting.RemotingConfiguration.RegisterWellKnownServiceType(GetType(CalreZo.Contacts), "Contacts", System.Runtime.Remoting.WellKnownObjectMode.Singleton)
            System.Runtime.Remoting.RemotingConfiguration.RegisterWellKnownServiceType(GetType(CalreZo.Sales), "Sales", System.Runtime.Remoting.WellKnownObjectMode.Singleton)
            System.Runtime.Remoting.RemotingConfiguration.RegisterWellKnownServiceType(GetType(CalreZo.Knowledgebase), "Knowledgebase", System.Runtime.Remoting.WellKnownObjectMode.Singleton)
            System.Runtime.Remoting.RemotingConfiguration.RegisterWellKnownServiceType(GetType(CalreZo.Products), "Products", System.Runtime.Remoting.WellKnownObjectMode.Singleton)
            System.Runtime.Remoting.RemotingConfiguration.RegisterWellKnownServiceType(GetType(CalreZo.CustomerService), "CustomerService", System.Runtime.Remoting.WellKnownObjectMode.Singleton)
            System.Runtime.Remoting.RemotingConfiguration.RegisterWellKnownServiceType(GetType(CalreZo.ToDo), "ToDo", System.Runtime.Remoting.WellKnownObjectMode.Singleton)
            System.Runtime.Remoting.RemotingConfiguration.RegisterWellKnownServiceType(GetType(CalreZo.AdminCustom), "AdminCustom", System.Runtime.Remoting.WellKnownObjectMode.Singleton)
            System.Runtime.Remoting.RemotingConfiguration.RegisterWellKnownServiceType(GetType(CalreZo.EMail), "EMail", System.Runtime.Remoting.WellKnownObjectMode.Singleton)
            System.Runtime.Remoting.RemotingConfiguration.RegisterWellKnownServiceType(GetType(CalreZo.Reports), "Reports", System.Runtime.Remoting.WellKnownObjectMode.Singleton)

            Dim entries() As System.Runtime.Remoting.WellKnownServiceTypeEntry
            entries = System.Runtime.Remoting.RemotingConfiguration.GetRegisteredWellKnownServiceTypes()
            Dim localChannels() As System.Runtime.Remoting.Channels.IChannel = System.Runtime.Remoting.Channels.ChannelServices.RegisteredChannels()

            ' Init reaches the services just published. Any text it returns stops the start,
            ' though the channel and services stay registered.
            strMsg = Init()

            If strMsg > "" Then
                Return strMsg
            End If

            objLog.AddLog(0, "DorvoTor Server Started " & Date.Now, 0, "DorvoTor Server")
            ' The status is set here as well as in StartServer, which sets Running again after an
            ' empty result.
            strServerStatus = "Running"

            ' Sets a ten-second interval, given in milliseconds, for frmFenneTo's SMTP timer;
            ' ShutDownServer stops the timer.
            frmFenneTo.tmrSMTPEMail.Interval = CInt("10000")
            frmFenneTo.tmrSMTPEMail.Start()

        Catch ex As Exception
            Return "Error - " & ex.Message
        End Try

    End Function

    Private Function ShutDownServer() As String

        Dim localChannels() As System.Runtime.Remoting.Channels.IChannel
        ' Guards against a server already stopped. StopServer sets Stopping before calling, so
        ' this guard never fires from there.
        If strServerStatus = "Stopped" Then Exit Function

        'Unregister the channels.
        localChannels = System.Runtime.Remoting.Channels.ChannelServices.RegisteredChannels
        Dim localChannel As System.Runtime.Remoting.Channels.IChannel
        Try
            ' Unregisters every registered channel, both FenneTo and FenneToINIT, so a later start
            ' can register them again. An error stops the loop and returns its message before the
            ' log, the status or the timer are touched.
            For Each localChannel In localChannels
                System.Runtime.Remoting.Channels.ChannelServices.UnregisterChannel(localChannel)
            Next

        Catch ex As Exception
            Return ex.Message
        End Try

        objLog.AddLog(0, "DorvoTor Server Stopped " & Date.Now, 0, "DorvoTor Server")
        strServerStatus = "Stopped"
        frmFenneTo.tmrSMTPEMail.Stop()

    End Function

    Private Function Init() As String

        Dim friendlyUrl As String

        Dim ADAccounts As WelraNex.Accounts
        Dim ADActivities As WelraNex.Activities
        Dim ADAdminCustom As WelraNex.AdminCustom
        Dim ADCommon As WelraNex.Common
        Dim ADContacts As WelraNex.Contacts
        Dim ADCustomerService As WelraNex.CustomerService
        Dim ADEmail As WelraNex.EMail
        Dim ADKnowledgebase As WelraNex.Knowledgebase
        Dim ADProducts As WelraNex.Products
        Dim ADReports As WelraNex.Reports
        Dim ADSales As WelraNex.Sales
        Dim ADToDo As WelraNex.ToDo
        Dim ADUsers As WelraNex.Users

        Dim providerServer As New System.Runtime.Remoting.Channels.BinaryServerFormatterSinkProvider
        Dim providerClient As New System.Runtime.Remoting.Channels.BinaryClientFormatterSinkProvider
        Dim properties As System.Collections.IDictionary = New System.Collections.Hashtable

        providerServer.TypeFilterLevel = System.Runtime.Serialization.Formatters.TypeFilterLevel.Low
        properties("port") = 0
        properties("name") = "FenneToINIT"
        Channel = New System.Runtime.Remoting.Channels.Tcp.TcpChannel(properties, providerClient, providerServer)
        System.Runtime.Remoting.Channels.ChannelServices.RegisterChannel(Channel, False)

        friendlyUrl = "tcp://" + strServerIP + ":" + strServerPort

        Try
            ADCommon = CType(Activator.GetObject(GetType(WelraNex.Common), friendlyUrl + "/Common"), WelraNex.Common)
            ADUsers = CType(Activator.GetObject(GetType(WelraNex.Users), friendlyUrl + "/Users"), WelraNex.Users)
            ADActivities = CType(Activator.GetObject(GetType(WelraNex.Activities), friendlyUrl + "/Activities"), WelraNex.Activities)
            ADAccounts = CType(Activator.GetObject(GetType(WelraNex.Accounts), friendlyUrl + "/Accounts"), WelraNex.Accounts)
            ADContacts = CType(Activator.GetObject(GetType(WelraNex.Contacts), friendlyUrl + "/Contacts"), WelraNex.Contacts)
            ADSales = CType(Activator.GetObject(GetType(WelraNex.Sales), friendlyUrl + "/Sales"), WelraNex.Sales)
            ADKnowledgebase = CType(Activator.GetObject(GetType(WelraNex.Knowledgebase), friendlyUrl + "/Knowledgebase"), WelraNex.Knowledgebase)
            ADProducts = CType(Activator.GetObject(GetType(WelraNex.Products), friendlyUrl + "/Products"), WelraNex.Products)
            ADCustomerService = CType(Activator.GetObject(GetType(WelraNex.CustomerService), friendlyUrl + "/CustomerService"), WelraNex.CustomerService)
            ADToDo = CType(Activator.GetObject(GetType(WelraNex.ToDo), friendlyUrl + "/ToDo"), WelraNex.ToDo)
            ADAdminCustom = CType(Activator.GetObject(GetType(WelraNex.AdminCustom), friendlyUrl + "/AdminCustom"), WelraNex.AdminCustom)
            ADEmail = CType(Activator.GetObject(GetType(WelraNex.EMail), friendlyUrl + "/EMail"), WelraNex.EMail)
            ADReports = CType(Activator.GetObject(GetType(WelraNex.Reports), friendlyUrl + "/Reports"), WelraNex.Reports)

            ' The proxies are checked in a fixed order, so only the first missing proxy is
            ' reported.
            If ADCommon Is Nothing Then
                Return "Error - Common Object is nothing."
            ElseIf ADUsers Is Nothing Then
                Return "Error - Users Object is nothing."
            ElseIf ADActivities Is Nothing Then
                Return "Error - Activities Object is nothing."
            ElseIf ADAccounts Is Nothing Then
                Return "Error - Accounts Object is nothing."
            ElseIf ADContacts Is Nothing Then
                Return "Error - Contacts Object is nothing."
            ElseIf ADSales Is Nothing Then
                Return "Error - Contacts Object is nothing."
            ElseIf ADKnowledgebase Is Nothing Then
                Return "Error - Knowledgebase Object is nothing."
            ElseIf ADProducts Is Nothing Then
                Return "Error - Products Object is nothing."
            ElseIf ADCustomerService Is Nothing Then
                Return "Error - Customer Service Object is nothing."
            ElseIf ADToDo Is Nothing Then
                Return "Error - ToDo Object is nothing."
            ElseIf ADAdminCustom Is Nothing Then
                Return "Error - AdminCustom Object is nothing."
            ElseIf ADEmail Is Nothing Then
                Return "Error - EMail Object is nothing."
            ElseIf ADReports Is Nothing Then
                Return "Error - Reports Object is nothing."
            End If

        Catch ex As Exception
            Return "Error - " & ex.Message
        End Try

        Try
        Catch ex As Exception
            Return "Error - " & ex.Message
        End Try

    End Function
    ''' <summary>
    ''' Shows the wait cursor while objEMail.ProcessSMTPMessages runs.
    ''' </summary>
    Public Sub ProcessEMail()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        objEMail.ProcessSMTPMessages()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

#End Region

End Module

''' <summary>
''' Numeric codes for the four status words that strServerStatus holds as text.
''' </summary>
Public Enum enuServerStatus As Integer

    Stopped = 0
    Running = 1
    Stopping = 2
    Starting = 3

End Enum
