
''' <summary>
''' Queues outgoing mail as rows in the mailmsg table and sends queued rows one at a time over SMTP.
''' AddSMTPEMail inserts a row with sent=0. ProcessSMTPMessages has SMTPCheck load the SMTP settings
''' from dboptions into the class fields, then, if sending is allowed, has SMTPSendEMail send one
''' unsent row and SMTPMessageUpdate record the outcome in that row. The host, credentials and
''' account name held in fields are shared between SMTPCheck and SMTPSendEMail, so the check must
''' run before each send. Errors caught in these methods are logged or returned as text rather than
''' rethrown.
''' </summary>
Public Class EMail
    Inherits MarshalByRefObject
    Implements WelraNex.EMail

    Private Event LibCalled(ByVal message As String) Implements WelraNex.EMail.LibEMailCalled

    Private ServerConnection As New Common
    Private AdminCustom As New AdminCustom

    ''' <summary>
    ''' Filled by SMTPCheck on each check and read by SMTPSendEMail; a setting whose dboptions row
    ''' is missing keeps its value from an earlier check, or the type default on the first.
    ''' </summary>
    Private intSMTPEnabled As Integer
    Private intSMTPPaused As Integer
    Private strSMTPHost As String
    Private strSMTPUsername As String
    Private strSMTPPassword As String
    Private strSMTPAccountName As String
    Private intInProgress As Integer

    ''' <summary>
    ''' Adds one unsent message row and returns its new identity value, or 0 if anything fails, so
    ''' callers must treat 0 as failure. The recipient address is stored in the senderaddress
    ''' column, which SMTPSendEMail later uses as the To address.
    ''' </summary>
    Public Function AddSMTPEMail(ByVal strToEMail As String, ByVal strFromName As String, ByVal strSubject As String, ByVal strBodyTXT As String, ByVal strBodyHTML As String) As Integer Implements WelraNex.EMail.AddSMTPEMail

        Dim Recordset As New ADODB.Recordset
        Dim strID As String

        ServerConnection.CheckConnection()

        Try

            'open the records
            Recordset.Open("Select * From mailmsg Where sent=0", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Recordset.AddNew()

            Recordset.Fields("sent").Value = 0
            ' The datesent and errordesc placeholders are overwritten by SMTPMessageUpdate once
            ' the message is sent or rejected.
            Recordset.Fields("datesent").Value = " "
            Recordset.Fields("senderaddress").Value = strToEMail
            Recordset.Fields("sendername").Value = strFromName
            Recordset.Fields("subject").Value = strSubject
            Recordset.Fields("bodytext").Value = strBodyTXT
            Recordset.Fields("bodyhtml").Value = strBodyHTML
            Recordset.Fields("errordesc").Value = " "

            Recordset.Update()
            Recordset.Close()
            ' @@IDENTITY returns the last identity value made on this connection, so it must run
            ' on the same cn right after Update.
            Recordset = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            strID = Recordset.Fields(0).Value

            Recordset = Nothing
            Return CType(strID, Integer)

        Catch myError As Exception
            AdminCustom.AddLog(0, "AddSMTPEMail: " & myError.Message, 0, "")
            If Recordset IsNot Nothing AndAlso (Recordset.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then Recordset.Close()
            Recordset = Nothing
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Sends at most one queued message per call. Disabled or paused settings end the call without
    ''' logging, other check failures are logged at level 1, and send failures at level 2.
    ''' </summary>
    Public Function ProcessSMTPMessages() As Integer Implements WelraNex.EMail.ProcessSMTPMessages

        Dim strSendMessage As String

        strSendMessage = SMTPCheck()
        ' For strings this comparison is true for any non-empty text, so it tests whether
        ' SMTPCheck returned an error.
        If strSendMessage > "" Then
            ' These two texts must match the returns in SMTPCheck exactly; rewording either there
            ' would turn the silent exit into a logged error.
            If strSendMessage = "SMTPCheck Error: SMTP Send Disabled." Then Exit Function
            If strSendMessage = "SMTPCheck Error: SMTP Send Paused." Then Exit Function
            AdminCustom.AddLog(1, strSendMessage, 0, "DorvoTor Server")
        Else
            strSendMessage = SMTPSendEMail(strSMTPHost, strSMTPUsername, strSMTPPassword)
            If strSendMessage > "" Then
                AdminCustom.AddLog(2, strSendMessage, 0, "DorvoTor Server")
            End If
        End If

    End Function

    'Check for enabled, paused etc
    Private Function SMTPCheck() As String
        Dim Recordset As New ADODB.Recordset

        ' Reads every dboptions row, matches optiondescription against fixed names to fill the
        ' SMTP fields, then returns "" when sending may go ahead or an error text otherwise.
        ServerConnection.CheckConnection()
        Try
            Recordset = ServerConnection.cn.Execute("select * from dboptions")

            ' An empty table is reported here instead of letting the checks below act on earlier
            ' values or defaults.
            If Recordset.BOF Or Recordset.EOF Then
                Recordset.Close()
                Recordset = Nothing
                Return "SMTPCheck Error: No SMTP Settings detected in the database. Please update the SMTP details in the DorvoTor Server."
            End If

            While Not Recordset.EOF

                Select Case Recordset.Fields("optiondescription").Value
                    Case "SMTP Enabled"
                        ' An empty value counts as 0; any other value is converted late-bound, so
                        ' text that is not a number throws and ends in the Catch below.
                        If Recordset.Fields("optionvalue").Value.ToString = "" Then
                            intSMTPEnabled = 0
                        Else
                            intSMTPEnabled = Recordset.Fields("optionvalue").Value
                        End If

                    Case "SMTP Host"
                        strSMTPHost = Recordset.Fields("optionvalue").Value.ToString
                    Case "SMTP Username"
                        strSMTPUsername = Recordset.Fields("optionvalue").Value.ToString
                    Case "SMTP Password"
                        strSMTPPassword = ServerConnection.Decrypt(Recordset.Fields("optionvalue").Value.ToString)
                    Case "SMTP Pause"
                        If Recordset.Fields("optionvalue").Value.ToString = "" Then
                            intSMTPPaused = 0
                        Else
                            intSMTPPaused = Recordset.Fields("optionvalue").Value
                        End If

                    Case "SMTP Account Name"
                        strSMTPAccountName = Recordset.Fields("optionvalue").Value.ToString

                End Select
                Recordset.MoveNext()
            End While

            Recordset.Close()
            Recordset = Nothing

            ' Checks run in this order: disabled, then paused, then missing host. Enabled is any
            ' non-zero value, so 2 still enables sending, while paused needs exactly 1.
            If intSMTPEnabled = 0 Then
                Return "SMTPCheck Error: SMTP Send Disabled."
            End If

            If intSMTPPaused = 1 Then
                Return "SMTPCheck Error: SMTP Send Paused."
            End If

            If strSMTPHost = "" Then
                Return "SMTPCheck Error: SMTP Host not set."
            End If

            Return ""

        Catch myError As Exception
            ' The error is logged here, and ProcessSMTPMessages logs the returned text again at
            ' level 1.
            If Recordset IsNot Nothing AndAlso (Recordset.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then Recordset.Close()
            Recordset = Nothing
            AdminCustom.AddLog(2, "SMTPCheck: " & myError.Message, 0, "DorvoTor Server")
            Return "SMTPCheck Error: " & myError.Message
        End Try

    End Function

    ''' <summary>
    ''' Handles only the first row the query returns; other unsent rows wait for later calls.
    ''' Returns "" when nothing was queued or the send succeeded, otherwise an error text.
    ''' </summary>
    Private Function SMTPSendEMail(ByVal strSMTP As String, ByVal strSMTPUser As String, ByVal strSMTPPassword As String) As String

        Dim Recordset As New ADODB.Recordset

        Dim intID As Integer

        Dim strSenderAddress As String
        Dim strSenderName As String
        Dim strSubject As String
        Dim strBodyHTML As String
        Dim strBodyText As String

        Dim intSent As Integer
        Dim strDateSent As String
        Dim strErrorDesc As String

        'NewMail conform fuer smtp
        Dim NewMail As System.Net.Mail.MailMessage
        Dim SmtpMail As System.Net.Mail.SmtpClient

        ServerConnection.CheckConnection()

        Try
            ' Built without zero padding, so single-digit days and months stay one digit.
            strDateSent = CStr(System.DateTime.Now.Day) & "/" & CStr(System.DateTime.Now.Month) & "/" & CStr(System.DateTime.Now.Year)

            'Get the records
            Recordset = ServerConnection.cn.Execute("select * from mailmsg where sent=0")

            If Recordset.BOF Or Recordset.EOF Then
                Recordset.Close()
                Recordset = Nothing
                Return ""
            End If

            intID = Recordset.Fields("id").Value
            strSenderAddress = Recordset.Fields("senderaddress").Value.ToString
            strSenderName = Recordset.Fields("sendername").Value.ToString
            strSubject = Recordset.Fields("subject").Value.ToString
            strBodyHTML = Recordset.Fields("bodyhtml").Value.ToString
            strBodyText = Recordset.Fields("bodytext").Value.ToString
            intSent = Recordset.Fields("sent").Value
            If strDateSent = "" Then
                strDateSent = Recordset.Fields("datesent").Value.ToString
            End If

            If strErrorDesc = "" Then
                strErrorDesc = Recordset.Fields("errordesc").Value.ToString
            End If

            'Close the records
            Recordset.Close()
            Recordset = Nothing

            ' A row with no recipient is marked status 2 so it leaves the sent=0 selection;
            ' otherwise it would be picked again on each call.
            If strSenderAddress = "" Then
                SMTPMessageUpdate(intID, 2, strDateSent, strSenderAddress, strSenderName, strSubject, strBodyText, strBodyHTML, "SMTPSend Error: No Receipent Address Specified for Message # " & intID)
                Return "SMTPSend Error: No Receipent Address Specified for Message # " & intID
            End If

        Catch myError As Exception
            ' A read failure leaves the row untouched.
            Recordset = Nothing
            Return "SMTPSend Error: " & myError.Message
        End Try

        'set up smtp
        NewMail = New System.Net.Mail.MailMessage
        ' Only the host is given, so port and other client settings are the library defaults.
        SmtpMail = New System.Net.Mail.SmtpClient(strSMTP)

        ' If building or sending fails, the row is not updated and stays at sent=0, so the same
        ' message is picked up again on the next call. A malformed recipient, or one the server
        ' refuses for good (a 5xx reply), fails on every try, so such a row takes status 2.
        Try
            'Set Variables
            NewMail.From = New System.Net.Mail.MailAddress(strSMTPAccountName)
            NewMail.To.Add(strSenderAddress)
            NewMail.Subject = strSubject
            ' Only the text body is sent; the stored HTML is written back unchanged.
            NewMail.Body = strBodyText

            'The users credentials for logging into your SMTP
            If strSMTPUser = "" Then
            Else
                SmtpMail.Credentials = New System.Net.NetworkCredential(strSMTPUser, strSMTPPassword)
            End If
            'Send your message!
            SmtpMail.Send(NewMail)

            'Send Successful
            strDateSent = CStr(System.DateTime.Now.Day) & "/" & CStr(System.DateTime.Now.Month) & "/" & CStr(System.DateTime.Now.Year)
            ' Status 1 marks the row sent, dated with the day of sending, and clears the error
            ' text.
            SMTPMessageUpdate(intID, 1, strDateSent, strSenderAddress, strSenderName, strSubject, strBodyText, strBodyHTML, "")

            'Clean Up
            NewMail.Dispose()
            SmtpMail.Dispose()
            NewMail = Nothing
            SmtpMail = Nothing

            Return ""

        Catch myError As Exception
            'Error Sending
            If (TypeOf myError Is FormatException AndAlso NewMail.From IsNot Nothing) OrElse (TypeOf myError Is System.Net.Mail.SmtpFailedRecipientException AndAlso CType(myError, System.Net.Mail.SmtpFailedRecipientException).StatusCode >= 500) Then
                SMTPMessageUpdate(intID, 2, strDateSent, strSenderAddress, strSenderName, strSubject, strBodyText, strBodyHTML, "SMTPSend Error: " & myError.Message)
            End If
            ' Both objects are disposed on failure too, so the connection is released whichever
            ' path ends the send.
            NewMail.Dispose()
            SmtpMail.Dispose()
            NewMail = Nothing
            SmtpMail = Nothing
            Return "SMTPSend Error: " & myError.Message
        End Try

    End Function

    ''' <summary>
    ''' Rewrites every column of the row with the given id and returns that id, or 0 when the row is
    ''' missing or the write fails. Callers pass status 1 for sent and 2 for rejected, and either
    ''' takes the row out of the sent=0 selection.
    ''' </summary>
    Private Function SMTPMessageUpdate(ByVal intMessageID As Integer, ByVal intSent As Integer, ByVal strDateSent As String, ByVal strSenderAddress As String, ByVal strSenderName As String, ByVal strSubject As String, ByVal strBodyTXT As String, ByVal strBodyHTML As String, ByVal strErrorDesc As String) As Integer
        Dim Recordset As New ADODB.Recordset
        ServerConnection.CheckConnection()

        Try

            Recordset.Open("Select * From mailmsg Where id=" & intMessageID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            If Recordset.BOF Or Recordset.EOF Then
                Recordset.Close()
                Recordset = Nothing
                Return 0
            End If

            Recordset.Fields("sent").Value = intSent
            Recordset.Fields("datesent").Value = strDateSent
            Recordset.Fields("senderaddress").Value = strSenderAddress
            Recordset.Fields("sendername").Value = strSenderName
            Recordset.Fields("subject").Value = strSubject
            Recordset.Fields("bodytext").Value = strBodyTXT
            Recordset.Fields("bodyhtml").Value = strBodyHTML
            Recordset.Fields("errordesc").Value = strErrorDesc

            Recordset.Update()
            Recordset.Close()
            Recordset = Nothing

            Return intMessageID

        Catch myError As Exception
            ' The failure is logged here only, since both callers ignore the returned value.
            AdminCustom.AddLog(0, "SMTPMessageUpdate: " & myError.Message, 0, "")
            If Recordset IsNot Nothing AndAlso (Recordset.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then Recordset.Close()
            Recordset = Nothing
            Return 0
        End Try

    End Function
End Class
