''' <summary>
''' Composes an email and sends it either through Outlook, using a Redemption SafeMailItem, or by
''' queuing it with frmMain.EMail, depending on an option chosen at load from frmMain's default. On
''' send, it may log the message as an activity against the linked contact, account, lead or
''' opportunity. The public ID fields must be set by the caller before sending. SendMessage checks
''' the required fields, sends, optionally records the activity, then closes the form.
''' </summary>
Public Class frmEMailSend
    Public intMailContactID, intMailAccountID, intMailLeadID, intMailOppID, intMailActivityID As Integer

    'Purpose - Send the communication and add to the database through activities

    Private Sub frmEMailSend_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        Me.frmEMailSend_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark

        ' A value of 1 selects Outlook; any other value falls back to the server option.
        If frmMain.intDEFSendMail = 1 Then
            optOutlook.Checked = True
        Else
            optJaldetiaServer.Checked = True
        End If
    End Sub

    Private Sub editToolbar_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles editToolbar.ToolClick
        Select Case e.Tool.Key

            Case "Close"
                ' Yes runs SendMessage, which closes the form after sending or after an error, but
                ' leaves it open when required fields are missing. No closes the form without
                ' sending.
                Dim answer = MsgBox("Would you like to send the message?", MsgBoxStyle.Question + vbYesNo, "Send Message")
                If answer = vbYes Then
                    SendMessage()
                Else : Me.Close()
                End If

            Case "Send"
                SendMessage()

            Case "E-Mail Templates"
                frmEMailSendTemplates.Show()

            Case "Spelling"

            Case "Check Subject"
                frmMain.spellCheck.ShowSpellCheckDialog(Me.txtSubject)

            Case "Check Body"
                frmMain.spellCheck.ShowSpellCheckDialog(Me.txtBody)

        End Select
    End Sub

    Private Sub SendMessage()
        Dim strError As String = ""

        ' A To field holding exactly one space counts as empty, but longer runs of spaces pass.
        If txtTo.Text = "" Or txtTo.Text = " " Then
            strError = "To Field; "
        End If

        If txtSubject.Text = "" Then
            strError = strError + "Subject; "
        End If

        ' A non-empty string sorts above "", so this is true when either check appended text, for
        ' example "Required fields: To Field; Subject; ".
        If strError > "" Then
            strError = "Required fields: " + strError
            lblStatus.Text = strError
            Exit Sub
        End If


        Dim intAddActivity, intActivityType, intActivityStatus As Integer
        Dim strActivityDate, strActivityTime, strAM As String
        Dim strActivityHour As String
        Try
            intAddActivity = 1

            If optOutlook.Checked = True Then
                Dim objOutlook As New Outlook.Application
                Dim objMail As New Redemption.SafeMailItem
                ' The Outlook item is assigned to the Redemption wrapper's Item, so recipients,
                ' subject, body and Send are set and called through the wrapper.
                Dim objSafeMail As Object = CreateObject("Redemption.SafeMailItem")
                Dim objItem As Object = objOutlook.CreateItem(Outlook.OlItemType.olMailItem)
                objSafeMail.Item = objItem

                objSafeMail.Recipients.Add(txtTo.Text)
                ' CC and BCC set their recipient type on the added recipient.
                If txtCC.Text > "" Then
                    objSafeMail.Recipients.Add(txtCC.Text).Type = Outlook.OlMailRecipientType.olCC
                End If

                If txtBCC.Text > "" Then
                    objSafeMail.Recipients.Add(txtBCC.Text).Type = Outlook.OlMailRecipientType.olBCC
                End If

                ' Recipients are resolved after all of them are added and before the message is
                ' sent.
                objSafeMail.Recipients.ResolveAll()
                objSafeMail.Subject = txtSubject.Text
                objSafeMail.Body = txtBody.Text + vbCr + vbCr
                objSafeMail.Send()

                objOutlook = Nothing
                objItem = Nothing
                objSafeMail = Nothing
            End If

            ' The two options are tested separately. If neither is checked, nothing is sent, but
            ' the activity is still recorded below.
            If optJaldetiaServer.Checked = True Then
                frmMain.EMail.AddSMTPEMail(txtTo.Text, "", txtSubject.Text, txtBody.Text, txtBody.Text)
                ' The server's queue holds one recipient per message, so CC and BCC get copies of their own.
                If txtCC.Text > "" Then frmMain.EMail.AddSMTPEMail(txtCC.Text, "", txtSubject.Text, txtBody.Text, txtBody.Text)
                If txtBCC.Text > "" Then frmMain.EMail.AddSMTPEMail(txtBCC.Text, "", txtSubject.Text, txtBody.Text, txtBody.Text)
            End If

            ' An activity is recorded only when at least one of these four IDs is nonzero.
            ' intMailActivityID plays no part in this test.
            If intMailContactID = 0 And intMailAccountID = 0 And intMailLeadID = 0 And intMailOppID = 0 Then
                intAddActivity = 0
            End If

            ' This runs before the early close, so the activity editor's description is updated
            ' even when no new activity is added.
            If intMailActivityID > 0 Then
                frmActivitiesEdit.txtDescription.Text = txtBody.Text
            End If

            If intAddActivity = 0 Then
                Me.Close()
                Exit Sub
            End If

            ' This uses the hour of the day, so hours before 12 give "AM" and the rest give
            ' "PM".
            If Now.Hour < 12 Then
                strAM = "AM"
            Else : strAM = "PM"
            End If

            ' Converts the 24-hour clock to 12-hour. For example, 15 gives "3" with PM and 0 gives
            ' "12" with AM. Hours 1 to 12 fall to Case Else unchanged, so 12 stays "12" with PM.
            Select Case Now.Hour.ToString
                Case "13"
                    strActivityHour = "1"
                Case "14"
                    strActivityHour = "2"
                Case "15"
                    strActivityHour = "3"
                Case "16"
                    strActivityHour = "4"
                Case "17"
                    strActivityHour = "5"
                Case "18"
                    strActivityHour = "6"
                Case "19"
                    strActivityHour = "7"
                Case "20"
                    strActivityHour = "8"
                Case "21"
                    strActivityHour = "9"
                Case "22"
                    strActivityHour = "10"
                Case "23"
                    strActivityHour = "11"
                Case "0"
                    strActivityHour = "12"
                Case Else
                    strActivityHour = Now.Hour.ToString
            End Select

            ' The date is built as day/month/year with no zero padding, for example 5/3/2024. The
            ' time pads only the minutes, for example 3:07:00 PM.
            strActivityDate = Now.Day & "/" & Now.Month & "/" & Now.Year
            strActivityTime = strActivityHour & ":" & Now.Minute.ToString("00") & ":00 " & strAM

            intActivityType = 1
            intActivityStatus = 0

            ' intAddActivity is reused to hold AddActivity's return value, which is not read
            ' afterwards.
            intAddActivity = frmMain.Activities.AddActivity(1, frmMain.intCurrentUserID, 0, 0, txtSubject.Text, txtBody.Text, strActivityDate, strActivityTime, 5, intActivityStatus, intActivityType, 0, intMailOppID, intMailLeadID, intMailAccountID, intMailContactID)

            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Send Message")
            Close()
        End Try

    End Sub

End Class
