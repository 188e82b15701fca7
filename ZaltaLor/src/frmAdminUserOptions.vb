''' <summary>
''' The user's options: start page, skin, attachments path, how e-mail is sent and the defaults of
''' new records. Tag is the user's id; modUsers.LoadUsersOptionsForEdit fills the form and Save
''' writes it through Users.UpdateUserOptions and applies it at once.
''' </summary>
Public Class frmAdminUserOptions

    Private Sub frmAdminUserOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        ListCountries(cboACCCountry)
        ListCountries(cboLEADCountry)
        ListCountries(cboOPPCountry)
        ListAccountsCategories(cboACCCategory)
        ListActivityTypes(cboACTType)
        optSENDJaldetiaServer.Checked = True
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim intResult As Integer
        ' The window options (list and edit views as MDI children or maximized) and the refresh
        ' settings have no controls here; the server sets the window options itself.
        intResult = frmMain.Users.UpdateUserOptions(Me.Tag, txtAttachPath.Text, IIf(chkAttachFlush.Checked, 1, 0), cboDefaultPage.Text, _
            0, 0, 0, 0, 1, 1, 0, 0, IIf(optSENDOutlook.Checked, 1, 0), _
            IIf(chkACCActive.Checked, 1, 0), IIf(chkACCPartner.Checked, 1, 0), cboACCCountry.Text, Val(cboACCCategory.SelectedValue), IIf(chkCONActive.Checked, 1, 0), _
            cboCALView.Text, IIf(chkACTPrivate.Checked, 1, 0), Val(cboACTType.SelectedValue), IIf(chkTODOPublic.Checked, 1, 0), IIf(chkTODOCompleted.Checked, 1, 0), _
            IIf(chkLEADActive.Checked, 1, 0), cboLEADCountry.Text, IIf(chkOPPActive.Checked, 1, 0), cboOPPCountry.Text, IIf(chkREPPublic.Checked, 1, 0), cboDefaultSkin.Text)
        If intResult = 0 Then
            MsgBox("Item update error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
            Exit Sub
        End If
        ' The new options apply from now on, as they would after the next log in.
        GetUserOptions(Me.Tag)
        Me.Close()
    End Sub

End Class
