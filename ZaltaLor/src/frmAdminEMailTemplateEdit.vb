''' <summary>
''' Adds or edits an e-mail template. Tag is the template id, 0 for a new one; the user is the
''' template's owner, blank for a template every user sees. The list it was opened from is
''' refreshed after a save.
''' </summary>
Public Class frmAdminEMailTemplateEdit
    Public objMailTemplateListView As ListView
    Public strMailTemplateFilter As String

    Private Sub frmAdminEMailTemplateEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        ListUsernames(cboTemplateUser)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim intResult As Integer

        If txtName.Text = "" Or txtName.Text = " " Then
            lblStatus.Text = "Required Fields: Name; "
            Exit Sub
        End If

        If Me.Tag = 0 Or Me.Tag Is Nothing Then
            intResult = frmMain.AdminCustom.AddEMailTemplate(txtName.Text, txtDescription.Text, txtSubject.Text, txtBody.Text, Val(cboTemplateUser.SelectedValue))
            If intResult = 0 Then
                MsgBox("Item creation error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
                Exit Sub
            End If
            Me.Tag = intResult
        Else
            intResult = frmMain.AdminCustom.UpdateEMailTemplate(Me.Tag, txtName.Text, txtDescription.Text, txtSubject.Text, txtBody.Text, Val(cboTemplateUser.SelectedValue))
            If intResult = 0 Then
                MsgBox("Item update error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
                Exit Sub
            End If
        End If

        If objMailTemplateListView IsNot Nothing Then
            EMailTemplateListRefresh(objMailTemplateListView, strMailTemplateFilter)
        End If
        Me.Close()
    End Sub

End Class
