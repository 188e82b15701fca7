''' <summary>
''' The first screen: the server setup link opens the connection screen (connect.dat); logging in
''' connects to the server once, checks the user's password there, loads the user's options and
''' opens the first form they name.
''' </summary>
Public Class frmLogin

    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        Me.txtUsername.Focus()
    End Sub

    Private Sub lblServerSetup_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblServerSetup.LinkClicked
        frmConnection.ShowDialog()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Application.Exit()
    End Sub

    Private Sub cmdLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogin.Click
        Dim strResult As String

        ' Each log in reaches the address that Server Setup saved last. Init registers the channel
        ' again, so the one of an earlier log in is let go first.
        LoadDatFile()
        If System.Runtime.Remoting.Channels.ChannelServices.GetChannel("ZaltaLor") IsNot Nothing Then
            System.Runtime.Remoting.Channels.ChannelServices.UnregisterChannel(frmMain.Channel)
        End If
        frmMain.Init()
        If frmMain.intInitSuccess = 0 Then Exit Sub

        Try
            Cursor.Current = Cursors.WaitCursor
            ' The users table holds the password in the form Common.Encrypt gives.
            strResult = frmMain.Users.RequestLogin(txtUsername.Text, frmMain.Common.Encrypt(txtPassword.Text))
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox("Unable to reach the DorvoTor Server: " & ex.Message, MsgBoxStyle.Critical, "Log In")
            Exit Sub
        End Try

        ' The server answers the user's id, or a message saying why the login was refused.
        If Not IsNumeric(strResult) Then
            MsgBox(strResult, MsgBoxStyle.Exclamation, "Log In")
            txtPassword.Text = ""
            Exit Sub
        End If

        GetUserOptions(CInt(strResult))
        frmMain.intCurrentUserID = CInt(strResult)
        frmMain.dtsSecurity = Nothing
        frmMain.Common.ClientConnect()
        txtPassword.Text = ""
        Me.Close()

        If frmMain.strFirstForm = "" Then frmMain.strFirstForm = "Getting Started"
        frmMain.UltraToolbarsManager2_ToolClick(frmMain.UltraToolbarsManager2, New Infragistics.Win.UltraWinToolbars.ToolClickEventArgs(frmMain.UltraToolbarsManager2.Tools(frmMain.strFirstForm)))
    End Sub

End Class
