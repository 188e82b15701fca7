Public Class frmUsersEdit

    'note: objUsersListView refers to the listview object using which the module was opened.
    Public strUsersEditFilter As String, objUsersListView As ListView
    Public strUsersEditGroupBy As String

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Choosing Yes runs the save, which leaves the form open if validation fails.
        If MsgBox("Would you like to save any changes?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Save Changes") = MsgBoxResult.Yes Then
            cmdUpdate_Click(sender, e)
        Else
            Me.Close()
        End If
    End Sub
    Private Sub cmdUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim lngReturn As Integer, intActive As Integer, strReturn As String = ""
        'if required fields are empty, cancel save
        If txtFirstName.Text = "" Or txtFirstName.Text = " " Then
            strReturn = "First Name; "
        End If
        If txtUsername.Text = "" Or txtUsername.Text = " " Then
            strReturn = strReturn & "Username; "
        End If
        If txtPassword.Text = "" Or txtPassword.Text = " " Then
            strReturn = strReturn & "Password; "
        End If
        If txtPassword.Text <> txtConfirmPassword.Text Then
            strReturn = strReturn & "Password Confirmation; "
        End If
        ' Any collected message is greater than "". On failure the form stays open with the list
        ' of missing fields in the status bar.
        If strReturn > "" Then
            strReturn = "Required fields: " & strReturn
            lblStatus.Text = strReturn
            Exit Sub
        End If
        'interpret active
        If chkActive.Checked = True Then
            intActive = 1
        Else
            intActive = 0
        End If
        ' A Tag of 0 or Nothing means no user id yet, so the record is added. Any other Tag is
        ' taken as the id of the user to update.
        If Me.Tag = 0 Or Me.Tag Is Nothing Then
            'add new
            lngReturn = frmMain.Users.AddUser(txtUsername.Text, _
                                        frmMain.Common.Encrypt(txtPassword.Text), _
                                        intActive, txtFirstName.Text, txtLastName.Text, txtPhone.Text, _
                                        txtMobile.Text, txtEMail.Text, txtCompany.Text, txtAddress.Text, _
                                        txtNotes.Text, txtZIPCode.Text, txtState.Text)
            ' A return of 0 means the server call failed. The message is shown and the form
            ' stays open so the save can be retried.
            If lngReturn = 0 Then
                'error occurred
                MsgBox("Item creation error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
                Exit Sub
            Else
                ' Tag now holds the new id, so any later save from this form takes the update path
                ' instead of adding the user again.
                Me.Tag = lngReturn
                MsgBox("The new user must be assigned to a User Group before they can login." & vbCrLf & vbCrLf & _
                "Open the User Groups and assign the user to the correct User Group.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "New User")
            End If
        Else
            ' Update always resends the encrypted password, which is why the password and its
            ' confirmation are required even when only other fields change.
            lngReturn = frmMain.Users.UpdateUser(CInt(Me.Tag), txtUsername.Text, _
                                        frmMain.Common.Encrypt(txtPassword.Text), intActive, txtFirstName.Text, _
                                        txtLastName.Text, txtPhone.Text, txtMobile.Text, txtEMail.Text, _
                                        txtCompany.Text, txtAddress.Text, txtNotes.Text, 0, _
                                        txtZIPCode.Text, txtState.Text)
            If lngReturn = 0 Then
                'error occurred
                MsgBox("Item update error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
                Exit Sub
            End If
        End If
        ' A form opened without a list view has nothing to refresh and just closes.
        If objUsersListView Is Nothing Then Me.Close() : Exit Sub
        UsersListRefresh(objUsersListView, strUsersEditFilter)
        Me.Close()
    End Sub

    Private Sub cmdPrev_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
        'load the PREVIOUS item
        Dim i As Integer
        Try
            ' With nothing selected, the current user is found by matching the item text to Tag.
            If objUsersListView.SelectedItems.Count = 0 Then
                'first usage after form load: select the item before the current one
                For i = 0 To objUsersListView.Items.Count - 1
                    If objUsersListView.Items(i).Text = Me.Tag Then
                        ' At the first item there is no previous user, so nothing is loaded.
                        If i = 0 Then Exit Sub
                        objUsersListView.Items(i - 1).Selected = True
                        Exit For
                    End If
                Next
            Else
                'deselect item and select previous
                For i = 0 To objUsersListView.Items.Count - 1
                    If objUsersListView.Items(i).Selected = True Then
                        If i = 0 Then Exit Sub
                        objUsersListView.Items(i).Selected = False
                        objUsersListView.Items(i - 1).Selected = True
                        Exit For
                    End If
                Next
            End If
            ' The selected item's text is the user id.
            LoadUserForEdit(CInt(objUsersListView.SelectedItems(0).Text), objUsersListView, "", "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "DorvoTor Error")

        End Try
    End Sub

    Private Sub cmdNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        'load the NEXT item
        Dim i As Integer
        Try
            If objUsersListView.SelectedItems.Count = 0 Then
                'first usage after form load: select the item after the current one
                For i = 0 To objUsersListView.Items.Count - 1
                    If objUsersListView.Items(i).Text = Me.Tag Then
                        ' At the last item there is no next user, so nothing is loaded.
                        If i = objUsersListView.Items.Count - 1 Then Exit Sub
                        objUsersListView.Items(i + 1).Selected = True
                        Exit For
                    End If
                Next
            Else
                'deselect item and select next
                For i = 0 To objUsersListView.Items.Count - 1
                    If objUsersListView.Items(i).Selected = True Then
                        If i = objUsersListView.Items.Count - 1 Then Exit Sub
                        objUsersListView.Items(i).Selected = False
                        objUsersListView.Items(i + 1).Selected = True
                        Exit For
                    End If
                Next
            End If
            LoadUserForEdit(CInt(objUsersListView.SelectedItems(0).Text), objUsersListView, "", "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "DorvoTor Error")
        End Try
    End Sub
    Private Sub frmUsersEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        frmUsersEdit_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
    End Sub

    Private Sub editToolbar_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles editToolbar.ToolClick
        'Single event handler for all toolbar clicks. Identify the activated tool using e.Tool.Key.
        Select Case e.Tool.Key
            Case "Close" ' exit form
                cmdClose_Click(sender, e)
            Case "Save"
                cmdUpdate_Click(sender, e)
            Case "Spelling"
                'no actions for this button required. Secondary controls on this tool will perform spell check.
            Case "Check Address"
                'txtAddress spell check
                frmMain.spellCheck.ShowSpellCheckDialog(txtAddress)
            Case "Check Notes"
                'txtNotes spell check
                frmMain.spellCheck.ShowSpellCheckDialog(txtNotes)
        End Select

    End Sub

End Class
