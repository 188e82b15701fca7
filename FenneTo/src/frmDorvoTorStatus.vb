''' <summary>
''' Status window for the DorvoTor server. On load it reports the connection file, the selected
''' database type and the current server status, and it opens the connection dialog when no
''' connection string is set. Its links start and stop the server through modServer, and any message
''' text that StartServer or StopServer returns is added to lstProcess. Database create, database
''' upgrade and console hiding are handed to frmFenneTo.
''' </summary>
Public Class frmDorvoTorStatus

#Region "Form Initialization"

  Private Sub frmDorvoTorStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    Cursor.Current = Cursors.WaitCursor

    ' LoadDatFile returns an empty string when it has nothing to report. Any other text is added
    ' to the message list, and the list is made visible so the text is seen.
    Dim strResult As String = LoadDatFile()
    If strResult = "" Then
      ' I see nothing wrong
    Else
      lstProcess.Visible = True
      lstProcess.Items.Add(strResult)
    End If


    Try

      ' Check Current Status Of The Server.
      lblServerStatus.Text = "     Current Server Status       { " & strServerStatus & " }"

      ' Check Database Connection String Status
      lblDatabaseStatus.Text = GetDBType(strServerConnectionString) & " selected."

      ' Check "Connection" String, Is Connection File Present...Is Connection String Valid...etc...
      Dim strDatus As String = LoadDatFile()
      ' The same rule as above applies here: an empty result means the file loaded, and any other
      ' text becomes the label.
      If strDatus = "" Then
        lblConnectionFileStatus.Text = "Connection File Loaded."
      Else
        lblConnectionFileStatus.Text = strDatus
      End If

      ' Comparing with > treats Nothing as empty, so an unset or blank connection string gives Not
      ' False and opens the modal connection dialog. Focus runs only after that dialog closes.
      If Not strServerConnectionString > "" Then
        Call frmDatabaseConnection.ShowDialog()
        frmDatabaseConnection.Focus()
      End If

      Cursor.Current = Cursors.Default
      Return

    Catch ex As Exception
      ' An exception only restores the cursor, and any label not yet set keeps its previous text.
      Cursor.Current = Cursors.Default

    End Try

  End Sub

#End Region

#Region "General Form Functions"

  Private Sub cmdStartServer_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdStartServer.LinkClicked

    Dim strResults As String
    Cursor.Current = Cursors.WaitCursor


    strResults = StartServer()
    If strResults > "" Then
      lstProcess.Visible = True
      lstProcess.Items.Add(strResults)
    End If

    lblServerStatus.Text = "     Current Server Status       { " & strServerStatus & " }"

    ' The console is hidden only after a start that left the status Running, so a failed start
    ' keeps the console shown beside its message.
    If strServerStatus = "Running" Then
      Cursor.Current = Cursors.Default
      frmFenneTo.HideConsole()
    End If

    Cursor.Current = Cursors.Default

  End Sub

  Private Sub cmdStopServer_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdStopServer.LinkClicked

    Dim strResults As String

    Cursor.Current = Cursors.WaitCursor

    strResults = StopServer()
    If strResults > "" Then
      lstProcess.Visible = True
      lstProcess.Items.Add(strResults)
    End If

    lblServerStatus.Text = "     Current Server Status       { " & strServerStatus & " }"

    Cursor.Current = Cursors.Default

  End Sub

  ''' <summary>
  ''' Upgrade and create are handled by frmFenneTo, not by this form.
  ''' </summary>
  Private Sub lblDbUpgrade_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblDbUpgrade.LinkClicked
    ' Check for Database Upgrade
    frmFenneTo.UpgradeDatabase()
  End Sub

  Private Sub lblDbCreate_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblDbCreate.LinkClicked
    frmFenneTo.CreateDatabase()
  End Sub

  Private Sub lblMessageShowHide_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblMessageShowHide.LinkClicked
    ' Toggles the message list so that text added by a start or stop can be hidden and shown
    ' again.
    If lstProcess.Visible = True Then
      lstProcess.Visible = False
    ElseIf lstProcess.Visible = False Then
      lstProcess.Visible = True
    End If
  End Sub

  Private Sub lblHideConsole_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblHideConsole.LinkClicked

    frmFenneTo.HideConsole()

  End Sub

#End Region

End Class
