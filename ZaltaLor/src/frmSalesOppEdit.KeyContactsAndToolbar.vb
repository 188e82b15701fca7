' Handles the opportunity edit form's clicks for attachment extraction, the five key-contact role
' tabs and the edit toolbar. Most actions first read Me.Tag as the opportunity id and return when
' it is 0 or Nothing, so they only run once an id is present. Each key-contact tab's own Tag holds
' the id of the contact linked in that role, with 0 meaning none. A role's link label therefore
' opens frmContactsSetKeyContacts with a role code when the slot is empty, or deletes the link,
' zeroes the Tag and redraws the tab through RefreshKeyContactsTab when it is filled. The toolbar
' handler dispatches on the tool key to other handlers here or opens other forms, seeding them
' from this form's fields.
Option Strict Off
Option Explicit On
Imports Infragistics.Shared
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars

Partial Public Class frmSalesOppEdit
   Inherits System.Windows.Forms.Form

#Region " Opportunities Contacts Tab "

   ' SUB       :  cmdAttachExtract_Click
   ' PURPOSE   :  Extracts the selected attachment and saves it to disk
   Private Sub cmdAttachExtract_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAttachExtract.Click
      ' Without an opportunity id in Tag there is no owning record to look the attachment up
      ' under, so the handler returns silently.
      If (Me.Tag = 0) Or (Me.Tag Is Nothing) Then Exit Sub
      If lvwAttach.Items.Count = 0 Then Exit Sub
      ' Only the first selected row is used, even if several are selected.
      If lvwAttach.SelectedItems.Count = 0 Then Exit Sub

      With frmAttachProgressViewer
         .strProgressTable = "oppertunities_attach"
         ' The row's text is the attachment id, and sub-items 3 and 4 are its file name and size;
         ' CInt throws if any of these cells is not numeric.
         .intProgressItemID = CInt(lvwAttach.SelectedItems.Item(0).Text)
         .strAttachPath = frmMain.strTempFilePath
         .strAttachName = lvwAttach.SelectedItems.Item(0).SubItems.Item(3).Text
         .intAttachSize = CInt(lvwAttach.SelectedItems.Item(0).SubItems.Item(4).Text)
         .intSaveOnly = 1
         ' The attachment data is fetched synchronously on the UI thread. All viewer fields are
         ' set before the worker starts so they are already in place when it runs.
         .dsAttach = frmMain.AdminCustom.ExtractAttachment("oppertunities_attach", CInt(lvwAttach.SelectedItems.Item(0).Text))
         ' RunWorkerAsync throws InvalidOperationException if this BackgroundWorker is still busy
         ' from an earlier extract.
         .BackgroundWorkerDownload.RunWorkerAsync()
      End With

   End Sub

#End Region

#Region " Key Contacts Tab "

   ' SUB       :  lblCreateNewContact_LinkClicked
   ' PURPOSE   :  open form for editing new contact
   Private Sub lblCreateNewContact_LinkClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblCreateNewContact.LinkClicked
      If (Me.Tag = 0) Or (Me.Tag Is Nothing) Then Exit Sub

      ' Permission slot 14 must be exactly 1; any other value makes the click do nothing, with no
      ' message.
      If frmMain.ItemPermission(14) = 1 Then
         ' The MDI parent and maximized state come from frmMain settings and are applied before
         ' Show so the form opens in that layout.
         If frmMain.intEditViewMDI = 1 Then frmContactsEdit.MdiParent = frmMain
         If frmMain.intEditViewMAX = 1 Then frmContactsEdit.WindowState = FormWindowState.Maximized
         frmContactsEdit.objContactsListView = Nothing
         frmContactsEdit.strContactsEditFilter = ""
         ' The opportunity id is handed over so the new contact can be tied to this opportunity,
         ' while Tag 0 gives the edit form no existing contact id.
         frmContactsEdit.intConOppID = CInt(Me.Tag)
         frmContactsEdit.strContactsEditGroupBy = ""
         frmContactsEdit.Tag = 0
         ' Prefill copies only the primary-contact fields on tab 0, not the other role tabs.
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

   ' SUB       :  lblConPrimary_LinkClicked
   ' PURPOSE   :  add/remove person to/from key contacts
   Private Sub lblConPrimary_LinkClicked(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblConPrimary.LinkClicked
      If (Me.Tag = 0) Or (Me.Tag Is Nothing) Then Exit Sub

      ' Tab 0's Tag is the linked primary contact id: 0 means the slot is empty and the click
      ' adds, while any other value means the click removes.
      If tabKeyContacts.Tabs(0).Tag = 0 Then ' add contact
         If frmMain.intEditViewMDI = 1 Then frmContactsSetKeyContacts.MdiParent = frmMain
         If frmMain.intEditViewMAX = 1 Then frmContactsSetKeyContacts.WindowState = FormWindowState.Maximized
         frmContactsSetKeyContacts.objConLinkRefreshListView = Nothing
         ' Lead and account ids are zeroed so only the opportunity id identifies the owner, and
         ' strType "PRI" selects the role the picked contact fills.
         frmContactsSetKeyContacts.intLeadID = 0 ' this is an opportunity
         frmContactsSetKeyContacts.intOppID = CInt(Me.Tag) ' this is an opportunity
         frmContactsSetKeyContacts.intAccountID = 0 ' this is an opportunity
         frmContactsSetKeyContacts.strType = "PRI"
         frmContactsSetKeyContacts.Tag = 0
         frmContactsSetKeyContacts.Show()
         frmContactsSetKeyContacts.Focus()
      Else ' remove contact
         ' The eight arguments are positional: the opportunity id goes second, and each role's
         ' contact id goes in positions four to eight, matching tab indexes 0 to 4. For example,
         ' primary puts its id fourth and coach puts its id eighth.
         frmMain.Sales.DeleteKeyContactLinks(0, CInt(Me.Tag), 0, CInt(tabKeyContacts.Tabs(0).Tag), 0, 0, 0, 0)
         ' Zeroing the Tag before the redraw makes the next click on this label add a contact
         ' instead of deleting again.
         tabKeyContacts.Tabs(0).Tag = 0
         ' Only the primary tab passes lblCreateNewContact; the other roles pass Nothing for that
         ' last control.
         RefreshKeyContactsTab(tabKeyContacts.Tabs(0).TabPage, txtContactName, txtEMail, txtPhone, txtFax, txtMobile, lblConPrimary, lblCreateNewContact)
      End If
   End Sub

   ' SUB       :  lblConEconomic_LinkClicked
   ' PURPOSE   :  add/remove person to/from key contacts
   Private Sub lblConEconomic_LinkClicked(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblConEconomic.LinkClicked
      If (Me.Tag = 0) Or (Me.Tag Is Nothing) Then Exit Sub

      ' Tab index 1 holds the economic role, so its Tag is the economic contact id.
      If tabKeyContacts.Tabs(1).Tag = 0 Then ' add contact
         If frmMain.intEditViewMDI = 1 Then frmContactsSetKeyContacts.MdiParent = frmMain
         If frmMain.intEditViewMAX = 1 Then frmContactsSetKeyContacts.WindowState = FormWindowState.Maximized
         frmContactsSetKeyContacts.objConLinkRefreshListView = Nothing
         frmContactsSetKeyContacts.intLeadID = 0 ' this is an opportunity
         frmContactsSetKeyContacts.intOppID = CInt(Me.Tag) ' this is an opportunity
         frmContactsSetKeyContacts.intAccountID = 0 ' this is an opportunity
         ' "ECO" is the role code for this slot; the other handlers use "PRI", "TECH", "USER" and
         ' "COA".
         frmContactsSetKeyContacts.strType = "ECO"
         frmContactsSetKeyContacts.Tag = 0
         frmContactsSetKeyContacts.Show()
         frmContactsSetKeyContacts.Focus()
      Else ' remove contact
         ' The economic contact id goes in the fifth position, which corresponds to tab index 1.
         frmMain.Sales.DeleteKeyContactLinks(0, CInt(Me.Tag), 0, 0, CInt(tabKeyContacts.Tabs(1).Tag), 0, 0, 0)
         tabKeyContacts.Tabs(1).Tag = 0
         ' Tab-specific text boxes are passed so the refresh redraws only this role's fields.
         RefreshKeyContactsTab(tabKeyContacts.Tabs(1).TabPage, txtEcoContactName, txtEcoEMail, txtEcoPhone, txtEcoFax, txtEcoMobile, lblConEconomic, Nothing)
      End If
   End Sub

   ' SUB       :  lblConTechnical_LinkClicked
   ' PURPOSE   :  add/remove person to/from key contacts
   Private Sub lblConTechnical_LinkClicked(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblConTechnical.LinkClicked
      If (Me.Tag = 0) Or (Me.Tag Is Nothing) Then Exit Sub

      ' Tab index 2 is the technical role.
      If tabKeyContacts.Tabs(2).Tag = 0 Then ' add contact
         If frmMain.intEditViewMDI = 1 Then frmContactsSetKeyContacts.MdiParent = frmMain
         If frmMain.intEditViewMAX = 1 Then frmContactsSetKeyContacts.WindowState = FormWindowState.Maximized
         frmContactsSetKeyContacts.objConLinkRefreshListView = Nothing
         frmContactsSetKeyContacts.intLeadID = 0 ' this is an opportunity
         frmContactsSetKeyContacts.intOppID = CInt(Me.Tag) ' this is an opportunity
         frmContactsSetKeyContacts.intAccountID = 0 ' this is an opportunity
         frmContactsSetKeyContacts.strType = "TECH"
         frmContactsSetKeyContacts.Tag = 0
         frmContactsSetKeyContacts.Show()
         frmContactsSetKeyContacts.Focus()
      Else ' remove contact
         ' The technical contact id goes in the sixth position.
         frmMain.Sales.DeleteKeyContactLinks(0, CInt(Me.Tag), 0, 0, 0, CInt(tabKeyContacts.Tabs(2).Tag), 0, 0)
         tabKeyContacts.Tabs(2).Tag = 0
         RefreshKeyContactsTab(tabKeyContacts.Tabs(2).TabPage, txtTechContactName, txtTechEMail, txtTechPhone, txtTechFax, txtTechMobile, lblConTechnical, Nothing)
      End If
   End Sub

   ' SUB       :  lblConUser_LinkClicked
   ' PURPOSE   :  add/remove person to/from key contacts
   Private Sub lblConUser_LinkClicked(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblConUser.LinkClicked
      If (Me.Tag = 0) Or (Me.Tag Is Nothing) Then Exit Sub

      ' Tab index 3 is the user role.
      If tabKeyContacts.Tabs(3).Tag = 0 Then ' add contact
         If frmMain.intEditViewMDI = 1 Then frmContactsSetKeyContacts.MdiParent = frmMain
         If frmMain.intEditViewMAX = 1 Then frmContactsSetKeyContacts.WindowState = FormWindowState.Maximized
         frmContactsSetKeyContacts.objConLinkRefreshListView = Nothing
         frmContactsSetKeyContacts.intLeadID = 0 ' this is an opportunity
         frmContactsSetKeyContacts.intOppID = CInt(Me.Tag) ' this is an opportunity
         frmContactsSetKeyContacts.intAccountID = 0 ' this is an opportunity
         frmContactsSetKeyContacts.strType = "USER"
         frmContactsSetKeyContacts.Tag = 0
         frmContactsSetKeyContacts.Show()
         frmContactsSetKeyContacts.Focus()
      Else ' remove contact
         ' The user contact id goes in the seventh position.
         frmMain.Sales.DeleteKeyContactLinks(0, CInt(Me.Tag), 0, 0, 0, 0, CInt(tabKeyContacts.Tabs(3).Tag), 0)
         tabKeyContacts.Tabs(3).Tag = 0
         RefreshKeyContactsTab(tabKeyContacts.Tabs(3).TabPage, txtUserContactName, txtUserEMail, txtUserPhone, txtUserFax, txtUserMobile, lblConUser, Nothing)
      End If
   End Sub

   ' SUB       :  lblConCoach_LinkClicked
   ' PURPOSE   :  add/remove person to/from key contacts
   Private Sub lblConCoach_LinkClicked(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblConCoach.LinkClicked
      If (Me.Tag = 0) Or (Me.Tag Is Nothing) Then Exit Sub

      ' Tab index 4 is the coach role.
      If tabKeyContacts.Tabs(4).Tag = 0 Then ' add contact
         If frmMain.intEditViewMDI = 1 Then frmContactsSetKeyContacts.MdiParent = frmMain
         If frmMain.intEditViewMAX = 1 Then frmContactsSetKeyContacts.WindowState = FormWindowState.Maximized
         frmContactsSetKeyContacts.objConLinkRefreshListView = Nothing
         frmContactsSetKeyContacts.intLeadID = 0 ' this is an opportunity
         frmContactsSetKeyContacts.intOppID = CInt(Me.Tag) ' this is an opportunity
         frmContactsSetKeyContacts.intAccountID = 0 ' this is an opportunity
         frmContactsSetKeyContacts.strType = "COA"
         frmContactsSetKeyContacts.Tag = 0
         frmContactsSetKeyContacts.Show()
         frmContactsSetKeyContacts.Focus()
      Else ' remove contact
         ' The coach contact id goes in the eighth position, the last one.
         frmMain.Sales.DeleteKeyContactLinks(0, CInt(Me.Tag), 0, 0, 0, 0, 0, CInt(tabKeyContacts.Tabs(4).Tag))
         tabKeyContacts.Tabs(4).Tag = 0
         RefreshKeyContactsTab(tabKeyContacts.Tabs(4).TabPage, txtCoaContactName, txtCoaEMail, txtCoaPhone, txtCoaFax, txtCoaMobile, lblConCoach, Nothing)
      End If
   End Sub

   ' SUB       :  lblPriView_LinkClicked
   ' PURPOSE   :  view primary contact
   Private Sub lblPriView_LinkClicked(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblPriView.LinkClicked
      ' The view links check only the role's contact id, not Me.Tag, so a linked contact can be
      ' opened whatever the opportunity id is.
      If tabKeyContacts.Tabs(0).Tag = 0 Then Exit Sub
      ' Only the contact id is meaningful here; the other LoadContactForEdit arguments are passed
      ' blank or zero.
      LoadContactForEdit(CInt(tabKeyContacts.Tabs(0).Tag), Nothing, "", "", 0, 0, 0, 0)
   End Sub

   ' SUB       :  lblEcoView_LinkClicked
   ' PURPOSE   :  view economic contact
   Private Sub lblEcoView_LinkClicked(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblEcoView.LinkClicked
      If tabKeyContacts.Tabs(1).Tag = 0 Then Exit Sub
      LoadContactForEdit(CInt(tabKeyContacts.Tabs(1).Tag), Nothing, "", "", 0, 0, 0, 0)
   End Sub

   ' SUB       :  lblTechView_LinkClicked
   ' PURPOSE   :  view technical contact
   Private Sub lblTechView_LinkClicked(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblTechView.LinkClicked
      If tabKeyContacts.Tabs(2).Tag = 0 Then Exit Sub
      ' The same pattern applies to the technical slot on tab index 2.
      LoadContactForEdit(CInt(tabKeyContacts.Tabs(2).Tag), Nothing, "", "", 0, 0, 0, 0)
   End Sub

   ' SUB       :  lblUserView_LinkClicked
   ' PURPOSE   :  view user contact
   Private Sub lblUserView_LinkClicked(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblUserView.LinkClicked
      If tabKeyContacts.Tabs(3).Tag = 0 Then Exit Sub
      LoadContactForEdit(CInt(tabKeyContacts.Tabs(3).Tag), Nothing, "", "", 0, 0, 0, 0)
   End Sub

   ' SUB       :  lblCoaView_LinkClicked
   ' PURPOSE   :  view coach contact
   Private Sub lblCoaView_LinkClicked(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblCoaView.LinkClicked
      If tabKeyContacts.Tabs(4).Tag = 0 Then Exit Sub
      ' The same pattern applies to the coach slot on tab index 4.
      LoadContactForEdit(CInt(tabKeyContacts.Tabs(4).Tag), Nothing, "", "", 0, 0, 0, 0)
   End Sub

#End Region

   ''' <summary>
   ''' The tool key must match these string literals exactly, including case and spaces; any other
   ''' key falls through the Select and does nothing.
   ''' </summary>
   Private Sub editToolbar_ToolClick(ByVal eventSender As System.Object, ByVal eventArgs As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles editToolbar.ToolClick
      Select Case eventArgs.Tool.Key
         Case "Close"
            ' Close and Save reuse the button click handlers, passing the toolbar's sender and
            ' arguments through.
            cmdClose_Click(eventSender, eventArgs)
         Case "Save"
            cmdUpdate_Click(eventSender, eventArgs)
         Case "Send E-Mail"
            If (Me.Tag = 0) Or (Me.Tag Is Nothing) Then Exit Sub
            ' The mail form is tied to this opportunity by id, and its recipient is seeded from
            ' the primary contact's e-mail box.
            frmEMailSend.intMailOppID = CInt(Me.Tag)
            frmEMailSend.txtTo.Text = txtEMail.Text
            frmEMailSend.Show()
         Case "Promote to Account"
            ' Here permission slot 10 blocks only when it is 0, unlike the other checks, which
            ' require exactly 1. The permission check runs before the Tag check.
            If frmMain.ItemPermission(10) = 0 Then Exit Sub
            If (Me.Tag = 0) Or (Me.Tag Is Nothing) Then Exit Sub
            If frmMain.intEditViewMDI = 1 Then frmSalesOppPromote.MdiParent = frmMain
            If frmMain.intEditViewMAX = 1 Then frmSalesOppPromote.WindowState = FormWindowState.Maximized
            ' The promote form gets this form's list view, filter, grouping and folder context
            ' together with the contact and account ids.
            frmSalesOppPromote.objOppListView = objOppListView
            frmSalesOppPromote.intOppContactID = intOppContactID
            frmSalesOppPromote.intOppAccountID = intOppAccountID
            frmSalesOppPromote.strOppEditGroupBy = strOppEditGroupBy
            frmSalesOppPromote.strOppEditFilter = strOppEditFilter
            frmSalesOppPromote.intOppEditFolderID = intOppEditFolderID
            frmSalesOppPromote.intPromoteOppID = CInt(Me.Tag)
            frmSalesOppPromote.txtReason.Text = txtReason.Text
            ' Reason, status and close date are copied as they currently stand on screen,
            ' including unsaved edits.
            frmSalesOppPromote.cboStatus.SelectedValue = cboStatus.SelectedValue
            frmSalesOppPromote.dtpCloseDate.Value = dtpCloseDate.Value
            frmSalesOppPromote.strPromoteOppName = txtOppName.Text
            frmSalesOppPromote.Show()
            frmSalesOppPromote.Focus()
         Case "Activity Report"
            If (Me.Tag = 0) Or (Me.Tag Is Nothing) Then Exit Sub
            GenerateOppActivityReport(CInt(Me.Tag), txtOppName.Text)
         ' The Spelling key itself has no action; the three Check keys below each open the shared
         ' spell checker on one text box.
         Case "Spelling"
         Case "Check Requirement"
            ' The spell-check cases have no Tag guard, so they also work when there is no
            ' opportunity id.
            frmMain.spellCheck.ShowSpellCheckDialog(Me.txtOppReq)
         Case "Check Address"
            frmMain.spellCheck.ShowSpellCheckDialog(Me.txtAddress)
         Case "Check Note"
            frmMain.spellCheck.ShowSpellCheckDialog(Me.txtOppNotes)
         Case "Set Action Plan"
            ' Action plans need both an opportunity id and permission slot 95 equal to 1.
            If (Me.Tag = 0) Or (Me.Tag Is Nothing) Then Exit Sub
            If frmMain.ItemPermission(95) = 1 Then
               frmActionPlanGenerate.Show()
               frmActionPlanGenerate.Focus()
               frmActionPlanGenerate.strItemType = "Opps"
               frmActionPlanGenerate.objItemsListView = objOppListView
               ' The item id is passed as a string produced by CStr of Tag, with "Opps" as the
               ' item type.
               frmActionPlanGenerate.strItemListID = CStr(Me.Tag)
            End If
      End Select
   End Sub

End Class
