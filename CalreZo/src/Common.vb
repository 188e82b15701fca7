Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.Win32.Registry

Imports WelraNex

''' <summary>
''' Holds one ADODB connection that can be shared across remoting calls, converts strings to and
''' from three-digit character codes, and formats values as SQL literals. ConnectCN fills in the
''' connection string when none is set, using LoadDatFile, ReadServerConnectRegistryKey and Decrypt,
''' and then opens cn. CheckConnection calls ConnectCN again only when cn is closed. to_sql reads
''' cn.Provider, so the date format it produces depends on the connection. Client connect and
''' disconnect calls raise an event that carries a status message.
''' </summary>
Public Class Common
  Inherits MarshalByRefObject
  Implements WelraNex.Common

    Private Event LibCalled(ByVal str As String) Implements WelraNex.Common.LibCommonCalled

    Public Sub ClientConnect() Implements WelraNex.Common.ClientConnect
        ' This is the API to call function in the UI
        RaiseEvent LibCalled("Client Connected.")
    End Sub
    Public Sub ClientDisconnect() Implements WelraNex.Common.ClientDisconnect
        ' This is the API to call function in the UI
        RaiseEvent LibCalled("Client Disconnected.")
    End Sub

    ''' <summary>
    ''' Each character becomes its Asc code as text. A code that is not three characters long gets
    ''' one leading zero, so "AB" becomes "065066".
    ''' </summary>
    Public Function Encrypt(ByVal Source As String) As String Implements WelraNex.Common.Encrypt
        Dim length As Long = Len(Source)
        Dim i As Integer
        Dim s As String
        Dim ret As String

        For i = 1 To length
            s = Asc(Mid(Source, i, 1))
            If Len(s) <> 3 Then
                s = "0" & s
                ret = ret & s
            Else
                ret = ret & s
            End If
        Next

        Return ret
    End Function
    ''' <summary>
    ''' Reads three-character groups in order and turns each one into a character with Chr, so
    ''' "065066" becomes "AB". The loop runs once for each started group of three.
    ''' </summary>
    Public Function Decrypt(ByVal Encrypted As String) As String Implements WelraNex.Common.Decrypt
        Dim i As Integer
        Dim length As Long
        Dim s As String
        Dim Ret As String

        length = Len(Encrypted)

        Dim point As Integer = 1
        For i = 1 To length Step 3
            s = Val(Mid$(Encrypted, point, 3))
            point += 3
            Ret = Ret & Chr(CInt(s))
        Next i

        Return Ret
    End Function
    ''' <summary>
    ''' Any state other than closed counts as connected, so nothing is reopened in that case.
    ''' </summary>
    Public Sub CheckConnection() Implements WelraNex.Common.CheckConnection
        If cn.State = ADODB.ObjectStateEnum.adStateClosed Then
            ConnectCN()
            Exit Sub
        End If
    End Sub
    Public Sub ConnectCN() Implements WelraNex.Common.ConnectCN
        ' Connect the CN
        Try

            ' The data file is read only when no connection string is set, so a string that was
            ' already loaded is reused on later reconnects.
            If strConnectionString = "" Then
                ' Read the dat file
                LoadDatFile()
            End If

            ' Start connecting
            With cn
                .ConnectionString = strConnectionString
                ' A client-side cursor is set before Open, because the cursor location must be set
                ' before the connection opens.
                .CursorLocation = ADODB.CursorLocationEnum.adUseClient
                .Open()
            End With
        Catch ex As Exception
        End Try
    End Sub
    Public Sub CloseCN() Implements WelraNex.Common.CloseCN
        Try
            cn.Close()
        Catch ex As Exception

        End Try
    End Sub
    Public Sub LoadDatFile()
        Try
            ' Read the dat file
            Dim datFileName As String
            Dim server As String
            Dim encryptDB As String
            Dim database As String
            Dim username As String
            Dim extra As String
            Dim encryptPW As String

            ' The path comes from the registry, or from a relative default name.
            datFileName = ReadServerConnectRegistryKey()

            Dim sr As New StreamReader(datFileName)
            ' The lines are read in a fixed order. Only the second line is used, and it holds the
            ' connection string in encoded form.
            server = sr.ReadLine
            encryptDB = sr.ReadLine
            database = sr.ReadLine
            username = sr.ReadLine
            extra = sr.ReadLine
            encryptPW = sr.ReadToEnd
            sr.Close()

            ' Writes the decoded string to the field that ConnectCN reads.
            Me.strConnectionString = Decrypt(encryptDB)
        Catch ex As Exception
        End Try
    End Sub
    Public Sub SaveDatFile(ByVal strConnectionString As String) Implements WelraNex.Common.SaveDatFile

    End Sub
    ''' <summary>
    ''' Examples: Nothing becomes NULL, O'Brien with a text type becomes 'O''Brien', and 42 with
    ''' "number" stays 42. A date under a provider whose name contains "jet" is wrapped in #
    ''' characters.
    ''' </summary>
    Public Function to_sql(ByVal Value As Object, ByVal DataType As Object) As String

        If Value Is Nothing Then
            to_sql = "NULL"
        ElseIf DataType = "date" And InStr(LCase(Me.cn.Provider), "jet") > 0 Then
            to_sql = "#" & Replace(Value, "'", "''") & "#"
        ElseIf DataType <> "number" Then
            to_sql = "'" & Replace(Value, "'", "''") & "'"
        ElseIf Not IsNumeric(Value) Then
            ' A "number" value that IsNumeric rejects raises an error instead of being quoted.
            Throw New ArgumentException("Value is not numeric.", "Value")
        Else
            to_sql = Value
        End If

    End Function
    Public Function ReadServerConnectRegistryKey() As String
        Try
            ' GetValue returns the "" default when the value is missing. It returns Nothing when
            ' the key is missing, and Nothing = "" is True in VB, so both cases fall back to the
            ' default name.
            Dim serverConnectFile As String = Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DorvoTor\DorvoTor Server\", "server_connect_path", "")
            If serverConnectFile = "" Then
                serverConnectFile = "server_connect.dat"
            End If
            Return serverConnectFile
        Catch ex As Exception
        End Try
    End Function

    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" ( _
                                                   ByVal hwnd As Long, _
                                                   ByVal lpOperation As String, _
                                                   ByVal lpFile As String, _
                                                   ByVal lpParameters As String, _
                                                   ByVal lpDirectory As String, _
                                                   ByVal nShowCmd As Long) As Long
    ''' <summary>
    ''' This field is shared by ConnectCN, CheckConnection, CloseCN and to_sql, so every one of them
    ''' works on this single connection.
    ''' </summary>
    Public cn As New ADODB.Connection
    Public strConnectionString As String

End Class
