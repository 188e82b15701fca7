' Responds to tab switches on the sales opportunity edit form. In the key contacts tab control,
' each tab's Tag holds a linked contact id, with 0 meaning none. Switching to a tab sets that
' role's label to offer setting or removing a link, then passes the id to PreviewViewKeyContact
' with that role's five text boxes. In the detail tab control, the form's own Tag holds the record
' id, and each list or custom field panel is loaded only when its tab is selected and the id is
' nonzero.
Partial Public Class frmSalesOppEdit
    Inherits System.Windows.Forms.Form

    Private Sub tabKeyContacts_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles tabKeyContacts.SelectedTabChanged
        ' Branches are picked by the tab's caption, so renaming a caption stops its branch from
        ' running; each branch then reads a fixed Tabs index, assuming the order Primary,
        ' Economic, Technical, User, Coach.
        Dim strTabName As String = e.Tab.TabPage.Tab.Text

        If strTabName = "Primary" Then
            If tabKeyContacts.Tabs(0).Tag = 0 Then
                'No contact is linked
                lblConPrimary.Text = "Set Contact"
                ' Only the Primary branch toggles the create-new-contact label, hiding it once a
                ' contact is linked.
                lblCreateNewContact.Visible = True
            Else
                'A primary contact is linked
                lblConPrimary.Text = "Remove Contact Link"
                lblCreateNewContact.Visible = False
            End If
            ' A Tag of 0 or Nothing leaves the preview boxes as they were, showing whatever they
            ' last held.
            If tabKeyContacts.Tabs(0).Tag = 0 Or tabKeyContacts.Tabs(0).Tag Is Nothing Then
                Exit Sub
            End If
            Call PreviewViewKeyContact(tabKeyContacts.Tabs(0).Tag, txtContactName, txtEMail, txtPhone, txtFax, txtMobile)

        ElseIf strTabName = "Economic" Then
            If tabKeyContacts.Tabs(1).Tag = 0 Then
                'No contact is linked
                lblConEconomic.Text = "Set Contact"
            Else
                'An economic contact is linked
                lblConEconomic.Text = "Remove Contact Link"
            End If
            ' Unlike Primary, this branch and the ones below have no early exit, so
            ' PreviewViewKeyContact receives the Tag even when it is 0.
            Call PreviewViewKeyContact(tabKeyContacts.Tabs(1).Tag, txtEcoContactName, txtEcoEMail, txtEcoPhone, txtEcoFax, txtEcoMobile)

        ElseIf strTabName = "Technical" Then

            If tabKeyContacts.Tabs(2).Tag = 0 Then
                'No contact is linked
                lblConTechnical.Text = "Set Contact"
            Else
                'A technical contact is linked
                lblConTechnical.Text = "Remove Contact Link"
            End If
            Call PreviewViewKeyContact(tabKeyContacts.Tabs(2).Tag, txtTechContactName, txtTechEMail, txtTechPhone, txtTechFax, txtTechMobile)

        ElseIf strTabName = "User" Then
            If tabKeyContacts.Tabs(3).Tag = 0 Then
                'No contact is linked
                lblConUser.Text = "Set Contact"
            Else
                'A user contact is linked
                lblConUser.Text = "Remove Contact Link"
            End If
            Call PreviewViewKeyContact(tabKeyContacts.Tabs(3).Tag, txtUserContactName, txtUserEMail, txtUserPhone, txtUserFax, txtUserMobile)


        ElseIf strTabName = "Coach" Then
            If tabKeyContacts.Tabs(4).Tag = 0 Then
                'No contact is linked
                lblConCoach.Text = "Set Contact"
            Else
                'A coach contact is linked
                lblConCoach.Text = "Remove Contact Link"
            End If
            Call PreviewViewKeyContact(tabKeyContacts.Tabs(4).Tag, txtCoaContactName, txtCoaEMail, txtCoaPhone, txtCoaFax, txtCoaMobile)
        End If
    End Sub

    Private Sub tabDetail_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles tabDetail.SelectedTabChanged

        Dim strTabName As String = e.Tab.TabPage.Tab.Text

        If strTabName = "Activities" Then
            ' With no record id (Tag 0 or Nothing) there is nothing to list, so the tab is left as
            ' it was; the same guard repeats in every branch below.
            If Me.Tag = 0 Or Me.Tag Is Nothing Then
                Exit Sub
            End If
            ' The refresh runs on every selection of the tab, not only the first, so switching
            ' back reloads the list.
            Call OppActivitiesListRefresh(Me.lvwActivities, Me.Tag)

        ElseIf strTabName = "Attachments" Then
            If Me.Tag = 0 Or Me.Tag Is Nothing Then
                Exit Sub
            End If
            Call ListAttachments("oppertunities_attach", Me.Tag, Me.lvwAttach)

        ElseIf strTabName = "Contacts" Then
            If Me.Tag = 0 Or Me.Tag Is Nothing Then
                Exit Sub
            End If
            Call OppContactsListRefresh(Me.lvwContacts, Me.Tag)

        ElseIf strTabName = "Leads" Then
            If Me.Tag = 0 Or Me.Tag Is Nothing Then
                Exit Sub
            End If
            Call OppLeadsListRefresh(Me.lvwLeads, Me.Tag)

        ElseIf strTabName = "Custom Fields" Then
            If Me.Tag = 0 Or Me.Tag Is Nothing Then
                Exit Sub
            End If
            ' Unlike the list refresh calls above, this one takes only the id and names no target
            ' control.
            Call LoadOppCustomFieldsData(Me.Tag)
        End If
    End Sub

End Class
