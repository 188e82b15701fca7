Imports WelraNex
Imports System.IO

''' <summary>
''' Shared server state that the status form reads and writes. Status lives here, not on any
''' form.
''' </summary>
Public Module modServer

#Region "Public Declarations"

    Public strServerName As String                                          ' Name of Server
    ''' <summary>
    ''' The form compares this text with literal strings, so the values must match exactly,
    ''' including case.
    ''' </summary>
    Public strServerStatus As String                                        ' Current Server Status [Running, Stopping, Stopped, Starting]
    Public abCancelStartup As Boolean = False                               ' Cancel Server Operation
    Public abCancelShutdown As Boolean = False                              ' Cancel Server Shutdown
    Public strUninstallError As String

#End Region

#Region "Server Functions"

    Public Sub UninstallServer()
        Dim strText As String
        Dim strSetupPath As String = GetStartDir()
        strSetupPath = StripBinFolder(strSetupPath)

        ' With no working connection, a database is created and the uninstall stops here, so
        ' nothing below runs.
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
        If MsgBox(strText, vbYesNo) = vbYes Then
            'Uninstall Databases

            strText = "Would you like to remove ALL lanleVo Databases?  This is not alreversible?"
            ' All databases are removed only after two Yes answers in a row.
            If MsgBox(strText, vbYesNo) = vbYes Then
                DbUninstallAll()
            End If
        End If

        'Uninstall Connection File
        If File.Exists(GetStartDir() & "\Server.dat") Then
            ' The connection file is deleted only after the database steps have run.
            File.Delete(GetStartDir() & "\Server.dat")
        End If

        strText = "DorvoTor WAS successfuly uninstalled."
        MsgBox(strText, MsgBoxStyle.Information, "Done")
    End Sub
    Public Function StopServer() As String

        StopServer = ""

        ' A repeated stop returns a message and changes nothing.
        If strServerStatus = "Stopped" Then
            StopServer = "The server is already stopped."
            Exit Function
        End If

        If bServerRunning() Then
            strServerStatus = "Stopping"
            StopServer = ShutDownServer()
        End If

        ' Status becomes Stopped whatever ShutDownServer returned, and also when no server was
        ' running.
        strServerStatus = "Stopped"


    End Function

    Public Function StartServer() As String

        StartServer = ""

        ' Only the exact text "Running" blocks a start. Any other status, including
        ' "Starting", starts again.
        If strServerStatus = "Running" Then
            StartServer = "The server is already running."
            Exit Function
        End If

        'Start the Server
        strServerStatus = "Starting"

        'Startup
        StartServer = StartupServer()

        ' Status becomes Running whatever StartupServer returned. Its text is only shown to
        ' the caller.
        strServerStatus = "Running"


        Return StartServer

    End Function

#End Region

End Module

Public Enum enuServerStatus As Integer

    Stopped = 0
    Running = 1
    Stopping = 2
    Starting = 3

End Enum
