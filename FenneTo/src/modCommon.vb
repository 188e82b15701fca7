''' <summary>
''' Keeps the server's connection settings and one shared ADO connection that the rest of the server
''' works through. LoadDatFile reads the connection file, whose path comes from the registry, and
''' fills the public strings. ConnectCN then opens serverCN with the decoded connection string.
''' CheckConnection is the usual entry point before a query, because it opens the connection only
''' when it is closed. SaveDatFile writes the same six-line layout that LoadDatFile reads back,
''' storing whatever connection text it is given.
''' </summary>
Module modCommon
    Public serverCN As New ADODB.Connection

    Public strServerConnectionString As String
    Public strServerIP As String
    Public strServerPort As String

    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Long, _
   ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory _
   As String, ByVal nShowCmd As Long) As Long
    ''' <summary>
    ''' Writes each character as its Asc code in decimal, padded to three digits, so that Decrypt
    ''' can split the result into fixed groups of three. For example, "A" gives 65, which becomes
    ''' "065".
    ''' </summary>
    Public Function Encrypt(ByVal Source As String) As String
        Dim L As Long
        Dim I As Integer
        Dim InChr As String
        Dim Mask As String
        Dim OutStr As String

        'get the given length of the source
        L = Len(Source)
        'loop through each character
        For I = 1 To L
            'get a char at given location
            InChr = Asc(Mid(Source, I, 1))
            'if we get 2 numbers
            ' Pad with 0
            Mask = InChr

            ' Only one "0" is added, so two-digit codes come out as three digits.
            If Len(Mask) <> 3 Then
                Mask = "0" & Mask
                OutStr = OutStr & Mask
            Else
                OutStr = OutStr & Mask
            End If
        Next I
        Encrypt = OutStr
    End Function
    Public Function Decrypt(ByVal Encrypted As String) As String
        Dim L As Long
        Dim I As Integer
        Dim J As Integer
        Dim Incrypt As String
        Dim OutStr As String

        'get the given length of the Encryption
        L = Len(Encrypted)
        J = 1
        ' Counts the groups of three characters, rounding up. For example, "065066" has L = 6, so
        ' (6+2)\3 = 2 groups, which decode to "AB".
        For I = 1 To (L + 2) \ 3
            'retrieve 3 numbers
            Incrypt = Val(Mid(Encrypted, J, 3))
            'move recl reference three step right
            J = J + 3
            'convert to character and store it to Output
            OutStr = OutStr & Chr(Incrypt)
        Next I
        Decrypt = OutStr
    End Function

    ''' <summary>
    ''' Opens the connection only when it is closed, so callers can run this before every query
    ''' without reopening a live connection.
    ''' </summary>
    Public Sub CheckConnection()
        If serverCN.State = ADODB.ObjectStateEnum.adStateClosed Then
            ConnectCN()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Reloads the connection file each time so that a newly saved connection string is used. Any
    ''' failure is swallowed, which leaves serverCN closed.
    ''' </summary>
    Public Sub ConnectCN()
        Try
            LoadDatFile()
            With serverCN
                .ConnectionString = strServerConnectionString
                .CursorLocation = ADODB.CursorLocationEnum.adUseServer
                .Open()
            End With
        Catch ex As Exception
        End Try
    End Sub
    Public Sub CloseCN()
        Try
            serverCN.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns "" when the file gives a connection string, an IP and a port. Otherwise it returns
    ''' the problems found.
    ''' </summary>
    Public Function LoadDatFile() As String
        Try
            Dim strConnectString As String
            Dim strDBTypeLine As String
            Dim strServerConnectPath As String

            strServerConnectPath = ReadServerConnectRegistryKey()

            Dim fs As New System.IO.StreamReader(strServerConnectPath)
            strDBTypeLine = fs.ReadLine() '[Database Connection DorvoTor Enterprise]
            strConnectString = fs.ReadLine()
            strDBTypeLine = fs.ReadLine() '[DorvoTor Enterprise Server IP Address]
            strServerIP = fs.ReadLine()
            strDBTypeLine = fs.ReadLine() '[DorvoTor Enterprise Server Port]
            ' The port takes everything left in the file, not just one line.
            strServerPort = fs.ReadToEnd()
            fs.Close()

            strServerConnectionString = Decrypt(strConnectString)

            Dim strMessage As String
            strMessage = ""

            If strServerConnectionString = "" Then
                strMessage = "Error - No Database Connection Set. You need to Setup a Connection."
            End If

            If strServerIP = "" Then
                ' Each later check puts its text in front of the earlier ones, so the port error
                ' comes first, then the IP error, then the connection error.
                strMessage = "Error - No Server IP set. Update server_connect.dat file. " & vbNewLine & strMessage
            End If

            If strServerPort = "" Then
                strMessage = "Error - No Server Port set. Update server_connect.dat file. " & vbNewLine & strMessage
            End If

            Return strMessage
        Catch ex As Exception
            Return "Error - No connection file found. You need to Setup a Connection."
        End Try
    End Function

    Public Function SaveDatFile(ByVal strConnString As String, ByVal strIP As String, ByVal strPort As String) As String
        Dim strServerConnectPath As String = ReadServerConnectRegistryKey()
        ' The writer is created before the Try, so a path that cannot be opened raises to the
        ' caller instead of returning a message.
        Dim fs As New System.IO.StreamWriter(strServerConnectPath)
        Try
            fs.WriteLine("[Database Connection DorvoTor Enterprise]")
            fs.WriteLine(strConnString)
            fs.WriteLine("[DorvoTor Enterprise Server IP Address]")
            fs.WriteLine(strIP)
            fs.WriteLine("[DorvoTor Enterprise Server Port]")
            fs.WriteLine(strPort)
            fs.Flush()
            fs.Close()
            Return ""
        Catch ex As Exception
            Dim strMessage As String
            strMessage = "Connection file save error: " & ex.Message
            fs.Close()
            Return strMessage
        End Try
    End Function

    Public Function GetDBType(ByVal strString As String) As String
        If strString = "" Then
            GetDBType = "No database"
            Exit Function
        End If

        ' The engine is chosen from the text before the first ";". For example,
        ' "Provider=SQLOLEDB.1;Data Source=x" gives "MS SQL". These names are the ones
        ' frmFenneTo's DBFlag compares against.
        Dim StringArray() As String = Split(strString, ";", , CompareMethod.Binary)
        Select Case StringArray(0)
            Case "Provider=Microsoft.Jet.OLEDB.4.0"
                GetDBType = "MS Access"
            Case "Provider=SQLOLEDB.1"
                GetDBType = "MS SQL"
            Case "DRIVER={MySQL ODBC 3.51 Driver}"
                GetDBType = "mySQL"
            Case Else
                GetDBType = "Unknown"
        End Select
        strString = ""
        StringArray = Nothing
    End Function

    ''' <summary>
    ''' Returns "" only when the DBVersion row in dboptions equals strAppVersion. A missing row, a
    ''' different value or a failed query all return the upgrade message.
    ''' </summary>
    Public Function CheckDBVersion(ByVal strAppVersion As String) As String
        CheckConnection()
        Dim rs As ADODB.Recordset = Nothing
        Try
            rs = New ADODB.Recordset
            rs = serverCN.Execute("select * from dboptions where optiondescription='DBVersion'")
            If rs.BOF Or rs.EOF Then 'no record found
                Return "Invalid database Version please run a database Upgrade."
            End If

            If rs.Fields("optionvalue").Value.ToString = strAppVersion Then
                Return ""
            Else
                Return "Invalid database Version please run a database Upgrade."
            End If
        Catch ex As Exception
            Return "Invalid database Version please run a database Upgrade."
        Finally
            ' The recordset is closed on every path, including the early returns inside the Try.
            If rs IsNot Nothing AndAlso rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
        End Try

    End Function

    Public Function ReadServerConnectRegistryKey() As String
        Try
            Dim strServerConnectPath As String = Microsoft.Win32.Registry.GetValue( _
                "HKEY_LOCAL_MACHINE\SOFTWARE\DorvoTor\DorvoTor Server\", _
                "server_connect_path", _
                "")

            ' When the registry holds no path, the program falls back to server_connect.dat beside
            ' itself and stores that path, so later reads find it.
            If strServerConnectPath = "" Then
                strServerConnectPath = My.Application.Info.DirectoryPath & "\server_connect.dat"
                UpdateServerConnectRegistryKey(strServerConnectPath)
            End If

            ReadServerConnectRegistryKey = strServerConnectPath

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Errors from writing under HKEY_LOCAL_MACHINE are swallowed, so the fallback path is still
    ''' returned even when it could not be saved.
    ''' </summary>
    Public Function UpdateServerConnectRegistryKey(ByVal strServerConnectPath As String) As Integer
        Try
            Microsoft.Win32.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DorvoTor\DorvoTor Server\", _
            "server_connect_path", strServerConnectPath)

        Catch ex As Exception

        End Try
    End Function

End Module
