''' <summary>
''' Writes each attachment row of a data set to a folder on a background worker while showing a
''' progress bar, then may open the named file. DoWork reads the public fields, so they must be set
''' before the worker runs. It reports fixed percentages through ProgressUpdate. The first
''' ProgressChanged event shows the form and fills its labels, and completion closes the form, whose
''' FormClosing handler clears most of those fields.
''' </summary>
Public Class frmAttachProgressViewer

    Public strProgressTable As String
    Public intProgressItemID As Integer
    Public dsAttach As New DataSet
    Public strAttachPath As String
    Public strAttachName As String
    Public intAttachSize As Integer
    Public intSaveOnly As Integer

    ''' <summary>
    ''' The bar always spans 0 to 100, so every reported value is a percentage rather than a byte
    ''' count.
    ''' </summary>
    Public Sub ProgressStart(ByVal strName As String, ByVal intSize As Integer, ByVal intMax As Integer)
        pbrProgress.Minimum = 0
        pbrProgress.Maximum = 100

        lblName.Text = strName
        lblSize.Text = CStr(intSize) & " bytes"
    End Sub

    Public Sub ProgressUpdate(ByVal intMax As Integer, ByVal intProgress As Integer)
        ' Called by the download worker: the viewer is shown and drawn on its own thread.
        BackgroundWorkerDownload.ReportProgress(intProgress)
    End Sub

    Private Sub BackgroundWorkerDownload_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorkerDownload.ProgressChanged
        ' The form shows itself on the first report, so it appears only once saving has begun.
        If Not Me.Visible Then
            Me.Show()
            Me.Focus()
            ProgressStart(strAttachName, intAttachSize, 100)
        End If
        ' Keeps a nonzero maximum so a percentage such as 40 stays inside the bar's range.
        If pbrProgress.Maximum = 0 Then pbrProgress.Maximum = 100
        pbrProgress.Value = e.ProgressPercentage
        Me.Refresh()
    End Sub

    Private Sub BackgroundWorkerDownload_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerDownload.RunWorkerCompleted
        Me.Close()
    End Sub

    Private Sub BackgroundWorkerDownload_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerDownload.DoWork

        Dim drAttach As DataRow
        Dim bytBuffer() As Byte
        Dim fs As System.IO.FileStream
        Dim proCallJob As Process

        Try
            ProgressUpdate(0, 20)
            ProgressUpdate(0, 30)
            ' Column 6 holds the file bytes and column 1 the name. The path is joined without a
            ' separator, so "C:\tmp\" plus "a.pdf" gives "C:\tmp\a.pdf", and FileMode.Create
            ' overwrites an existing file.
            For Each drAttach In dsAttach.Tables("attachmentfile").Rows
                ProgressUpdate(0, 40)
                bytBuffer = drAttach.Item(6)
                ProgressUpdate(0, 50)
                fs = New System.IO.FileStream(strAttachPath & AttachFileName(drAttach.Item(1).ToString), System.IO.FileMode.Create, System.IO.FileAccess.Write)
                ProgressUpdate(0, 70)
                fs.Write(bytBuffer, 0, bytBuffer.Length)
                ProgressUpdate(0, 80)
                fs.Flush()
                fs.Dispose()
                fs.Close()
                fs = Nothing
                bytBuffer = Nothing
            Next

            dsAttach.Clear()
            dsAttach = Nothing
            drAttach = Nothing
            ProgressUpdate(0, 90)

            ' Zero means open the saved file as well. Launch errors are swallowed, so the save
            ' still completes.
            If intSaveOnly = 0 Then
                proCallJob = New Process
                Try
                    proCallJob.StartInfo.WorkingDirectory = strAttachPath
                    proCallJob.StartInfo.FileName = strAttachName
                    proCallJob.Start()
                Catch ex As Exception

                End Try
                proCallJob = Nothing
            End If

            ProgressUpdate(0, 100)

        Catch ex As Exception
            ' After an error, no 100 report is sent, but the worker still finishes and the form
            ' closes.
            dsAttach.Clear()
            dsAttach = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Accepts only a bare name. "a.pdf" passes, while "..\a.pdf", "sub\a.pdf", "." and ".." throw,
    ''' and DoWork's catch stops the loop.
    ''' </summary>
    Private Shared Function AttachFileName(ByVal strName As String) As String
        If String.IsNullOrEmpty(strName) OrElse System.IO.Path.GetFileName(strName) <> strName OrElse strName = "." OrElse strName = ".." Then
            Throw New System.IO.IOException("Invalid attachment file name.")
        End If
        Return strName
    End Function

    ''' <summary>
    ''' Clears the inputs so a reused form must be filled again before another run.
    ''' </summary>
    Private Sub frmAttachProgressViewer_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        strProgressTable = Nothing
        intProgressItemID = Nothing
        dsAttach = Nothing
        strAttachPath = Nothing
        strAttachName = Nothing
        intAttachSize = Nothing
    End Sub


    ''' <summary>
    ''' Matches the form and its fill panel to the same theme colour.
    ''' </summary>
    Private Sub frmAttachProgressViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        Me.frmAttachProgressViewer_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
    End Sub
End Class
