' Prepares the account edit form when it opens and handles its Close button. The Load handler
' colours the form and builds the column headings for the five list views. It then fills the
' country, category and assignee drop-downs, loads the custom fields and disables the buttons that
' the user's permissions rule out. Last, it applies the defaults held on frmMain, so each
' drop-down is filled before a value is picked in it. Closing asks whether to save, then either
' runs the update handler or closes the form without saving.
Partial Public Class frmAccountsEdit
    Inherits System.Windows.Forms.Form

    Private WithEvents lblStatus As Infragistics.Win.Misc.UltraLabel

    Private Sub frmAccountsEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The form and its fill panel get the same Office 2007 tab colour, so the panel blends
        ' into the form.
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        Me.frmAccountsEdit_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark

        'load details
        LoadAttachHeading()
        LoadActivitiesHeading()
        LoadOppHeading()
        LoadContactsHeading()
        LoadProductsHeading()

        ' The three drop-downs are filled here, before the default values are set further down.
        ListCountries(cboCountry)

        ListAccountsCategories(cboCategory)
        ListUsernames(cboAssign)

        ' The current user's ID is passed as text, so a user with ID 12 selects the entry whose
        ' value is "12".
        cboAssign.SelectedValue = frmMain.intCurrentUserID.ToString

        LoadAccountsCustomFields()

        ' An ItemPermission entry of 0 disables the buttons it guards, and any other value leaves
        ' them as designed. Products use entries 22 (add), 23 (edit and view) and 75 (delete).
        If frmMain.ItemPermission(22) = 0 Then
            cmdAddProduct.Enabled = False
        End If

        If frmMain.ItemPermission(23) = 0 Then
            cmdEditProduct.Enabled = False
            cmdViewProduct.Enabled = False
        End If

        If frmMain.ItemPermission(75) = 0 Then
            cmdDeleteProduct.Enabled = False
        End If

        ' Contacts use entries 14 (add), 15 (edit and view) and 74, which covers both linking and
        ' deleting.
        If frmMain.ItemPermission(14) = 0 Then
            cmdAddContact.Enabled = False
        End If

        If frmMain.ItemPermission(15) = 0 Then
            cmdEditContact.Enabled = False
            cmdViewContact.Enabled = False
        End If

        If frmMain.ItemPermission(74) = 0 Then
            cmdLinkContact.Enabled = False
            cmdDeleteContact.Enabled = False
        End If

        ' Opportunities follow the contacts pattern with entries 28, 29 and 77, where 77 also
        ' pairs link with delete.
        If frmMain.ItemPermission(28) = 0 Then
            cmdAddOpp.Enabled = False
        End If

        If frmMain.ItemPermission(29) = 0 Then
            cmdEditOpp.Enabled = False
            cmdViewOpp.Enabled = False
        End If

        If frmMain.ItemPermission(77) = 0 Then
            cmdLinkOpp.Enabled = False
            cmdDeleteOpp.Enabled = False
        End If

        ' For activities, linking is tied to the add permission (7) instead of the delete
        ' permission (9).
        If frmMain.ItemPermission(7) = 0 Then
            cmdAddAct.Enabled = False
            cmdLinkAct.Enabled = False
        End If

        If frmMain.ItemPermission(8) = 0 Then
            cmdEditAct.Enabled = False
            cmdViewAct.Enabled = False
        End If

        If frmMain.ItemPermission(9) = 0 Then
            cmdDeleteAct.Enabled = False
        End If

        ' Only a stored value of exactly 1 checks the box, so 0 or any other number leaves it
        ' unchecked.
        If frmMain.intDEFACCActive = 1 Then
            chkActive.Checked = True
        Else
            chkActive.Checked = False
        End If

        If frmMain.intDEFACCPartner = 1 Then
            chkPartner.Checked = True
        Else
            chkPartner.Checked = False
        End If

        ' The default country is set through Text, so it is matched against the displayed name and
        ' not a key.
        cboCountry.Text = frmMain.strDEFACCCountry

        ' The default category goes in as text, like the assignee above.
        cboCategory.SelectedValue = frmMain.intDEFACCCatID.ToString


    End Sub

    ''' <summary>
    ''' The columns are added to any that already exist, so calling this a second time would
    ''' duplicate them. Here it runs once, from the Load handler.
    ''' </summary>
    Private Sub LoadProductsHeading()

        Me.lvwProducts.View = View.Details

        ' The zero-width first column hides the record ID while still keeping it in the first cell
        ' of each row. The other lists use the same layout.
        Me.lvwProducts.Columns.Add("ID", 0, HorizontalAlignment.Left)
        Me.lvwProducts.Columns.Add("Product", 200, HorizontalAlignment.Left)
        Me.lvwProducts.Columns.Add("Product Item", 200, HorizontalAlignment.Left)
        Me.lvwProducts.Columns.Add("Date Purchased", 150, HorizontalAlignment.Left)
        Me.lvwProducts.Columns.Add("Date Expire", 150, HorizontalAlignment.Left)
        Me.lvwProducts.Columns.Add("Quote Number", 150, HorizontalAlignment.Left)
        Me.lvwProducts.Columns.Add("Serial Number", 150, HorizontalAlignment.Left)
        Me.lvwProducts.Columns.Add("Sales Price", 150, HorizontalAlignment.Left)
        Me.lvwProducts.Columns.Add("Date Created", 150, HorizontalAlignment.Left)

    End Sub

    Private Sub LoadContactsHeading()

        Me.lvwContacts.View = View.Details

        Me.lvwContacts.Columns.Add("ID", 0, HorizontalAlignment.Left)
        Me.lvwContacts.Columns.Add("Account", 200, HorizontalAlignment.Left)
        Me.lvwContacts.Columns.Add("Title", 50, HorizontalAlignment.Left)
        Me.lvwContacts.Columns.Add("First Name", 150, HorizontalAlignment.Left)
        Me.lvwContacts.Columns.Add("Last Name", 150, HorizontalAlignment.Left)
        Me.lvwContacts.Columns.Add("Phone", 150, HorizontalAlignment.Left)
        Me.lvwContacts.Columns.Add("E-Mail", 200, HorizontalAlignment.Left)
        Me.lvwContacts.Columns.Add("Date Created", 150, HorizontalAlignment.Left)

    End Sub

    Private Sub LoadOppHeading()

        Me.lvwOpp.View = View.Details

        Me.lvwOpp.Columns.Add("ID", 0, HorizontalAlignment.Left)
        Me.lvwOpp.Columns.Add("Status", 150, HorizontalAlignment.Left)
        Me.lvwOpp.Columns.Add("Name", 150, HorizontalAlignment.Left)
        Me.lvwOpp.Columns.Add("Assigned To", 150, HorizontalAlignment.Left)
        Me.lvwOpp.Columns.Add("Value", 100, HorizontalAlignment.Left)
        Me.lvwOpp.Columns.Add("Ranking", 80, HorizontalAlignment.Left)
        Me.lvwOpp.Columns.Add("% Close", 80, HorizontalAlignment.Left)
        Me.lvwOpp.Columns.Add("E-Mail", 200, HorizontalAlignment.Left)
        Me.lvwOpp.Columns.Add("Country", 100, HorizontalAlignment.Left)
        Me.lvwOpp.Columns.Add("Date Created", 100, HorizontalAlignment.Left)

    End Sub

    Private Sub LoadActivitiesHeading()

        Me.lvwActivities.View = View.Details

        Me.lvwActivities.Columns.Add("ID", 0, HorizontalAlignment.Left)
        Me.lvwActivities.Columns.Add("Type", 150, HorizontalAlignment.Left)
        Me.lvwActivities.Columns.Add("Reference", 150, HorizontalAlignment.Left)
        Me.lvwActivities.Columns.Add("Description", 400, HorizontalAlignment.Left)
        Me.lvwActivities.Columns.Add("Due Date", 100, HorizontalAlignment.Left)
        Me.lvwActivities.Columns.Add("Completed", 80, HorizontalAlignment.Left)
        Me.lvwActivities.Columns.Add("Assigned To", 80, HorizontalAlignment.Left)
        Me.lvwActivities.Columns.Add("Date Created", 100, HorizontalAlignment.Left)

    End Sub

    Private Sub LoadAttachHeading()

        Me.lvwAttach.View = View.Details

        Me.lvwAttach.Columns.Add("ID", 0, HorizontalAlignment.Left)
        Me.lvwAttach.Columns.Add("Description", 150, HorizontalAlignment.Left)
        Me.lvwAttach.Columns.Add("Category", 120, HorizontalAlignment.Left)
        Me.lvwAttach.Columns.Add("File Name", 150, HorizontalAlignment.Left)
        Me.lvwAttach.Columns.Add("File Size", 100, HorizontalAlignment.Left)

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click

        ' 36 is Yes/No buttons (4) plus the question icon (32), and 6 is the Yes result. Yes hands
        ' the same sender and arguments to the update handler, while No closes the form and
        ' discards any edits.
        If MsgBox("Would you like to save any changes?", 36, "Save Changes") = 6 Then

            cmdUpdate_Click(sender, e)

        Else

            Me.Close()

        End If

    End Sub


End Class
