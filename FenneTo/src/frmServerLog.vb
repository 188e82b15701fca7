''' <summary>
''' Shows the mslog rows whose deleted flag is 0 in a details list view, lets the user flag all of
''' those rows as deleted, and saves them to a comma-separated text file. Loading builds the columns
''' once and then fills the list, and Refresh only refills it. Every database step calls
''' CheckConnection before using the shared serverCN connection. Saving runs on the SaveAsThread
''' background worker, which hands any exception back through its result to the completed handler.
''' </summary>
Public Class frmServerLog

    Private Sub cmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        ' The wait cursor covers the query, which runs on the form's thread and blocks it until
        ' the list is filled.
        Cursor.Current = Cursors.WaitCursor
        ListServerLog()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub frmServerLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only set it up once, so that we don't duplicate our columns each refresh
        lvwServerLog.View = View.Details
        ' The ID column has width 0, so each row keeps its ID as the item text while the column
        ' stays hidden.
        lvwServerLog.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwServerLog.Columns.Add("Log Date", 80, HorizontalAlignment.Left)
        lvwServerLog.Columns.Add("Error Level", 80, HorizontalAlignment.Left)
        lvwServerLog.Columns.Add("Message", 200, HorizontalAlignment.Left)
        lvwServerLog.Columns.Add("Error Number", 100, HorizontalAlignment.Left)
        lvwServerLog.Columns.Add("User", 80, HorizontalAlignment.Left)
        ListServerLog()
    End Sub


    Private Sub ListServerLog()
        ' The list is hidden while it is cleared and refilled, and Label1 is redrawn first so it
        ' is visible during the load.
        lvwServerLog.Visible = False
        Label1.Refresh()
        Dim itmFound As ListViewItem
        Dim rs As ADODB.Recordset
        rs = New ADODB.Recordset
        CheckConnection()
        Try
            rs = serverCN.Execute("Select * from mslog where deleted=0")
            lvwServerLog.Items.Clear()
            While Not rs.EOF
                ' Appending "" turns a DBNull field into an empty string, so a null column gives a
                ' blank cell. The subitems must be added in the same order as the columns created
                ' in Load.
                itmFound = lvwServerLog.Items.Add(rs.Fields("ID").Value & "")
                itmFound.SubItems.Add(rs.Fields("LogDate").Value & "")
                itmFound.SubItems.Add(rs.Fields("ErrorLevel").Value & "")
                itmFound.SubItems.Add(rs.Fields("Message").Value & "")
                itmFound.SubItems.Add(rs.Fields("ErrorNumber").Value & "")
                itmFound.SubItems.Add(rs.Fields("Username").Value & "")
                rs.MoveNext()
            End While
            rs.Close()
            rs = Nothing
        Catch ex As Exception
            ' On failure the form closes itself instead of showing a partial list.
            MsgBox("Unable to retreive the server log. Please verify the database connection and try again.", MsgBoxStyle.Exclamation)
            lvwServerLog.Visible = True
            Me.Close()
        End Try
        lvwServerLog.Visible = True
    End Sub


    Private Sub DeleteServerLog()
        Dim rs As ADODB.Recordset
        rs = New ADODB.Recordset
        CheckConnection()
        Try
            ' Rows are flagged rather than removed, so the deleted=0 filter hides them from later
            ' loads and saves while the data stays in the table.
            rs = serverCN.Execute("Update mslog set deleted=1 where deleted=0")
            lvwServerLog.Items.Clear()
            rs = Nothing
            MsgBox("Server Log deleted. The Server Log can still be accessed from the database.", MsgBoxStyle.Information, "Delete Server Log.")
        Catch ex As Exception
            MsgBox("Unable to retreive the server log. Please verify the database connection and try again.", MsgBoxStyle.Exclamation, "Delete Server Log.")
        End Try
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Cursor.Current = Cursors.WaitCursor
        DeleteServerLog()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdSaveas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveas.Click
        With SaveAsDialog
            .Title = "Save Server Log As..."
            .Filter = "TEXT (*.txt)|*.txt"
            .DefaultExt = "txt"
            .ShowDialog(Me)
        End With
        ' The chosen path goes to the worker as its argument, and a cancelled dialog leaves it
        ' empty.
        SaveAsThread.RunWorkerAsync(SaveAsDialog.FileName)
    End Sub


    Private Sub SaveAsThread_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles SaveAsThread.DoWork
        Dim strSaveAs As String

        strSaveAs = CStr(e.Argument)
        ' An empty path means no file was chosen, so the worker returns before creating a
        ' StreamWriter.
        If strSaveAs = "" Then
            SaveAsThread.Dispose()
            Exit Sub
        End If

        Dim SO As New System.IO.StreamWriter(strSaveAs)
        Try
            Dim rs As ADODB.Recordset
            rs = New ADODB.Recordset
            CheckConnection()
            rs = serverCN.Execute("Select * from mslog where deleted=0")
            ' The header names the same five fields in the same order as each row below it, and
            ' the ID is not written.
            SO.WriteLine("Log Date, Error Level, Message, Error Number, Username")
            While Not rs.EOF
                SO.WriteLine(rs.Fields("LogDate").Value & ", " & rs.Fields("ErrorLevel").Value & ", " & rs.Fields("Message").Value & ", " & rs.Fields("ErrorNumber").Value & ", " & rs.Fields("Username").Value & "")
                rs.MoveNext()
            End While
            SO.Flush()
            SO.Close() ' Close the file
            rs.Close()
            rs = Nothing
            SaveAsThread.Dispose()
        Catch ex As Exception
            SO.Close()
            ' The file is closed first so its handle is released, then the exception is stored in
            ' e.Result instead of being rethrown, so RunWorkerCompleted can test it with TypeOf.
            e.Result = ex
            SaveAsThread.Dispose()
        End Try

    End Sub

    Private Sub SaveAsThread_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles SaveAsThread.RunWorkerCompleted
        ' The worker hands back the error it caught, so the message is shown on the form's thread.
        If TypeOf e.Result Is Exception Then
            MsgBox("Unable to save the server log. Please verify the database connection and try again.", MsgBoxStyle.Exclamation, "Save Server Log.")
        End If
    End Sub

    Private Sub lblSupport_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblSupport.LinkClicked
        Try
            ' Any error from starting the link is ignored, so a failure leaves the form open and
            ' unchanged.
            System.Diagnostics.Process.Start("http://www.crm-support.example/")
        Catch ex As Exception

        End Try
    End Sub
End Class
