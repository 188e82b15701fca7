Imports ADODB

Public Class frmServerEMailQueue

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub frmServerEMailQueue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Init List view structure.
        lvwServerEMailQueue.View = View.Details
        ' The ID column has zero width so it stays hidden, yet each item's Text holds the message
        ' id that the delete code reads back with CLng.
        lvwServerEMailQueue.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwServerEMailQueue.Columns.Add("Send To", 200, HorizontalAlignment.Left)
        lvwServerEMailQueue.Columns.Add("Subject", 200, HorizontalAlignment.Left)
        lvwServerEMailQueue.Columns.Add("Error Description", 150, HorizontalAlignment.Left)
        'End of generic structure.
        'Lists EMails that have been queued for the current CRM
        ListEMailMessagesLog()
    End Sub

    Private Sub ListEMailMessagesLog()
        ' The list is hidden while it is cleared and refilled, and shown again on both the success
        ' and the error path.
        lvwServerEMailQueue.Visible = False
        Dim rs As Recordset
        Dim lvwItmServerEMailQueue As ListViewItem
        rs = New Recordset
        'checks if the connection exists with the current CRM and
        'if not, it connects with the CRM.
        CheckConnection()
        Try
            ' Only messages with sent=0 are listed, so sent messages never appear here.
            rs = serverCN.Execute("Select * from mailmsg where sent=0")
            lvwServerEMailQueue.Items.Clear()
            Do While rs.EOF <> True
                ' Appending "" turns a DBNull field into an empty string, so null columns show as
                ' blank cells.
                lvwItmServerEMailQueue = lvwServerEMailQueue.Items.Add(rs.Fields("id").Value & "")
                lvwItmServerEMailQueue.SubItems.Add(rs.Fields("senderaddress").Value & "")
                lvwItmServerEMailQueue.SubItems.Add(rs.Fields("subject").Value & "")
                lvwItmServerEMailQueue.SubItems.Add(rs.Fields("errordesc").Value & "")
                rs.MoveNext()
            Loop
            rs.Close()
            rs = Nothing
        Catch ex As Exception
            MsgBox("Unable to retreive the e-mail messages. Please verify the database connection and try again.", MsgBoxStyle.Exclamation)
            lvwServerEMailQueue.Visible = True
            Me.Close()
        End Try
        lvwServerEMailQueue.Visible = True
    End Sub

    'Deletes the selected EMail to be processed from the Server's queue.
    'This can be done to cancel the transmission of a specific EMail.
    Private Sub DeleteEMailLog(ByVal intEMailID As Integer)
        Dim rs As Recordset
        rs = New Recordset
        'checks if the connection exists with the current CRM and
        'if not, it connects with the CRM.
        CheckConnection()
        Try
            'deletes the specific EMail item and finally refreshes the 
            'information in the ListView to reflect the deletion of the EMail
            rs = serverCN.Execute("delete from mailmsg where id=" & intEMailID)
            ListEMailMessagesLog()
            rs = Nothing
        Catch ex As Exception
            MsgBox("Unable to retreive the e-mail messages. Please verify the database connection and try again.", MsgBoxStyle.Exclamation, "Delete Server Log.")
        End Try
    End Sub

    Private Sub cmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        'refreshes the information in the ListView
        ListEMailMessagesLog()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' With nothing selected the user is not asked to confirm.
        If lvwServerEMailQueue.SelectedItems.Count = 0 Then Exit Sub
        If MsgBox("Do you really want to delete the selected item(s)..?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete Item(s)") = MsgBoxResult.Yes Then
            Dim i As Integer
            Dim rs As Recordset
            rs = New Recordset
            'checks if the connection exists with the current CRM and
            'if not, it connects with the CRM.
            CheckConnection()
            If lvwServerEMailQueue.SelectedItems.Count >= 1 Then
                'multiple emails can be deleted from the Queue
                'by the user.
                For i = 0 To lvwServerEMailQueue.Items.Count - 1
                    If lvwServerEMailQueue.Items.Item(i).Selected = True Then
                        Try
                            ' Each delete has its own Try, so a failing row is skipped without a
                            ' message and the remaining selected rows are still deleted.
                            rs = serverCN.Execute("delete from mailmsg where id=" & CLng(lvwServerEMailQueue.Items.Item(i).Text))
                        Catch ex As Exception
                        End Try
                    End If
                Next
            End If
            rs = Nothing
            ' The list is always reloaded after the deletes, so it shows what is left in the
            ' table.
            ListEMailMessagesLog()
        End If
    End Sub

    Private Sub cmdProcessSMTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProcessSMTP.Click
        'sends the next queued e-mail now, as the server's timer does, and shows what is left
        ProcessEMail()
        ListEMailMessagesLog()
    End Sub
End Class
