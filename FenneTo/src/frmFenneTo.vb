''' <summary>
''' The server's main window: an MDI console that opens the server forms, runs the database
''' create and upgrade, and sends queued mail on its timer while the server runs.
''' </summary>
Public Class frmFenneTo

    Private Sub frmFenneTo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        classCulture.Main()
        ShowChild(frmGettingStarted)
        ShowChild(frmDorvoTorStatus)
    End Sub

    Private Sub ShowChild(ByVal frmChild As Form)
        frmChild.MdiParent = Me
        frmChild.Show()
        frmChild.Focus()
    End Sub

    Private Sub mnuServerConsole_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuServerConsole.Click
        ShowChild(frmDorvoTorStatus)
    End Sub

    Private Sub mnuGettingStarted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGettingStarted.Click
        ShowChild(frmGettingStarted)
    End Sub

    Private Sub mnuDatabaseConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDatabaseConnection.Click
        ShowChild(frmDatabaseConnection)
    End Sub

    Private Sub mnuServerConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuServerConfig.Click
        ShowChild(frmServerConfig)
    End Sub

    Private Sub mnuServerLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuServerLog.Click
        ShowChild(frmServerLog)
    End Sub

    Private Sub mnuServerEMailQueue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuServerEMailQueue.Click
        ShowChild(frmServerEMailQueue)
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        ShowChild(frmDorvoTorAbout)
    End Sub

    Private Sub mnuCreateDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCreateDatabase.Click
        CreateDatabase()
    End Sub

    Private Sub mnuUpgradeDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUpgradeDatabase.Click
        UpgradeDatabase()
    End Sub

    Private Sub mnuUninstallServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUninstallServer.Click
        UninstallServer()
    End Sub

    Private Sub mnuHideConsole_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHideConsole.Click
        HideConsole()
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The console goes to the notification area; a double click there shows it again.
    ''' </summary>
    Public Sub HideConsole()
        nicConsole.Icon = Me.Icon
        nicConsole.Visible = True
        Me.Hide()
    End Sub

    Private Sub nicConsole_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles nicConsole.DoubleClick
        Me.Show()
        nicConsole.Visible = False
    End Sub

    Private Sub tmrSMTPEMail_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrSMTPEMail.Tick
        ProcessEMail()
    End Sub

    ''' <summary>
    ''' Builds the tables and the default data on the engine of the saved connection. Returns ""
    ''' when done, else the error, which the progress form shows too.
    ''' </summary>
    Public Function CreateDatabase() As String
        Dim strResult As String
        Dim strDBType As String = ShowDatabaseProgress()
        Try
            strResult = CreateDorvoTorDB(DBFlag(strDBType, "MS Access"), DBFlag(strDBType, "mySQL"), DBFlag(strDBType, "MS SQL"))
            If strResult = "" Then
                strResult = CreateDefaultData()
            End If
        Catch ex As Exception
            strResult = "Error: " & ex.Message
        End Try
        Return ReportDatabaseProgress(strResult, "Database Created")
    End Function

    ''' <summary>
    ''' Upgrades the database of the saved connection to this server's version, unless its
    ''' DBVersion already is that version. Returns "" when done, else the error.
    ''' </summary>
    Public Function UpgradeDatabase() As String
        Dim strResult As String
        Dim strDBType As String = ShowDatabaseProgress()
        Try
            If CheckDBVersion(My.Application.Info.Version.ToString) = "" Then
                frmDatabaseProgress.UpdateProgress(100, "")
                frmDatabaseProgress.lblCurrentProcess.Text = "The database is current (version " & My.Application.Info.Version.ToString & ")."
                Return ""
            End If
            strResult = UpgradeFromJaldetiaCM(DBFlag(strDBType, "MS Access"), DBFlag(strDBType, "mySQL"), DBFlag(strDBType, "MS SQL"))
        Catch ex As Exception
            strResult = "Error: " & ex.Message
        End Try
        Return ReportDatabaseProgress(strResult, "Database Upgraded")
    End Function

    ''' <summary>
    ''' Opens the progress form and answers the engine of the saved connection.
    ''' </summary>
    Private Function ShowDatabaseProgress() As String
        LoadDatFile()
        ShowChild(frmDatabaseProgress)
        Return GetDBType(strServerConnectionString)
    End Function

    Private Function ReportDatabaseProgress(ByVal strResult As String, ByVal strDone As String) As String
        If strResult > "" Then
            frmDatabaseProgress.lblCurrentProcess.Text = strResult
            frmDatabaseProgress.cmdClose.Enabled = True
            Return strResult
        End If
        frmDatabaseProgress.UpdateProgress(100, strDone)
        Return ""
    End Function

    Private Function DBFlag(ByVal strDBType As String, ByVal strEngine As String) As Integer
        If strDBType = strEngine Then
            Return 1
        End If
        Return 0
    End Function

End Class
