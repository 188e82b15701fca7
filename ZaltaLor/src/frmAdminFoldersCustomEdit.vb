' A dialog that overwrites the stored query text of one custom folder row. The caller sets the
' table name and row id fields before the user presses Update, which writes the text box contents
' through frmMain.AdminCustom.QueryDB and closes the form on success.
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinToolbars
Public Class frmAdminFoldersCustomEdit
    ''' <summary>
    ''' Only the three table names in cmdUpdate_Click are written; any other value closes the form
    ''' without an update.
    ''' </summary>
    Public strCustomFolderDBTable As String
    Public intCustomFolderItemID As Integer
    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmAdminFoldersCustomEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.BackColor = Office2007ColorTable.Colors.TabSelectedGradientDark
        Me.frmAdminFoldersCustomEdit_Fill_Panel.BackColor = Office2007ColorTable.Colors.TabSelectedGradientDark
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        ' An empty table name or zero id leaves the form open with nothing written.
        If strCustomFolderDBTable = "" Then Exit Sub
        If intCustomFolderItemID = 0 Then Exit Sub
        Try
            Select Case strCustomFolderDBTable
                Case "leads_folders"
                    ' Single quotes are doubled so the text stays one SQL literal, e.g. O'Neil
                    ' becomes O''Neil.
                    frmMain.AdminCustom.QueryDB("update leads_folders set query='" + Replace(txtNewQuery.Text, "'", "''") + "' where id=" & intCustomFolderItemID)
                Case "oppertunities_folders"
                    frmMain.AdminCustom.QueryDB("update oppertunities_folders set query='" + Replace(txtNewQuery.Text, "'", "''") + "' where id=" & intCustomFolderItemID)
                Case "supportcase_folders"
                    frmMain.AdminCustom.QueryDB("update supportcase_folders set query='" + Replace(txtNewQuery.Text, "'", "''") + "' where id=" & intCustomFolderItemID)
            End Select
            Me.Close()
        Catch ex As Exception
            ' On failure the form stays open so the query can be corrected and retried.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
End Class
