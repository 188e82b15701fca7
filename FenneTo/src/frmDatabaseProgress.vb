Public Class frmDatabaseProgress

    Private Sub frmDatabaseProgress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' setup the progress form
        pbProgress.Minimum = 0
        pbProgress.Maximum = 100
    End Sub

    ''' <summary>
    ''' intProgress must lie between 0 and 100, or setting Value throws ArgumentOutOfRangeException.
    ''' </summary>
    Public Sub UpdateProgress(ByVal intProgress As Integer, ByVal strFeedback As String)
        ' update the progress bar
        pbProgress.Value = intProgress
        lblCurrentProcess.Text = strFeedback

        ' refresh form
        Me.Refresh()

        ' if the progress is complete enable the close button
        If pbProgress.Value = 100 Then
            ' This replaces strFeedback, so the caller's final message at 100 is never displayed.
            lblCurrentProcess.Text = "Database is Ready for use."
            cmdClose.Enabled = True
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' close this form
        Me.Close()
    End Sub

End Class
