Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the programs' own code as a person would: on one UI thread with a message loop, whose
''' message boxes are answered (first button) and recorded, against a MariaDB database that the
''' server's own Create Database built.
''' </summary>
Public Module Harness
    Public Const DBHost As String = "127.0.0.1"
    Public Const DBPort As String = "3306"
    Public Const DBUser As String = "dorvotor"
    Public Const DBPassword As String = "dorvotor"
    Public Const DBName As String = "dorvotor_test"
    Public Const ServerPort As String = "18110"

    ''' <summary>The texts of the message boxes shown so far, in order.</summary>
    Public ReadOnly Messages As New List(Of String)

    Private objUI As Control
    Private bDatabaseReady As Boolean
    Private bServicesHosted As Boolean
    Private ReadOnly DialogActions As New List(Of KeyValuePair(Of String, Action(Of Form)))

    Public Function ConnectionString(ByVal strDatabase As String) As String
        Return "DRIVER={MySQL ODBC 3.51 Driver};SERVER=" & DBHost & ";Port=" & DBPort & ";Option=2051;DATABASE=" & strDatabase & ";UID=" & DBUser & ";PWD=" & DBPassword & ";"
    End Function

    ''' <summary>Runs the action on the UI thread and rethrows what it throws.</summary>
    Public Sub OnUI(ByVal action As Action)
        If objUI Is Nothing Then StartUI()
        Dim exError As Exception = Nothing
        Dim result As IAsyncResult = objUI.BeginInvoke(New MethodInvoker(Sub()
                                                                         Try
                                                                             action()
                                                                         Catch ex As Exception
                                                                             exError = ex
                                                                         End Try
                                                                     End Sub))
        If Not result.AsyncWaitHandle.WaitOne(120000) Then Throw New TimeoutException("The UI thread is busy; open forms: " & String.Join(", ", Application.OpenForms.Cast(Of Form)().Select(Function(f) f.Name)))
        If exError IsNot Nothing Then Throw New Exception(exError.ToString(), exError)
    End Sub

    Public Function LastMessage() As String
        If Messages.Count = 0 Then Return ""
        Return Messages(Messages.Count - 1)
    End Function

    Private Sub StartUI()
        Dim evReady As New ManualResetEvent(False)
        Dim exStart As Exception = Nothing
        Dim thrUI As New Thread(Sub()
                                    Try
                                        objUI = New Control()
                                        Dim hwnd As IntPtr = objUI.Handle
                                        Dim tmrAnswer As New System.Windows.Forms.Timer With {.Interval = 100}
                                        AddHandler tmrAnswer.Tick, AddressOf AnswerMessageBoxes
                                        tmrAnswer.Start()
                                    Catch ex As Exception
                                        ' The test host ends a thread quietly on an unhandled exception.
                                        exStart = ex
                                        objUI = Nothing
                                    End Try
                                    evReady.Set()
                                    If exStart Is Nothing Then Application.Run()
                                End Sub)
        thrUI.SetApartmentState(ApartmentState.STA)
        thrUI.IsBackground = True
        thrUI.Start()
        evReady.WaitOne()
        If exStart IsNot Nothing Then Throw New Exception("The UI thread did not start: " & exStart.ToString(), exStart)
        ' The message loop ends before the test domain unloads, so that no paint is cut off
        ' holding the windowing system's lock that the finalizers then wait for.
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub()
                                                             objUI.BeginInvoke(New MethodInvoker(AddressOf Application.ExitThread))
                                                             thrUI.Join(10000)
                                                         End Sub
    End Sub

    ''' <summary>Runs the action on the named form once it is shown, also as a modal dialog.</summary>
    Public Sub WhenShown(ByVal strFormName As String, ByVal action As Action(Of Form))
        DialogActions.Add(New KeyValuePair(Of String, Action(Of Form))(strFormName, action))
    End Sub

    Private Sub AnswerMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each frm As Form In Application.OpenForms
            Dim pending = DialogActions.FirstOrDefault(Function(p) p.Key = frm.Name AndAlso frm.Visible)
            If pending.Value IsNot Nothing Then
                DialogActions.Remove(pending)
                pending.Value.Invoke(frm)
                Exit Sub
            End If
        Next
        For Each frm As Form In Application.OpenForms
            If frm.GetType().Name = "MessageBoxForm" AndAlso frm.Visible Then
                Messages.Add(CStr(frm.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm)))
                Dim buttons As Button() = CType(frm.GetType().GetField("buttons", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm), Button())
                buttons(0).PerformClick()
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' An empty database, the server's connection file pointing at it (as the Database Connection
    ''' screen saves it), the server's main window started, and Create Database run from it.
    ''' </summary>
    Public Sub EnsureDatabase()
        If bDatabaseReady Then Return
        Dim cn As New ADODB.Connection
        cn.ConnectionString = ConnectionString("")
        cn.Open()
        cn.Execute("DROP DATABASE IF EXISTS " & DBName)
        cn.Execute("CREATE DATABASE " & DBName)
        cn.Close()
        FenneTo.modCommon.UpdateServerConnectRegistryKey(IO.Path.Combine(IO.Path.GetTempPath(), "suite_server_connect.dat"))
        FenneTo.modCommon.SaveDatFile(FenneTo.modCommon.Encrypt(ConnectionString(DBName)), "127.0.0.1", ServerPort)
        OnUI(Sub()
                 FenneTo.My.MyProject.Forms.frmFenneTo.Show()
                 Assert.Equal("", FenneTo.My.MyProject.Forms.frmFenneTo.CreateDatabase())
             End Sub)
        bDatabaseReady = True
    End Sub

    ''' <summary>
    ''' Hosts the CalreZo services on this machine as modServer.StartupServer does after its
    ''' licence and version checks, on the port the client's connect.dat names.
    ''' </summary>
    Public Sub HostServices()
        EnsureDatabase()
        If bServicesHosted Then Return
        Dim providerServer As New Runtime.Remoting.Channels.BinaryServerFormatterSinkProvider
        providerServer.TypeFilterLevel = Runtime.Serialization.Formatters.TypeFilterLevel.Low
        providerServer.Next = New FenneTo.IpInjectorSinkProvider
        Dim properties As New Hashtable
        properties("port") = ServerPort
        properties("name") = "FenneTo"
        Runtime.Remoting.Channels.ChannelServices.RegisterChannel(New Runtime.Remoting.Channels.Tcp.TcpChannel(properties, New Runtime.Remoting.Channels.BinaryClientFormatterSinkProvider, providerServer), False)
        For Each typService As Type In New Type() {GetType(CalreZo.Common), GetType(CalreZo.Users), GetType(CalreZo.Activities), GetType(CalreZo.Accounts), GetType(CalreZo.Contacts), GetType(CalreZo.Sales), GetType(CalreZo.Knowledgebase), GetType(CalreZo.Products), GetType(CalreZo.CustomerService), GetType(CalreZo.ToDo), GetType(CalreZo.AdminCustom), GetType(CalreZo.EMail), GetType(CalreZo.Reports)}
            Runtime.Remoting.RemotingConfiguration.RegisterWellKnownServiceType(typService, typService.Name, Runtime.Remoting.WellKnownObjectMode.Singleton)
        Next
        bServicesHosted = True
    End Sub

    ''' <summary>Runs a statement on the test database through the ADODB stand-in.</summary>
    Public Sub Exec(ByVal strSQL As String)
        Dim cn As New ADODB.Connection
        cn.ConnectionString = ConnectionString(DBName)
        cn.Open()
        cn.Execute(strSQL)
        cn.Close()
    End Sub

    ''' <summary>Runs a query on the test database through the ADODB stand-in.</summary>
    Public Function Query(ByVal strSQL As String) As DataTable
        Dim cn As New ADODB.Connection
        cn.ConnectionString = ConnectionString(DBName)
        cn.Open()
        Dim ds As New DataSet
        Dim rs As ADODB.Recordset = cn.Execute(strSQL)
        Dim table As New DataTable
        Dim intField As Integer
        For intField = 0 To rs.Fields.Count - 1
            table.Columns.Add(rs.Fields(intField).Name, rs.Fields(intField).DataType)
        Next
        Do Until rs.EOF
            Dim row As DataRow = table.NewRow()
            For intField = 0 To rs.Fields.Count - 1
                row(intField) = rs.Fields(intField).Value
            Next
            table.Rows.Add(row)
            rs.MoveNext()
        Loop
        cn.Close()
        Return table
    End Function
End Module

Public Module Logs
    ''' <summary>The newest server log entries: what a failing service call wrote.</summary>
    Public Function LastLog() As String
        Dim strLog As String = ""
        For Each row As DataRow In Query("select message from mslog order by id desc limit 3").Rows
            strLog &= row(0).ToString() & vbCrLf
        Next
        Return strLog
    End Function
End Module

Public Module Controls
    ''' <summary>Clicks a control as the user would: its Click, or LinkClicked for a link.</summary>
    Public Sub Click(ByVal ctl As Control)
        If TypeOf ctl Is LinkLabel Then
            Raise(ctl, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(New LinkLabel.Link()))
        Else
            Raise(ctl, "OnClick", EventArgs.Empty)
        End If
    End Sub

    ''' <summary>Raises a control's event through its protected On... method.</summary>
    Public Sub Raise(ByVal obj As Object, ByVal strMethod As String, ByVal args As Object)
        obj.GetType().GetMethod(strMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance, Nothing, New Type() {args.GetType()}, Nothing).Invoke(obj, New Object() {args})
    End Sub

    ''' <summary>Calls a form's private event handler.</summary>
    Public Sub Handler(ByVal frm As Object, ByVal strName As String)
        frm.GetType().GetMethod(strName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, New Object() {frm, EventArgs.Empty})
    End Sub
End Module

''' <summary>A minimal SMTP server on this machine that takes one message.</summary>
Public Class SmtpListener
    Private ReadOnly listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 25)
    Public Message As String = ""
    Public Recipient As String = ""
    Private ReadOnly thrServe As Threading.Thread

    Public Sub New()
        listener.Start()
        thrServe = New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
        thrServe.Start()
    End Sub

    Private Sub Serve()
        Using client As Net.Sockets.TcpClient = listener.AcceptTcpClient()
            Dim stream As IO.Stream = client.GetStream()
            Dim reader As New IO.StreamReader(stream)
            Dim writer As New IO.StreamWriter(stream) With {.AutoFlush = True, .NewLine = vbCrLf}
            writer.WriteLine("220 localhost SMTP")
            Do
                Dim strLine As String = reader.ReadLine()
                If strLine Is Nothing Then Exit Do
                Dim strVerb As String = UCase(Left(strLine, 4))
                If strVerb = "DATA" Then
                    writer.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                    Do
                        strLine = reader.ReadLine()
                        If strLine = "." Then Exit Do
                        Message &= strLine & vbCrLf
                    Loop
                    writer.WriteLine("250 OK")
                ElseIf strVerb = "QUIT" Then
                    writer.WriteLine("221 Bye")
                    Exit Do
                Else
                    If strVerb = "RCPT" Then Recipient = strLine
                    writer.WriteLine("250 OK")
                End If
            Loop
        End Using
        listener.Stop()
    End Sub

    Public Function Wait() As Boolean
        Return thrServe.Join(10000)
    End Function
End Class

''' <summary>The client program: its main window and the default administrator's session.</summary>
Friend Module Client
    Private bLoggedIn As Boolean

    Public ReadOnly Property Main As ZaltaLor.frmMain
        Get
            Return ZaltaLor.My.MyProject.Forms.frmMain
        End Get
    End Property

    Public ReadOnly Property Forms As ZaltaLor.My.MyProject.MyForms
        Get
            Return ZaltaLor.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Starts the client as its program does (frmMain, whose Shown opens the login), saves the
    ''' server setup through the login's link and logs the default administrator in: first with a
    ''' port that nothing listens on, then with the server's.
    ''' </summary>
    Public Sub LoginClient()
        HostServices()
        If bLoggedIn Then Return
        OnUI(Sub() Main.Show())
        For Each strPort As String In New String() {"18119", ServerPort}
            WhenShown("frmConnection", Sub(frm)
                                           CType(frm, ZaltaLor.frmConnection).txtIP.Text = "127.0.0.1"
                                           CType(frm, ZaltaLor.frmConnection).txtPort.Text = strPort
                                           Click(CType(frm, ZaltaLor.frmConnection).cmdSave)
                                       End Sub)
            OnUI(Sub() Click(Forms.frmLogin.lblServerSetup))
            Login("admin", "admin")
        Next
        bLoggedIn = True
    End Sub

    Public Sub Login(ByVal strUser As String, ByVal strPassword As String)
        OnUI(Sub()
                 Forms.frmLogin.txtUsername.Text = strUser
                 Forms.frmLogin.txtPassword.Text = strPassword
                 Click(Forms.frmLogin.cmdLogin)
             End Sub)
    End Sub

    ''' <summary>Clicks a tool of the main window's menu, as the user does.</summary>
    Public Sub ClickTool(ByVal strKey As String)
        OnUI(Sub() MenuItem(strKey, Main).PerformClick())
    End Sub

    ''' <summary>The item that a toolbars manager on the form shows for the tool key.</summary>
    Public Function MenuItem(ByVal strKey As String, ByVal frm As Form) As ToolStripItem
        Dim items As New List(Of ToolStripItem)
        Dim pending As New Queue(Of Control)(New Control() {frm})
        Do While pending.Count > 0
            Dim ctl As Control = pending.Dequeue()
            If TypeOf ctl Is ToolStrip Then AddItems(items, CType(ctl, ToolStrip).Items)
            For Each child As Control In ctl.Controls
                pending.Enqueue(child)
            Next
        Loop
        Return items.First(Function(i) i.Name = strKey)
    End Function

    Private Sub AddItems(ByVal items As List(Of ToolStripItem), ByVal collection As ToolStripItemCollection)
        For Each item As ToolStripItem In collection
            items.Add(item)
            If TypeOf item Is ToolStripDropDownItem Then AddItems(items, CType(item, ToolStripDropDownItem).DropDownItems)
        Next
    End Sub
End Module
