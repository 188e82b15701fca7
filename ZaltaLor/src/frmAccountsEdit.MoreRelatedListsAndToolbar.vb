' Handlers on the account edit form that run its related-record tabs (contacts, opportunities,
' products, attachments, activities, custom fields) and its toolbar. Most handlers first read the
' form's Tag as the current account ID and exit silently when it is zero or Nothing, so they act
' only once an account is loaded. Child forms are used through their default instances: each
' handler applies frmMain's MDI and maximize settings, hands over this form's list view and the
' account ID, then shows the child. Tab lists load when their tab is selected and reload after a
' delete.
Imports Microsoft.Office.Interop
Imports System.Collections.Generic
Imports WelraNex
Imports System.Runtime.Remoting.Contexts
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Tcp
Imports System.Windows.Forms
Imports Redemption


Partial Public Class frmAccountsEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the selected contact through modContacts, passing the row's Text, the contacts list
    ''' view and the account ID from Tag; the other arguments are fixed at empty strings and zeros.
    ''' </summary>
    Private Sub cmdViewContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewContact.Click
        ' Guard repeated through this file: an account with Tag zero or Nothing gives the handler
        ' nothing to work on, so it returns without a message.
        If Me.Tag = 0 Or Me.Tag = Nothing Then
            Exit Sub
        End If

        If lvwContacts.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        modContacts.LoadContactForEdit(lvwContacts.SelectedItems(0).Text, lvwContacts, "", "", Me.Tag, 0, 0, 0)
    End Sub

    Private Sub lvwContacts_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwContacts.DoubleClick
        ' Double-click goes to the edit-contact handler, not to the view handler above.
        cmdEditContact_Click(sender, e)
    End Sub

    Private Sub cmdAddOpp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddOpp.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then
            Exit Sub
        End If

        ' intEditViewMDI = 1 makes the child an MDI child of frmMain; intEditViewMAX = 1 opens it
        ' maximized. The two settings are independent.
        If frmMain.intEditViewMDI = 1 Then
            frmSalesOppEdit.MdiParent = frmMain
        End If
        If frmMain.intEditViewMAX = 1 Then
            frmSalesOppEdit.WindowState = FormWindowState.Maximized
        End If

        ' The filter begins with a space and "and", so it is written to be appended to an existing
        ' condition and keeps the list to active opportunities. The contact ID is 0 and the
        ' account ID is Tag, so a new opportunity is tied to this account only.
        frmSalesOppEdit.objOppListView = lvwOpp
        frmSalesOppEdit.strOppEditFilter = " and oppertunities.isactive=1"
        frmSalesOppEdit.strOppEditGroupBy = ""
        frmSalesOppEdit.intOppContactID = 0
        frmSalesOppEdit.intOppAccountID = Me.Tag
        frmSalesOppEdit.Show()
        frmSalesOppEdit.Focus()
    End Sub

    Private Sub cmdEditOpp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditOpp.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then
            Exit Sub
        End If

        If lvwOpp.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        ' Uses the same active-only filter as the add handler, so the edit form works with the
        ' same set of rows that this list shows.
        modSales.LoadOppForEdit(lvwOpp.SelectedItems(0).Text, lvwOpp, "", " and oppertunities.isactive=1", 0, Me.Tag, 0)
    End Sub

    Private Sub cmdDeleteOpp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteOpp.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then
            Exit Sub
        End If

        If lvwOpp.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        ' Removes the link between the selected opportunity and this account (account ID in the
        ' third argument). The list is then rebuilt from the data source, so the row disappears
        ' only if the delete took effect.
        frmMain.Sales.DeleteOpportunityLink(lvwOpp.SelectedItems(0).Text, 0, Me.Tag, 0)
        'refresh the list of opportunities after it's been updated
        modAccounts.AccountOppListRefresh(lvwOpp, "", Me.Tag)
    End Sub

    Private Sub cmdLinkOpp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLinkOpp.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then
            Exit Sub
        End If

        If frmMain.intEditViewMDI = 1 Then
            frmSalesOppLink.MdiParent = frmMain
        End If
        If frmMain.intEditViewMAX = 1 Then
            frmSalesOppLink.WindowState = FormWindowState.Maximized
        End If

        frmSalesOppLink.objOppLinkRefreshListView = lvwOpp
        frmSalesOppLink.intAccountID = Me.Tag
        frmSalesOppLink.Show()
        frmSalesOppLink.Focus()
    End Sub

    Private Sub cmdViewOpp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewOpp.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then
            Exit Sub
        End If

        If lvwOpp.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        ' Viewing opens the same edit path as cmdEditOpp_Click, with identical arguments.
        modSales.LoadOppForEdit(lvwOpp.SelectedItems(0).Text, lvwOpp, "", " and oppertunities.isactive=1", 0, Me.Tag, 0)
    End Sub

    Private Sub lvwOpp_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwOpp.DoubleClick
        cmdEditOpp_Click(sender, e)
    End Sub

    Private Sub cmdAddProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddProduct.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then
            Exit Sub
        End If

        If frmMain.intEditViewMDI = 1 Then
            frmAccountsProductsEdit.MdiParent = frmMain
        End If
        If frmMain.intEditViewMAX = 1 Then
            frmAccountsProductsEdit.WindowState = FormWindowState.Maximized
        End If

        ' The product form receives this form's products list view and the account ID before it is
        ' shown.
        frmAccountsProductsEdit.objAccProductListView = lvwProducts
        frmAccountsProductsEdit.intAccountProdID = Me.Tag
        frmAccountsProductsEdit.Show()
        frmAccountsProductsEdit.Focus()
    End Sub

    Private Sub cmdEditProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditProduct.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then
            Exit Sub
        End If

        If lvwProducts.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        ' The account product is loaded by the selected row's Text together with the account ID
        ' from Tag.
        modAccounts.LoadAccountProductForEdit(lvwProducts.SelectedItems(0).Text, Me.Tag, lvwProducts, "")
    End Sub

    Private Sub cmdDeleteProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteProduct.Click
        If lvwProducts.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        Dim strIDs As String
        ' Only a Yes answer deletes anything. Answering No leaves the list untouched and skips the
        ' refresh.
        If MsgBox("Do you really want to delete the selected item(s)..?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete Item(s)") = MsgBoxResult.Yes Then
            If lvwProducts.SelectedItems.Count > 1 Then
                ' With several rows selected, the IDs are joined with commas. VB treats the
                ' unassigned strIDs as an empty string when concatenating, so rows with Text 4 and
                ' 9 give "4,9,".
                For intCount As Integer = 0 To lvwProducts.Items.Count - 1 Step 1
                    If lvwProducts.Items(intCount).Selected = True Then
                        strIDs = strIDs & lvwProducts.Items(intCount).Text
                        strIDs = strIDs & ","
                    End If
                Next
                ' Drops the trailing comma, turning "4,9," into "4,9". The joined list goes in the
                ' second argument with 0 in the first. A single selection instead passes its ID
                ' first and 0 second.
                strIDs = strIDs.Remove(Len(strIDs) - 1, 1)
                frmMain.Accounts.DeleteAccountProduct(0, strIDs)
            Else
                frmMain.Accounts.DeleteAccountProduct(lvwProducts.SelectedItems(0).Text, 0)
            End If

            'refresh the list of products after it's been updated
            modAccounts.AccountProductsListRefresh(lvwProducts, "", Me.Tag)
        End If
    End Sub

    Private Sub cmdViewProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewProduct.Click
        cmdEditProduct_Click(sender, e)
    End Sub

    Private Sub lvwProducts_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwProducts.DoubleClick
        cmdEditProduct_Click(sender, e)
    End Sub


    ''' <summary>
    ''' Saves the selected attachment of this account to the temporary file path.
    ''' </summary>
    Private Sub cmdAttachExtract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAttachExtract.Click
        If Me.Tag = 0 Or Me.Tag = Nothing Then
            Exit Sub
        End If

        'if no attachinfo is availabe then obviously there are no attached files. Just exit sub with no messages.
        If lvwAttach.Items.Count = 0 Then
            Exit Sub
        End If
        If lvwAttach.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        ' Table name, item ID, target path, file name (subitem 3), size (subitem 4) and the
        ' save-only flag are all assigned to the progress viewer. Only after that is its download
        ' worker started.
        frmAttachProgressViewer.strProgressTable = "customers_attach"
        frmAttachProgressViewer.intProgressItemID = lvwAttach.SelectedItems(0).Text
        frmAttachProgressViewer.strAttachPath = frmMain.strTempFilePath
        frmAttachProgressViewer.strAttachName = lvwAttach.SelectedItems(0).SubItems(3).Text
        frmAttachProgressViewer.intAttachSize = lvwAttach.SelectedItems(0).SubItems(4).Text
        frmAttachProgressViewer.intSaveOnly = 1
        ' The attachment data is fetched here, synchronously, from the same customers_attach table
        ' that the Attachments tab lists.
        frmAttachProgressViewer.dsAttach = frmMain.AdminCustom.ExtractAttachment("customers_attach", lvwAttach.SelectedItems(0).Text)
        frmAttachProgressViewer.BackgroundWorkerDownload.RunWorkerAsync()
    End Sub

    Private Sub editToolbar_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles editToolbar.ToolClick
        ' Dispatch is by the tool's Key string, so a key renamed in the designer silently falls
        ' through. Keys not listed here do nothing.
        Select Case e.Tool.Key
            Case "Close"
                cmdClose_Click(sender, e)

            Case "Save"
                cmdUpdate_Click(sender, e)
            Case "Create Opportunity"
                ' Permission item 28 must be nonzero to create an opportunity; zero exits without
                ' a message.
                If frmMain.ItemPermission(28) = 0 Then
                    Exit Sub
                End If

                If Me.Tag = 0 Or Me.Tag = Nothing Then
                    Exit Sub
                End If

                Dim intReturn As Integer = MsgBox("Create Opportunity From Account..?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Create Opportunity")
                If intReturn = MsgBoxResult.Yes Then
                    ' Builds the new opportunity from the account's visible fields plus the
                    ' current user ID and fixed flags. A result above zero counts as success; zero
                    ' or below shows the failure message and keeps the form open.
                    Dim intOppID As Integer = frmMain.Sales.AddOpp(frmMain.intCurrentUserID, txtName.Text, txtBussAddress.Text, cboCountry.Text, txtPhone.Text, txtFax.Text, txtMobile.Text, "", txtEMail.Text, "Existing Account Opportunity.", "Created from an Existing Account.", 1, 0, 0, 0, "", "", frmMain.intCurrentUserID, frmMain.intCurrentUserID, 1, 1, 0, 0, "0", "", "", 0, 0, 0, 0, txtZIPCode.Text, txtState.Text)
                    If intOppID > 0 Then
                        ' Links the new opportunity to this account by the ID just returned, with
                        ' the account ID in the third argument, as in the delete-link call above.
                        frmMain.Sales.LinkOpportunity(intOppID, 0, Me.Tag, 0)
                        MsgBox("The Opportunity has been created.", MsgBoxStyle.Information, "Create Opportunity")
                        ' The form closes only when a positive ID came back.
                        Me.Close()
                    Else
                        MsgBox("The Opportunity could not be created.", MsgBoxStyle.Critical, "Create Opportunity")
                    End If
                End If

            ' The "Spelling" key has no action of its own. Spell checks run only through the
            ' per-field keys below.
            Case "Spelling"

            Case "Send E-Mail"
                If Me.Tag = 0 Or Me.Tag = Nothing Then
                    Exit Sub
                End If
                ' The mail form gets the account ID and this account's e-mail address as its
                ' recipient.
                frmEMailSend.intMailAccountID = Me.Tag
                frmEMailSend.txtTo.Text = Me.txtEMail.Text
                frmEMailSend.Show()
            Case "Activity Report"
                If Me.Tag = 0 Or Me.Tag = Nothing Then
                    Exit Sub
                End If
                ' Both reports take only the account ID and the name currently in the text box, so
                ' an unsaved name edit still appears in the title passed.
                modAccounts.GenerateAccActivityReport(Me.Tag, txtName.Text)
            Case "Product Report"
                If Me.Tag = 0 Or Me.Tag = Nothing Then
                    Exit Sub
                End If
                modAccounts.GenerateAccProductReport(Me.Tag, txtName.Text)
            Case "Check Name"
                ' Each spell check runs on one text box through the shared checker held by
                ' frmMain.
                frmMain.spellCheck.ShowSpellCheckDialog(txtName)
            Case "Check Business Address"
                frmMain.spellCheck.ShowSpellCheckDialog(Me.txtBussAddress)
            Case "Check Shipment Address"
                frmMain.spellCheck.ShowSpellCheckDialog(Me.txtShipAddress)
            Case "Set Action Plan"
                If Me.Tag = 0 Or Me.Tag = Nothing Then
                    Exit Sub
                End If
                ' Action plans require permission item 95 to equal exactly 1. This test differs
                ' from the "equals 0 exits" form used for item 28.
                If frmMain.ItemPermission(95) = 1 Then
                    '' Set Action Plan
                    frmActionPlanGenerate.Show()
                    frmActionPlanGenerate.Focus()
                    ' The item type "Accounts", the accounts list view and the account ID are set
                    ' on the action plan form after it is already shown.
                    frmActionPlanGenerate.strItemType = "Accounts"
                    frmActionPlanGenerate.objItemsListView = Me.objAccountsListView
                    frmActionPlanGenerate.strItemListID = Me.Tag
                End If
        End Select
    End Sub

   
    Private Sub tabDetail_SelectedTabChanged(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles tabDetail.SelectedTabChanged
        ' Cases match the tab's caption text, so renaming a tab stops its list from loading. Each
        ' selection reloads the list, which keeps it current after edits made in child forms.
        Select Case e.Tab.TabPage.Tab.Text
            Case "Activities"
                If Me.Tag = 0 Or Me.Tag = Nothing Then
                    Exit Sub
                End If

                modAccounts.AccountActivitiesListRefresh(lvwActivities, Me.Tag)
            Case "Attachments"
                If Me.Tag = 0 Or Me.Tag = Nothing Then
                    Exit Sub
                End If

                'find out if this account has attachments..
                modAdminCustom.ListAttachments("customers_attach", Me.Tag, lvwAttach)
            Case "Opportunities"
                If Me.Tag = 0 Or Me.Tag = Nothing Then
                    Exit Sub
                End If

                modAccounts.AccountOppListRefresh(lvwOpp, "", Me.Tag)
            Case "Contacts"
                If Me.Tag = 0 Or Me.Tag = Nothing Then
                    Exit Sub
                End If

                modAccounts.AccountContactsListRefresh(lvwContacts, "", Me.Tag)
            Case "Products"
                If Me.Tag = 0 Or Me.Tag = Nothing Then
                    Exit Sub
                End If

                modAccounts.AccountProductsListRefresh(lvwProducts, "", Me.Tag)
            Case "Custom Fields"
                If Me.Tag = 0 Or Me.Tag = Nothing Then
                    Exit Sub
                End If
                ' Custom fields load from the account ID alone; no control is passed in.
                modAccounts.LoadAccountsCustomFieldsData(Me.Tag)
        End Select
    End Sub

End Class
