' Drives a settings window where a tree of sections shows one group box of controls at a time and
' fills it from the dboptions table. Each row of that table is matched by its optiondescription
' text, and its optionvalue is copied into or out of a control; rows with other descriptions are
' ignored. The load routines read the whole table through serverCN after CheckConnection, and
' UpdateSMTPData writes the SMTP controls back row by row, so a save can only store options whose
' rows already exist. Errors in either direction are shown in a message box rather than raised,
' and Option Strict is off so the untyped field values can be compared with numbers and assigned
' from text.
Option Strict Off
Option Explicit On

Public Class frmServerConfig
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' On opening, the tree is fully expanded and the server options group is shown and filled, the
    ''' same state the selection handler falls back to.
    ''' </summary>
    Private Sub frmServerConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tvwServerConfig.ExpandAll()
        grpSendMail.Visible = False
        grpCUSServices.Visible = False
        grpServerOptions.Visible = True
        LoadSERVERData()
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvwServerConfig.AfterSelect
        Dim MyText As String = e.Node.Text()
        ' The node's visible label picks the group, so these strings must match the tree's node
        ' text exactly; any other label falls back to server options.
        Select Case MyText
            Case "Server Options"
                grpSendMail.Visible = False
                grpCUSServices.Visible = False
                grpServerOptions.Visible = True
                LoadSERVERData()

            Case "Send E-Mail"
                grpCUSServices.Visible = False
                grpServerOptions.Visible = False
                grpSendMail.Visible = True
                LoadSMTPData()

            ' This section has no group of its own, so selecting it just hides the other three and
            ' loads nothing.
            Case "Import E-Mail"
                grpCUSServices.Visible = False
                grpServerOptions.Visible = False
                grpSendMail.Visible = False


            ' The customer service group is shown without loading any stored values.
            Case "Customer Service Integration"
                grpServerOptions.Visible = False
                grpSendMail.Visible = False
                grpCUSServices.Visible = True

            Case Else
                grpSendMail.Visible = False
                grpCUSServices.Visible = False
                grpServerOptions.Visible = True
                LoadSERVERData()
        End Select
    End Sub

    ''' <summary>
    ''' Enables or disables every SMTP input with the master switch; setting Checked in LoadSMTPData
    ''' raises this handler when the value changes, so the inputs follow the stored flag.
    ''' </summary>
    Private Sub chkSMTPEnabled_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSMTPEnabled.CheckedChanged
        If chkSMTPEnabled.Checked = True Then
            chkSMTPPause.Enabled = True
            lblSMTPServer.Enabled = True
            txtSMTPServer.Enabled = True
            lblSMTPUsername.Enabled = True
            txtSMTPUsername.Enabled = True
            lblSMTPPassword.Enabled = True
            txtSMTPPassword.Enabled = True
            lblSMTPNote.Enabled = True
            lblSMTPFromAccount.Enabled = True
            txtSMTPFromAccount.Enabled = True
        ElseIf chkSMTPEnabled.Checked = False Then
            chkSMTPPause.Enabled = False
            lblSMTPServer.Enabled = False
            txtSMTPServer.Enabled = False
            lblSMTPUsername.Enabled = False
            txtSMTPUsername.Enabled = False
            lblSMTPPassword.Enabled = False
            txtSMTPPassword.Enabled = False
            lblSMTPNote.Enabled = False
            lblSMTPFromAccount.Enabled = False
            txtSMTPFromAccount.Enabled = False
        End If
    End Sub

    Private Sub LoadSMTPData()
        Dim tmpRS As New ADODB.Recordset
        Dim sDecryptedPW As String
        Call CheckConnection()
        Try
            'open recordset to populate email options
            tmpRS = serverCN.Execute("select * from dboptions")
            ' An empty table leaves every SMTP control as it was.
            If tmpRS.BOF = True Or tmpRS.EOF = True Then
                tmpRS.Close()
                tmpRS = Nothing
                Exit Sub
            End If

            Do Until tmpRS.EOF
                ' Descriptions are compared as text; if one appears on several rows, the last row
                ' read decides the control's value.
                Select Case tmpRS.Fields("optiondescription").Value
                    Case Is = "SMTP Enabled"
                        ' The flag is stored as 1 for on; any other value, including 0, clears the
                        ' box.
                        If tmpRS.Fields("optionvalue").Value = 1 Then
                            chkSMTPEnabled.Checked = True
                        Else
                            chkSMTPEnabled.Checked = False
                        End If
                    Case Is = "SMTP Host"
                        txtSMTPServer.Text = tmpRS.Fields("optionvalue").Value.ToString
                    Case Is = "SMTP Username"
                        txtSMTPUsername.Text = tmpRS.Fields("optionvalue").Value.ToString
                    Case Is = "SMTP Password"
                        'decrypt password
                        sDecryptedPW = Decrypt(tmpRS.Fields("optionvalue").Value.ToString)
                        ' The clear text sits in the textbox, and UpdateSMTPData passes it through
                        ' Encrypt before saving, so these two calls must stay paired for a load
                        ' and save to round-trip.
                        txtSMTPPassword.Text = sDecryptedPW
                    Case Is = "SMTP Pause"
                        If tmpRS.Fields("optionvalue").Value = 1 Then
                            chkSMTPPause.Checked = True
                        Else
                            chkSMTPPause.Checked = False
                        End If
                    Case Is = "SMTP Account Name"
                        txtSMTPFromAccount.Text = tmpRS.Fields("optionvalue").Value.ToString
                End Select
                tmpRS.MoveNext()
            Loop
            'tidy up
            tmpRS.Close()
            tmpRS = Nothing

        Catch ex As Exception
            ' A failure partway through leaves controls already filled from earlier rows.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
        
    End Sub
    Private Sub UpdateSMTPData()
        Dim tmpRS As New ADODB.Recordset
        Dim sEncryptedPW As String
        Call CheckConnection()
        Try
            'open recordset to update email options
            tmpRS.Open("select * from dboptions", serverCN, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' Rows are only edited, never added, so an option missing from the table is not saved.
            If tmpRS.BOF = True Or tmpRS.EOF = True Then
                tmpRS.Close()
                tmpRS = Nothing
                Exit Sub
            End If
            Do Until tmpRS.EOF
                Select Case tmpRS.Fields("optiondescription").Value
                    Case Is = "SMTP Enabled"
                        If chkSMTPEnabled.Checked = True Then
                            tmpRS.Fields("optionvalue").Value = 1
                        Else
                            tmpRS.Fields("optionvalue").Value = 0
                        End If
                        ' Each row is committed as soon as it is changed; if a later row fails,
                        ' the earlier ones stay written.
                        tmpRS.Update()
                    Case Is = "SMTP Host"
                        tmpRS.Fields("optionvalue").Value = txtSMTPServer.Text
                        tmpRS.Update()
                    Case Is = "SMTP Username"
                        tmpRS.Fields("optionvalue").Value = txtSMTPUsername.Text
                        tmpRS.Update()
                    Case Is = "SMTP Password"
                        'encrypt password
                        sEncryptedPW = Encrypt(txtSMTPPassword.Text)
                        tmpRS.Fields("optionvalue").Value = sEncryptedPW
                        tmpRS.Update()
                    Case Is = "SMTP Pause"
                        If chkSMTPPause.Checked = True Then
                            tmpRS.Fields("optionvalue").Value = 1
                        Else
                            tmpRS.Fields("optionvalue").Value = 0
                        End If
                        tmpRS.Update()
                    Case Is = "SMTP Account Name"
                        tmpRS.Fields("optionvalue").Value = txtSMTPFromAccount.Text
                        tmpRS.Update()
                End Select
                tmpRS.MoveNext()
            Loop
            'tidy up
            tmpRS.Close()
            tmpRS = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        Finally
            ' Closes the recordset when an exception stopped the loop before the normal close;
            ' after a normal run it is already Nothing.
            If tmpRS IsNot Nothing AndAlso tmpRS.State <> ADODB.ObjectStateEnum.adStateClosed Then tmpRS.Close()
        End Try

    End Sub

    Private Sub LoadSERVERData()
        Dim tmpRS As New ADODB.Recordset
        Call CheckConnection()
        Try
            'open recordset to populate server options
            tmpRS = serverCN.Execute("select * from dboptions")
            If tmpRS.BOF = True Or tmpRS.EOF = True Then
                tmpRS.Close()
                tmpRS = Nothing
                Exit Sub
            End If

            Do Until tmpRS.EOF
                Select Case tmpRS.Fields("optiondescription").Value
                    Case Is = "Server DateFormat"
                        cboDateFormat.Text = tmpRS.Fields("optionvalue").Value.ToString
                        ' The example joins today's day, month and year with slashes and no
                        ' leading zeros; for day 7 of month 2 it starts "e.g 7/2/".
                        lblDateFormatExample.Text = "e.g " & DateTime.Now.Day & "/" & DateTime.Now.Month & "/" & DateTime.Now.Year
                    Case Is = "DBVersion"
                        txtDBVersion.Text = tmpRS.Fields("optionvalue").Value.ToString
                End Select
                tmpRS.MoveNext()
            Loop
            'tidy up
            tmpRS.Close()
            tmpRS = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' SMTP settings are written only from this button; switching sections or closing the window
    ''' saves nothing.
    ''' </summary>
    Private Sub cmdSMTPUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSMTPUpdate.Click
        UpdateSMTPData()
    End Sub
End Class
