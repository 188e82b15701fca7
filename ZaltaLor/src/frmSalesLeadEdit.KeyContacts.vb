' Drives the key-contact and detail tabs of the sales lead edit form. The lead's ID is kept in the
' form's Tag. Each of the five key-contact tabs (Primary, Economic, Technical, User and Coach, at
' tab indexes 0 to 4) keeps its linked contact ID in its own Tag, and 0 means no contact is
' linked. Choosing a tab refreshes the matching preview boxes or list view. The set/remove link
' labels either open the key-contact picker for the lead or delete the link and clear that tab,
' and the view labels open the linked contact for editing.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Shared

Partial Public Class frmSalesLeadEdit
    Inherits System.Windows.Forms.Form

#Region "Select Key Contacts"
    ''' <summary>
    ''' Runs each time a key-contact tab is chosen. The branch is picked by the tab's caption text,
    ''' so renaming a caption means its branch no longer runs. In each branch the link label caption
    ''' flips between "Set Contact" and "Remove Contact Link" depending on whether that tab's Tag
    ''' holds a contact ID.
    ''' </summary>
    Private Sub tabKeyContacts_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles tabKeyContacts.SelectedTabChanged
        Dim tabPage As String = e.Tab.TabPage.Tab.Text
        Select Case tabPage
            Case "Primary" 'Primary contact
                ' Only the Primary tab has the create-new-contact label, and it is shown only
                ' while no contact is linked.
                If tabKeyContacts.Tabs(0).Tag = 0 Then
                    lblConPrimary.Text = "Set Contact"
                    lblCreateNewContact.Visible = True
                Else
                    lblConPrimary.Text = "Remove Contact Link"
                    lblCreateNewContact.Visible = False
                End If
                'Refresh primary contact display
                If tabKeyContacts.Tabs(0).Tag = 0 Or tabKeyContacts.Tabs(0).Tag = Nothing Then Exit Sub
                Call previewViewKeyContact(tabKeyContacts.Tabs(0).Tag, txtContactName, txtEMail, txtPhone, txtFax, txtMobile)
            Case "Economic" 'Economic contact
                If tabKeyContacts.Tabs(1).Tag = 0 Then
                    lblConEconomic.Text = "Set Contact"
                Else
                    lblConEconomic.Text = "Remove Contact Link"
                End If
                'Refresh economic contact display
                Call previewViewKeyContact(tabKeyContacts.Tabs(1).Tag, txtEcoContactName, txtEcoEMail, txtEcoPhone, txtEcoFax, txtEcoMobile)
            Case "Technical" 'Technical contact
                If tabKeyContacts.Tabs(2).Tag = 0 Then
                    lblConTechnical.Text = "Set Contact"
                Else
                    lblConTechnical.Text = "Remove Contact Link"
                End If
                'Refresh technical contact display
                Call previewViewKeyContact(tabKeyContacts.Tabs(2).Tag, txtTechContactName, txtTechEMail, txtTechPhone, txtTechFax, txtTechMobile)
            Case "User" 'User contact
                If tabKeyContacts.Tabs(3).Tag = 0 Then
                    lblConUser.Text = "Set Contact"
                Else
                    lblConUser.Text = "Remove Contact Link"
                End If
                'Refresh user contact display
                Call previewViewKeyContact(tabKeyContacts.Tabs(3).Tag, txtUserContactName, txtUserEMail, txtUserPhone, txtUserFax, txtUserMobile)
            Case "Coach" 'Coach contact
                If tabKeyContacts.Tabs(4).Tag = 0 Then
                    lblConCoach.Text = "Set Contact"
                Else
                    lblConCoach.Text = "Remove Contact Link"
                End If
                'Refresh coach contact display
                Call previewViewKeyContact(tabKeyContacts.Tabs(4).Tag, txtCoaContactName, txtCoaEMail, txtCoaPhone, txtCoaFax, txtCoaMobile)
        End Select
    End Sub
#End Region

#Region "Activities & History Listviews"
    ''' <summary>
    ''' Loads the activities or contacts list only when its detail tab is opened, using the lead ID
    ''' in Me.Tag. A lead with no ID yet gets no refresh.
    ''' </summary>
    Private Sub tabDetail_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles tabDetail.SelectedTabChanged
        Dim tabPage As String = e.Tab.TabPage.Tab.Text
        Select Case tabPage
            Case "Activities"
                'Refresh activities display
                If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
                Call LeadActivitiesListRefresh(lvwActivities, Me.Tag)
            Case "Contacts"
                If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
                Call LeadContactsListRefresh(lvwContacts, Me.Tag)
        End Select
    End Sub
#End Region

#Region "Linked Contacts"

    ''' <summary>
    ''' Toggles the Primary link. With no contact linked, it opens the key-contact picker for this
    ''' lead; otherwise it removes the existing link. Every role handler below follows this same
    ''' pattern.
    ''' </summary>
    Private Sub lblConPrimary_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblConPrimary.LinkClicked
        ' Linking needs a lead ID, so the click does nothing until the lead has one.
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
        If tabKeyContacts.Tabs(0).Tag = 0 Then
            ' Window placement follows the main form's flags: 1 opens the picker as an MDI child,
            ' or maximized.
            If frmMain.intEditViewMDI = 1 Then frmContactsSetKeyContacts.MdiParent = frmMain
            If frmMain.intEditViewMAX = 1 Then frmContactsSetKeyContacts.WindowState = FormWindowState.Maximized
            ' The picker is reset before each show: no list view to refresh, opportunity and
            ' account IDs set to 0 so only the lead ID is supplied, and its own Tag set to 0.
            frmContactsSetKeyContacts.objConLinkRefreshListView = Nothing
            frmContactsSetKeyContacts.intLeadID = Me.Tag
            frmContactsSetKeyContacts.intOppID = 0
            frmContactsSetKeyContacts.intAccountID = 0
            ' The role code passed here differs per handler: PRI, ECO, TECH, USER or COA.
            frmContactsSetKeyContacts.strType = "PRI"
            frmContactsSetKeyContacts.Tag = 0
            frmContactsSetKeyContacts.Show()
            frmContactsSetKeyContacts.Focus()
        Else
            ' The lead ID comes first, then two zeros, then one slot per role from the fourth
            ' (Primary) to the eighth (Coach), with only this role's slot filled. For example,
            ' lead 12 with primary contact 40 gives (12, 0, 0, 40, 0, 0, 0, 0).
            frmMain.Sales.DeleteKeyContactLinks(Me.Tag, 0, 0, tabKeyContacts.Tabs(0).Tag, 0, 0, 0, 0)
            ' Clearing the Tag before the refresh makes the next click take the set path again.
            tabKeyContacts.Tabs(0).Tag = 0
            ' Primary passes its create-new label to the refresh; the other roles pass Nothing in
            ' that position.
            Call RefreshKeyContactsTab(tabKeyContacts.Tabs(0).TabPage, txtContactName, txtEMail, txtPhone, txtFax, txtMobile, lblConPrimary, lblCreateNewContact)
        End If
    End Sub

    ''' <summary>
    ''' Opens a new contact edit form tied to this lead. This needs permission slot 14 to equal 1;
    ''' without it the click does nothing.
    ''' </summary>
    Private Sub lblCreateNewContact_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblCreateNewContact.LinkClicked
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
        If frmMain.ItemPermission(14) = 1 Then
            If frmMain.intEditViewMDI = 1 Then frmContactsEdit.MdiParent = frmMain
            If frmMain.intEditViewMAX = 1 Then frmContactsEdit.WindowState = FormWindowState.Maximized
            ' The edit form gets no list view, an empty filter and group-by, and Tag 0, along with
            ' this lead's ID.
            frmContactsEdit.objContactsListView = Nothing
            frmContactsEdit.strContactsEditFilter = ""
            frmContactsEdit.intConLeadID = Me.Tag
            frmContactsEdit.strContactsEditGroupBy = ""
            frmContactsEdit.Tag = 0
            ' Prefills the new contact from the Primary preview boxes and from this form's address
            ' and ZIP code boxes, so details already typed carry over.
            frmContactsEdit.txtFirstName.Text = txtContactName.Text
            frmContactsEdit.txtPhone.Text = txtPhone.Text
            frmContactsEdit.txtMobile.Text = txtMobile.Text
            frmContactsEdit.txtFax.Text = txtFax.Text
            frmContactsEdit.txtEMail.Text = txtEMail.Text
            frmContactsEdit.txtAddress.Text = txtAddress.Text
            frmContactsEdit.txtZIPCode.Text = txtZIPCode.Text
            frmContactsEdit.Show()
            frmContactsEdit.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens the linked Primary contact for editing, and does nothing while no contact is linked.
    ''' Only the contact ID is supplied; the remaining arguments are Nothing, empty or zero.
    ''' </summary>
    Private Sub lblPriView_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblPriView.LinkClicked
        If tabKeyContacts.Tabs(0).Tag = 0 Then Exit Sub
        Call loadContactForEdit(tabKeyContacts.Tabs(0).Tag, Nothing, "", "", 0, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' Same toggle as Primary, for the Economic role (tab 1, code ECO). Its contact ID goes in the
    ''' fifth argument of DeleteKeyContactLinks.
    ''' </summary>
    Private Sub lblConEconomic_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblConEconomic.LinkClicked
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
        If tabKeyContacts.Tabs(1).Tag = 0 Then
            If frmMain.intEditViewMDI = 1 Then frmContactsSetKeyContacts.MdiParent = frmMain
            If frmMain.intEditViewMAX = 1 Then frmContactsSetKeyContacts.WindowState = FormWindowState.Maximized
            frmContactsSetKeyContacts.objConLinkRefreshListView = Nothing
            frmContactsSetKeyContacts.intLeadID = Me.Tag
            frmContactsSetKeyContacts.intOppID = 0
            frmContactsSetKeyContacts.intAccountID = 0
            frmContactsSetKeyContacts.strType = "ECO"
            frmContactsSetKeyContacts.Tag = 0
            frmContactsSetKeyContacts.Show()
            frmContactsSetKeyContacts.Focus()
        Else
            frmMain.Sales.DeleteKeyContactLinks(Me.Tag, 0, 0, 0, tabKeyContacts.Tabs(1).Tag, 0, 0, 0)
            tabKeyContacts.Tabs(1).Tag = 0
            ' No create-new label exists for this role, so Nothing is passed in its place.
            Call RefreshKeyContactsTab(tabKeyContacts.Tabs(1).TabPage, txtEcoContactName, txtEcoEMail, txtEcoPhone, txtEcoFax, txtEcoMobile, lblConEconomic, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Opens the linked Economic contact for editing, if one is linked.
    ''' </summary>
    Private Sub lblEcoView_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblEcoView.LinkClicked
        If tabKeyContacts.Tabs(1).Tag = 0 Then Exit Sub
        Call loadContactForEdit(tabKeyContacts.Tabs(1).Tag, Nothing, "", "", 0, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' Same toggle for the Technical role (tab 2, code TECH). Its contact ID goes in the sixth
    ''' argument.
    ''' </summary>
    Private Sub lblConTechnical_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblConTechnical.LinkClicked
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
        If tabKeyContacts.Tabs(2).Tag = 0 Then
            If frmMain.intEditViewMDI = 1 Then frmContactsSetKeyContacts.MdiParent = frmMain
            If frmMain.intEditViewMAX = 1 Then frmContactsSetKeyContacts.WindowState = FormWindowState.Maximized
            frmContactsSetKeyContacts.objConLinkRefreshListView = Nothing
            frmContactsSetKeyContacts.intLeadID = Me.Tag
            frmContactsSetKeyContacts.intOppID = 0
            frmContactsSetKeyContacts.intAccountID = 0
            frmContactsSetKeyContacts.strType = "TECH"
            frmContactsSetKeyContacts.Tag = 0
            frmContactsSetKeyContacts.Show()
            frmContactsSetKeyContacts.Focus()
        Else
            frmMain.Sales.DeleteKeyContactLinks(Me.Tag, 0, 0, 0, 0, tabKeyContacts.Tabs(2).Tag, 0, 0)
            tabKeyContacts.Tabs(2).Tag = 0
            Call RefreshKeyContactsTab(tabKeyContacts.Tabs(2).TabPage, txtTechContactName, txtTechEMail, txtTechPhone, txtTechFax, txtTechMobile, lblConTechnical, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Opens the linked Technical contact for editing, if one is linked.
    ''' </summary>
    Private Sub lblTechView_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblTechView.LinkClicked
        If tabKeyContacts.Tabs(2).Tag = 0 Then Exit Sub
        Call loadContactForEdit(tabKeyContacts.Tabs(2).Tag, Nothing, "", "", 0, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' Same toggle for the User role (tab 3, code USER). Its contact ID goes in the seventh
    ''' argument.
    ''' </summary>
    Private Sub lblConUser_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblConUser.LinkClicked
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
        If tabKeyContacts.Tabs(3).Tag = 0 Then
            If frmMain.intEditViewMDI = 1 Then frmContactsSetKeyContacts.MdiParent = frmMain
            If frmMain.intEditViewMAX = 1 Then frmContactsSetKeyContacts.WindowState = FormWindowState.Maximized
            frmContactsSetKeyContacts.objConLinkRefreshListView = Nothing
            frmContactsSetKeyContacts.intLeadID = Me.Tag
            frmContactsSetKeyContacts.intOppID = 0
            frmContactsSetKeyContacts.intAccountID = 0
            frmContactsSetKeyContacts.strType = "USER"
            frmContactsSetKeyContacts.Tag = 0
            frmContactsSetKeyContacts.Show()
            frmContactsSetKeyContacts.Focus()
        Else
            frmMain.Sales.DeleteKeyContactLinks(Me.Tag, 0, 0, 0, 0, 0, tabKeyContacts.Tabs(3).Tag, 0)
            tabKeyContacts.Tabs(3).Tag = 0
            Call RefreshKeyContactsTab(tabKeyContacts.Tabs(3).TabPage, txtUserContactName, txtUserEMail, txtUserPhone, txtUserFax, txtUserMobile, lblConUser, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Opens the linked User contact for editing, if one is linked.
    ''' </summary>
    Private Sub lblUserView_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblUserView.LinkClicked
        If tabKeyContacts.Tabs(3).Tag = 0 Then Exit Sub
        Call loadContactForEdit(tabKeyContacts.Tabs(3).Tag, Nothing, "", "", 0, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' Same toggle for the Coach role (tab 4, code COA). Its contact ID goes in the eighth and last
    ''' argument.
    ''' </summary>
    Private Sub lblConCoach_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblConCoach.LinkClicked
        If Me.Tag = 0 Or Me.Tag = Nothing Then Exit Sub
        If tabKeyContacts.Tabs(4).Tag = 0 Then
            If frmMain.intEditViewMDI = 1 Then frmContactsSetKeyContacts.MdiParent = frmMain
            If frmMain.intEditViewMAX = 1 Then frmContactsSetKeyContacts.WindowState = FormWindowState.Maximized
            frmContactsSetKeyContacts.objConLinkRefreshListView = Nothing
            frmContactsSetKeyContacts.intLeadID = Me.Tag
            frmContactsSetKeyContacts.intOppID = 0
            frmContactsSetKeyContacts.intAccountID = 0
            frmContactsSetKeyContacts.strType = "COA"
            frmContactsSetKeyContacts.Tag = 0
            frmContactsSetKeyContacts.Show()
            frmContactsSetKeyContacts.Focus()
        Else
            frmMain.Sales.DeleteKeyContactLinks(Me.Tag, 0, 0, 0, 0, 0, 0, tabKeyContacts.Tabs(4).Tag)
            tabKeyContacts.Tabs(4).Tag = 0
            Call RefreshKeyContactsTab(tabKeyContacts.Tabs(4).TabPage, txtCoaContactName, txtCoaEMail, txtCoaPhone, txtCoaFax, txtCoaMobile, lblConCoach, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Opens the linked Coach contact for editing, if one is linked.
    ''' </summary>
    Private Sub lblCoaView_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblCoaView.LinkClicked
        If tabKeyContacts.Tabs(4).Tag = 0 Then Exit Sub
        Call loadContactForEdit(tabKeyContacts.Tabs(4).Tag, Nothing, "", "", 0, 0, 0, 0)
    End Sub

#End Region

End Class
