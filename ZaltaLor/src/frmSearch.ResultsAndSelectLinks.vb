' Lets the user act on search results and on the search field choices. Double-clicking a row in
' the results list opens that record in its editor. The double-click handler uses the caption of
' the selected options tab to decide the record type. It then checks that type's permission entry
' on the main form and sends the first selected row's text, as an integer id, to the matching
' module's load routine. Each category also has an All/None link pair that sets or clears every
' field checkbox for that category. These handlers share no state beyond the checkboxes, so they
' can run in any order.
Partial Public Class frmSearch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on each double-click in the results list, so the order of its checks matters. The
    ''' permission test runs before the selection test, which means a user without permission is
    ''' turned away even when a row is selected.
    ''' </summary>
    Private Sub lvwResults_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwResults.DoubleClick

        ' The branch is chosen by the tab caption text alone, not by the tab object. Renaming a
        ' tab caption without also updating the matching Case string makes a double-click silently
        ' do nothing, because no Case Else exists.
        Select Case Me.tabSearchOptions.SelectedTab.Text
            Case "To Do"
                ' A permission value of zero blocks opening, and any other value lets it through.
                ' Each tab reads its own index, for example 5 here and 8 for Activities.
                If My.Forms.frmMain.ItemPermission(5) = 0 Then Exit Sub
                ' A double-click can fire with nothing selected, for example on empty list space.
                ' Without this exit, reading SelectedItems(0) would throw.
                If Me.lvwResults.SelectedItems.Count = 0 Then Exit Sub
                ' The id comes from the first column text of the first selected row, and only that
                ' row opens even if several are selected. For example, row text "42" gives
                ' LoadToDoForEdit(42, ...). CInt raises an exception if the text is not numeric,
                ' so every results list filled for this tab must put the numeric id first.
                modToDo.LoadToDoForEdit(CInt(Me.lvwResults.SelectedItems(0).Text), Nothing, "", "", 0)
            Case "Activities"
                If My.Forms.frmMain.ItemPermission(8) = 0 Then Exit Sub
                If Me.lvwResults.SelectedItems.Count = 0 Then Exit Sub
                ' Activities pass the id first, followed by a longer list of empty and zero
                ' arguments than the other types. The argument count must match the signature of
                ' this module routine.
                modActivities.LoadActivityForEdit(CInt(Me.lvwResults.SelectedItems(0).Text), Nothing, "", 0, 0, 0, 0, "", 0)
            Case "Leads"
                If My.Forms.frmMain.ItemPermission(26) = 0 Then Exit Sub
                If Me.lvwResults.SelectedItems.Count = 0 Then Exit Sub
                ' Leads and Opportunities both go through the sales module but call separate
                ' loaders, with permission indices 26 and 29.
                modSales.LoadLeadForEdit(CInt(Me.lvwResults.SelectedItems(0).Text), Nothing, "", "", 0, 0)
            Case "Opportunities"
                If My.Forms.frmMain.ItemPermission(29) = 0 Then Exit Sub
                If Me.lvwResults.SelectedItems.Count = 0 Then Exit Sub
                modSales.LoadOppForEdit(CInt(Me.lvwResults.SelectedItems(0).Text), Nothing, "", "", 0, 0, 0)
            Case "Accounts"
                If My.Forms.frmMain.ItemPermission(11) = 0 Then Exit Sub
                If Me.lvwResults.SelectedItems.Count = 0 Then Exit Sub
                modAccounts.LoadAccountForEdit(CInt(Me.lvwResults.SelectedItems(0).Text), Nothing, "", "", 0, 0)
            Case "Contacts"
                If My.Forms.frmMain.ItemPermission(15) = 0 Then Exit Sub
                If Me.lvwResults.SelectedItems.Count = 0 Then Exit Sub
                ' Contacts use permission index 15 and pass four trailing zeros after the two
                ' empty strings.
                modContacts.LoadContactForEdit(CInt(Me.lvwResults.SelectedItems(0).Text), Nothing, "", "", 0, 0, 0, 0)
            Case "Products"
                If My.Forms.frmMain.ItemPermission(23) = 0 Then Exit Sub
                If Me.lvwResults.SelectedItems.Count = 0 Then Exit Sub
                modProducts.LoadProductForEdit(CInt(Me.lvwResults.SelectedItems(0).Text), Nothing, "", "")
            Case "Support Cases"
                If My.Forms.frmMain.ItemPermission(19) = 0 Then Exit Sub
                If Me.lvwResults.SelectedItems.Count = 0 Then Exit Sub
                ' Support cases put a zero between the two empty strings, unlike the Products and
                ' KB calls.
                modCustomerServices.LoadSupportCaseForEdit(CInt(Me.lvwResults.SelectedItems(0).Text), Nothing, "", 0, "")
            Case "KB"
                If My.Forms.frmMain.ItemPermission(71) = 0 Then Exit Sub
                If Me.lvwResults.SelectedItems.Count = 0 Then Exit Sub
                modKB.LoadKBForEdit(CInt(Me.lvwResults.SelectedItems(0).Text), Nothing, "", "")
            Case "Users"
                If My.Forms.frmMain.ItemPermission(2) = 0 Then Exit Sub
                If Me.lvwResults.SelectedItems.Count = 0 Then Exit Sub
                ' Users follow the same shape as Products and KB: an id, Nothing, and two empty
                ' strings.
                modUsers.LoadUserForEdit(CInt(Me.lvwResults.SelectedItems(0).Text), Nothing, "", "")
        End Select

    End Sub

    ''' <summary>
    ''' Ticks all three To Do search fields. lblToDoNone clears exactly the same three, so a field
    ''' added to this tab must be added to both handlers.
    ''' </summary>
    Private Sub lblToDoAll_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblToDoAll.LinkClicked
        Me.chkTODODesc.Checked = True
        Me.chkTODOImportance.Checked = True
        Me.chkTODOSummary.Checked = True
    End Sub

    Private Sub lblToDoNone_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblToDoNone.LinkClicked
        Me.chkTODODesc.Checked = False
        Me.chkTODOImportance.Checked = False
        Me.chkTODOSummary.Checked = False
    End Sub

    ''' <summary>
    ''' Ticks the three Activities search fields: description, reference and type.
    ''' </summary>
    Private Sub lblActAll_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblActAll.LinkClicked
        Me.chkACTDesc.Checked = True
        Me.chkACTRef.Checked = True
        Me.chkACTType.Checked = True
    End Sub

    Private Sub lblActNone_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblActNone.LinkClicked
        Me.chkACTDesc.Checked = False
        Me.chkACTRef.Checked = False
        Me.chkACTType.Checked = False
    End Sub

    ''' <summary>
    ''' Ticks all eight Lead search fields. Its partner below must list the same checkboxes to keep
    ''' All and None symmetric.
    ''' </summary>
    Private Sub lblLEADAll_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblLEADAll.LinkClicked
        Me.chkLEADContact.Checked = True
        Me.chkLEADCountry.Checked = True
        Me.chkLEADEMail.Checked = True
        Me.chkLEADName.Checked = True
        Me.chkLEADNotes.Checked = True
        Me.chkLEADAddress.Checked = True
        Me.chkLEADZip.Checked = True
        Me.chkLEADState.Checked = True
    End Sub

    Private Sub lblLEADNone_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblLEADNone.LinkClicked
        Me.chkLEADContact.Checked = False
        Me.chkLEADCountry.Checked = False
        Me.chkLEADEMail.Checked = False
        Me.chkLEADName.Checked = False
        Me.chkLEADNotes.Checked = False
        Me.chkLEADAddress.Checked = False
        Me.chkLEADZip.Checked = False
        Me.chkLEADState.Checked = False
    End Sub

    ''' <summary>
    ''' Opportunities mirror the Lead field set, plus a status checkbox, for nine in total.
    ''' </summary>
    Private Sub lblOppAll_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblOppAll.LinkClicked
        Me.chkOPPContact.Checked = True
        Me.chkOPPCountry.Checked = True
        Me.chkOPPEMail.Checked = True
        Me.chkOPPName.Checked = True
        Me.chkOPPNotes.Checked = True
        Me.chkOPPStatus.Checked = True
        Me.chkOPPAddress.Checked = True
        Me.chkOPPZip.Checked = True
        Me.chkOPPState.Checked = True
    End Sub

    ''' <summary>
    ''' Clears the same nine Opportunity checkboxes that lblOppAll sets.
    ''' </summary>
    Private Sub lblOppNone_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblOppNone.LinkClicked
        Me.chkOPPContact.Checked = False
        Me.chkOPPCountry.Checked = False
        Me.chkOPPEMail.Checked = False
        Me.chkOPPName.Checked = False
        Me.chkOPPNotes.Checked = False
        Me.chkOPPStatus.Checked = False
        Me.chkOPPAddress.Checked = False
        Me.chkOPPZip.Checked = False
        Me.chkOPPState.Checked = False
    End Sub

    ''' <summary>
    ''' Accounts have the largest set at twelve checkboxes, including separate shipping address and
    ''' shipping zip fields.
    ''' </summary>
    Private Sub lblAccAll_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblAccAll.LinkClicked
        Me.chkACCBussArea.Checked = True
        Me.chkACCCat.Checked = True
        Me.chkACCCountry.Checked = True
        Me.chkACCEMail.Checked = True
        Me.chkACCName.Checked = True
        Me.chkACCProducts.Checked = True
        Me.chkACCTown.Checked = True
        Me.chkACCAddress.Checked = True
        Me.chkACCZip.Checked = True
        Me.chkACCShipAddress.Checked = True
        Me.chkACCShipZip.Checked = True
        Me.chkACCBussState.Checked = True
    End Sub

    ''' <summary>
    ''' Clears all twelve Account checkboxes in the same order as lblAccAll.
    ''' </summary>
    Private Sub lblAccNone_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblAccNone.LinkClicked
        Me.chkACCBussArea.Checked = False
        Me.chkACCCat.Checked = False
        Me.chkACCCountry.Checked = False
        Me.chkACCEMail.Checked = False
        Me.chkACCName.Checked = False
        Me.chkACCProducts.Checked = False
        Me.chkACCTown.Checked = False
        Me.chkACCAddress.Checked = False
        Me.chkACCZip.Checked = False
        Me.chkACCShipAddress.Checked = False
        Me.chkACCShipZip.Checked = False
        Me.chkACCBussState.Checked = False
    End Sub

    ''' <summary>
    ''' Contacts search by separate first and last name checkboxes rather than a single name
    ''' checkbox.
    ''' </summary>
    Private Sub lblConAll_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblConAll.LinkClicked
        Me.chkCONAccount.Checked = True
        Me.chkCONEMail.Checked = True
        Me.chkCONFirstname.Checked = True
        Me.chkCONLastname.Checked = True
        Me.chkCONNotes.Checked = True
        Me.chkCONAddress.Checked = True
        Me.chkCONZip.Checked = True
        Me.chkCONState.Checked = True
    End Sub

    Private Sub lblConNone_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblConNone.LinkClicked
        Me.chkCONAccount.Checked = False
        Me.chkCONEMail.Checked = False
        Me.chkCONFirstname.Checked = False
        Me.chkCONLastname.Checked = False
        Me.chkCONNotes.Checked = False
        Me.chkCONAddress.Checked = False
        Me.chkCONZip.Checked = False
        Me.chkCONState.Checked = False
    End Sub

    ''' <summary>
    ''' Ticks the five Product fields, including the URL field.
    ''' </summary>
    Private Sub lblProAll_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblProAll.LinkClicked
        Me.chkPROCompany.Checked = True
        Me.chkPRODesc.Checked = True
        Me.chkPROName.Checked = True
        Me.chkPRONotes.Checked = True
        Me.chkPROurl.Checked = True
    End Sub

    Private Sub lblProNone_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblProNone.LinkClicked
        Me.chkPROCompany.Checked = False
        Me.chkPRODesc.Checked = False
        Me.chkPROName.Checked = False
        Me.chkPRONotes.Checked = False
        Me.chkPROurl.Checked = False
    End Sub

    ''' <summary>
    ''' Ticks the five Support Case fields, including the work field.
    ''' </summary>
    Private Sub lblCaseAll_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblCaseAll.LinkClicked
        Me.chkSCdesc.Checked = True
        Me.chkSCProduct.Checked = True
        Me.chkSCStatus.Checked = True
        Me.chkSCSummary.Checked = True
        Me.chkSCwork.Checked = True
    End Sub

    Private Sub lblCaseNone_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblCaseNone.LinkClicked
        Me.chkSCdesc.Checked = False
        Me.chkSCProduct.Checked = False
        Me.chkSCStatus.Checked = False
        Me.chkSCSummary.Checked = False
        Me.chkSCwork.Checked = False
    End Sub

    ''' <summary>
    ''' Ticks the five KB fields: description, number, product, title and URL.
    ''' </summary>
    Private Sub lblKBAll_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblKBAll.LinkClicked
        Me.chkKBdesc.Checked = True
        Me.chkKBNumber.Checked = True
        Me.chkKBProduct.Checked = True
        Me.chkKBTitle.Checked = True
        Me.chkKBurl.Checked = True
    End Sub

    Private Sub lblKBNone_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblKBNone.LinkClicked
        Me.chkKBdesc.Checked = False
        Me.chkKBNumber.Checked = False
        Me.chkKBProduct.Checked = False
        Me.chkKBTitle.Checked = False
        Me.chkKBurl.Checked = False
    End Sub

    ''' <summary>
    ''' Ticks the four User fields, covering the username as well as the email and name fields.
    ''' </summary>
    Private Sub lblUserAll_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblUserAll.LinkClicked
        Me.chkUSREMail.Checked = True
        Me.chkUSRFirstname.Checked = True
        Me.chkUSRLastname.Checked = True
        Me.chkUSRusername.Checked = True
    End Sub

    ''' <summary>
    ''' Clears the same four User checkboxes, which leaves every User search field off.
    ''' </summary>
    Private Sub lblUserNone_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblUserNone.LinkClicked
        Me.chkUSREMail.Checked = False
        Me.chkUSRFirstname.Checked = False
        Me.chkUSRLastname.Checked = False
        Me.chkUSRusername.Checked = False
    End Sub

End Class
