''' <summary>
''' Connects the user data layer reached through frmMain.Users with the Windows Forms controls. Each
''' routine asks that layer for a DataSet, walks the rows of one named table, and copies column
''' values into a combo box, list view, edit form or frmMain's settings fields. GetUserOptions loads
''' a user's preferences into frmMain's shared fields, and the edit-loading routines read
''' frmMain.intEditViewMDI and intEditViewMAX to decide how their forms open, so those options shape
''' later dialogs. The list refreshes share one pattern: clear the list, drop the sorter, hide it
''' and suspend painting, add one item per row, then restore it. Forms are used through their
''' default instances, so each call fills the single shared form.
''' </summary>
Module modUsers

    ''' <summary>
    ''' Fills a combo box with the usernames the data layer returns for an empty filter, after a
    ''' blank first entry. The box is bound to a new table rather than given items directly, so
    ''' SelectedValue yields the user id.
    ''' </summary>
    Public Sub ListUsernames(ByVal cboBox As ComboBox)

        Dim objRow As DataRow
        Dim objDataSet As DataSet
        Dim objXRow As DataRow
        ' Columns added by name alone default to String, so every id here is stored as text,
        ' including the "0" of the blank row.
        Dim objTable As New DataTable

        objTable.Columns.Add("id")
        objTable.Columns.Add("value")

        objDataSet = frmMain.Users.ListUserNames("")

        cboBox.Items.Clear()
        cboBox.Visible = False

        ' The blank row is added first so it sits at index 0 and stands for no user chosen; if no
        ' users come back, the box holds only this row.
        objRow = objTable.NewRow

        objRow("id") = 0
        objRow("value") = " "

        objTable.Rows.Add(objRow)

        ' Each source row must carry "id" and "usernames" columns, and rows keep the order the
        ' data layer returns them in.
        For Each objXRow In objDataSet.Tables("usernames").Rows
            objRow = objTable.NewRow

            objRow("id") = objXRow("id").ToString
            objRow("value") = objXRow("usernames").ToString

            objTable.Rows.Add(objRow)
        Next

        ' The box stays hidden until DataSource, DisplayMember and ValueMember are all set, so a
        ' half-built list is never shown.
        cboBox.DataSource = objTable
        cboBox.DisplayMember = "value"
        cboBox.ValueMember = "id"
        cboBox.Visible = True

        objDataSet = Nothing
        objTable = Nothing
        objRow = Nothing

    End Sub

    ''' <summary>
    ''' Copies one user's stored preferences into frmMain's shared fields, which other code reads as
    ''' defaults. Each row overwrites the fields in turn, so with several rows the last one wins;
    ''' with no rows nothing changes, not even intCurrentUserID.
    ''' </summary>
    Public Sub GetUserOptions(ByVal intUserID As Integer)

        Dim objDataSet As DataSet
        Dim objRow As DataRow

        objDataSet = frmMain.Users.ListUserOptions(intUserID)

        For Each objRow In objDataSet.Tables("useroptions").Rows
            'build settings variable for interface
            With objRow
                frmMain.intCurrentUserID = intUserID
                frmMain.strTempFilePath = .Item("tempdirpath").ToString
                frmMain.intTempFilePathFlush = CInt(.Item("flushtempdir").ToString)
                frmMain.strFirstForm = .Item("firstformtoshow").ToString
                ' For the list-view flags only presence matters: any non-empty text, even "0",
                ' sets the flag to 1, and an empty column leaves the current value.
                If .Item("listviewmdi").ToString > "" Then frmMain.intListViewMDI = 1
                If .Item("editviewmdi").ToString > "" Then frmMain.intEditViewMDI = 0
                If .Item("listviewmax").ToString > "" Then frmMain.intListViewMAX = 1
                If .Item("editviewmax").ToString > "" Then frmMain.intEditViewMAX = 0
                ' From here each column is applied only when it is non-empty, so a blank database
                ' value keeps frmMain's earlier default. Numeric columns pass through CInt, so a
                ' stored "1" becomes 1, and non-numeric text raises an exception that leaves the
                ' remaining fields unassigned.
                If .Item("send_mail").ToString > "" Then frmMain.intDEFSendMail = CInt(.Item("send_mail").ToString)
                If .Item("customer_active").ToString > "" Then frmMain.intDEFACCActive = CInt(.Item("customer_active").ToString)
                If .Item("customer_partner").ToString > "" Then frmMain.intDEFACCPartner = CInt(.Item("customer_partner").ToString)
                If .Item("customer_country").ToString > "" Then frmMain.strDEFACCCountry = .Item("customer_country").ToString
                If .Item("customer_cat").ToString > "" Then frmMain.intDEFACCCatID = CInt(.Item("customer_cat").ToString)
                If .Item("contacts_active").ToString > "" Then frmMain.intDEFCONActive = CInt(.Item("contacts_active").ToString)
                If .Item("calendar_view").ToString > "" Then frmMain.strDEFCALView = .Item("calendar_view").ToString
                If .Item("activities_private").ToString > "" Then frmMain.intDEFACTPrivate = CInt(.Item("activities_private").ToString)
                If .Item("activities_type").ToString > "" Then frmMain.intDEFACTTypeID = CInt(.Item("activities_type").ToString)
                If .Item("todo_public").ToString > "" Then frmMain.intDEFTODOPublic = CInt(.Item("todo_public").ToString)
                If .Item("todo_completed").ToString > "" Then frmMain.intDEFTODOCompleted = CInt(.Item("todo_completed").ToString)
                If .Item("leads_active").ToString > "" Then frmMain.intDEFLEDActive = CInt(.Item("leads_active").ToString)
                If .Item("leads_country").ToString > "" Then frmMain.strDEFLEDCountry = .Item("leads_country").ToString
                If .Item("opps_active").ToString > "" Then frmMain.intDEFOPPActive = CInt(.Item("opps_active").ToString)
                If .Item("opps_country").ToString > "" Then frmMain.strDEFOPPCountry = .Item("opps_country").ToString
                If .Item("reports_public").ToString > "" Then frmMain.intDEFREPPublic = CInt(.Item("reports_public").ToString)

                ' Sets Infragistics' shared Office 2007 colour scheme, which applies across the
                ' application rather than to one form. Any text other than the three listed names,
                ' including an empty value, gives Blue.
                Select Case .Item("skin_type").ToString
                    Case Is = "Blue" : Infragistics.Win.Office2007ColorTable.ColorScheme = Infragistics.Win.Office2007ColorScheme.Blue
                    Case Is = "Black" : Infragistics.Win.Office2007ColorTable.ColorScheme = Infragistics.Win.Office2007ColorScheme.Black
                    Case Is = "Silver" : Infragistics.Win.Office2007ColorTable.ColorScheme = Infragistics.Win.Office2007ColorScheme.Silver
                    Case Else : Infragistics.Win.Office2007ColorTable.ColorScheme = Infragistics.Win.Office2007ColorScheme.Blue
                End Select
            End With
        Next

        objRow = Nothing
        objDataSet = Nothing

    End Sub

    ''' <summary>
    ''' Opens the user options dialog and fills its controls from the stored options of one user.
    ''' The dialog is shown before the data is read, and its placement follows frmMain's edit-view
    ''' flags.
    ''' </summary>
    Public Sub LoadUsersOptionsForEdit(ByVal intUserID As Integer)

        'build dialog
        If frmMain.intEditViewMDI = 1 Then frmAdminUserOptions.MdiParent = frmMain
        ' The window state is set before Show so the dialog opens maximised; any flag value other
        ' than 1 keeps the designer's state.
        If frmMain.intEditViewMAX = 1 Then frmAdminUserOptions.WindowState = FormWindowState.Maximized

        frmAdminUserOptions.Show()
        frmAdminUserOptions.Focus()

        Dim objDataSet As DataSet
        Dim objRow As DataRow

        objDataSet = frmMain.Users.ListUserOptions(intUserID)

        ' Each row writes every control, so with several rows the last row's values remain; with
        ' no rows the dialog shows whatever its controls already held.
        For Each objRow In objDataSet.Tables("useroptions").Rows
            ' The Try covers one row at a time: if a step throws, the message is shown, every
            ' control after that step keeps its earlier value, and any later rows are still tried.
            Try
                'get data here
                frmAdminUserOptions.Tag = intUserID
                ' Tag holds the Integer user id on the dialog and is set before the fields, so it
                ' is in place even if a later step throws.
                frmAdminUserOptions.cboDefaultPage.Text = objRow.Item("firstformtoshow").ToString                                                  'starting form name
                frmAdminUserOptions.txtAttachPath.Text = objRow.Item("tempdirpath").ToString                                                       'temp folder path
                ' Flag columns must read exactly "1" to tick their box; "0", empty or any other
                ' text clears it.
                If objRow.Item("flushtempdir").ToString = "1" Then frmAdminUserOptions.chkAttachFlush.Checked = True Else frmAdminUserOptions.chkAttachFlush.Checked = False 'temp folder flushing
                ' send_mail picks between two option buttons: "1" checks the Outlook one, and any
                ' other value checks the other.
                If objRow.Item("send_mail").ToString = "1" Then frmAdminUserOptions.optSENDOutlook.Checked = True Else frmAdminUserOptions.optSENDJaldetiaServer.Checked = True 'email options
                If objRow.Item("customer_active").ToString = "1" Then frmAdminUserOptions.chkACCActive.Checked = True Else frmAdminUserOptions.chkACCActive.Checked = False 'default account active
                If objRow.Item("customer_partner").ToString = "1" Then frmAdminUserOptions.chkACCPartner.Checked = True Else frmAdminUserOptions.chkACCPartner.Checked = False 'default account partners
                frmAdminUserOptions.cboACCCountry.Text = objRow.Item("customer_country").ToString                                                  'default account country
                ' Category and activity type are set through SelectedValue, so the stored text is
                ' matched against the combo's value member rather than its displayed text.
                frmAdminUserOptions.cboACCCategory.SelectedValue = objRow.Item("customer_cat").ToString                                                       'default account category
                If objRow.Item("contacts_active").ToString = "1" Then frmAdminUserOptions.chkCONActive.Checked = True Else frmAdminUserOptions.chkCONActive.Checked = False 'default contact active
                frmAdminUserOptions.cboCALView.Text = objRow.Item("calendar_view").ToString                                                        'default calendar view
                If objRow.Item("activities_private").ToString = "1" Then frmAdminUserOptions.chkACTPrivate.Checked = True Else frmAdminUserOptions.chkACTPrivate.Checked = False 'default activity private
                frmAdminUserOptions.cboACTType.SelectedValue = objRow.Item("activities_type").ToString                                                            'default activity type
                If objRow.Item("todo_public").ToString = "1" Then frmAdminUserOptions.chkTODOPublic.Checked = True Else frmAdminUserOptions.chkTODOPublic.Checked = False 'default todo public
                If objRow.Item("todo_completed").ToString = "1" Then frmAdminUserOptions.chkTODOCompleted.Checked = True Else frmAdminUserOptions.chkTODOCompleted.Checked = False 'default todo completed
                If objRow.Item("leads_active").ToString = "1" Then frmAdminUserOptions.chkLEADActive.Checked = True Else frmAdminUserOptions.chkLEADActive.Checked = False 'default lead active
                frmAdminUserOptions.cboLEADCountry.Text = objRow.Item("leads_country").ToString                                                    'default lead country
                If objRow.Item("opps_active").ToString = "1" Then frmAdminUserOptions.chkOPPActive.Checked = True Else frmAdminUserOptions.chkOPPActive.Checked = False 'default opportunity active
                frmAdminUserOptions.cboOPPCountry.Text = objRow.Item("opps_country").ToString                                                      'default opportunity country
                If objRow.Item("reports_public").ToString = "1" Then frmAdminUserOptions.chkREPPublic.Checked = True Else frmAdminUserOptions.chkREPPublic.Checked = False 'default report public
                frmAdminUserOptions.cboDefaultSkin.Text = objRow.Item("skin_type").ToString                                                        'default skin
            Catch ex As Exception
                'tell the user the options could not be fully loaded
                MsgBox(ex.Message)
            End Try
        Next

        objRow = Nothing
        objDataSet = Nothing

    End Sub
    ''' <summary>
    ''' Reloads a list view with the users matching strFilter. Each item's text is the id, and its
    ''' subitems are username, first name, last name, email, active as Yes or No, and creation date,
    ''' in that order.
    ''' </summary>
    Public Sub UsersListRefresh(ByVal objListView As ListView, ByVal strFilter As String)

        Dim objDataSet As DataSet
        Dim objRow As DataRow
        Dim objListViewItem As ListViewItem

        objDataSet = frmMain.Users.ListUsers(strFilter)

        'declare object
        objListView.Items.Clear()
        ' Removing the sorter stops each Add from re-sorting the list; any sort order a caller had
        ' set is lost here.
        objListView.ListViewItemSorter = Nothing

        ' BeginUpdate and hiding the control suspend painting while items are added; both are
        ' undone at the end with EndUpdate and Visible = True.
        objListView.BeginUpdate()
        objListView.Visible = False

        For Each objRow In objDataSet.Tables("users").Rows
            'build the list view
            With objRow
                objListViewItem = objListView.Items.Add(.Item("id").ToString)
                objListViewItem.SubItems.Add(.Item("usernames").ToString)
                objListViewItem.SubItems.Add(.Item("firstname").ToString)
                objListViewItem.SubItems.Add(.Item("lastname").ToString)
                objListViewItem.SubItems.Add(.Item("email").ToString)

                ' The isactive text is compared with the number 1, so it is converted to a number
                ' first: "1" gives Yes and "0" gives No.
                If .Item("isactive").ToString = 1 Then
                    objListViewItem.SubItems.Add("Yes")
                Else
                    objListViewItem.SubItems.Add("No")
                End If

                If .Item("datecreated").ToString = "" Then
                    objListViewItem.SubItems.Add(.Item("datecreated").ToString)
                Else
                    objListViewItem.SubItems.Add(.Item("datecreated").ToString)
                End If
            End With
        Next

        objListView.EndUpdate()
        objListView.Visible = True

        objDataSet = Nothing
        objRow = Nothing

    End Sub
    ''' <summary>
    ''' Follows UsersListRefresh step for step but lists only members of intGroupID, read from the
    ''' "usersgroup" table, so both produce the same subitem order.
    ''' </summary>
    Public Sub UsersInGroupListRefresh(ByVal objListView As ListView, ByVal intGroupID As Integer, ByVal strFilter As String)

        Dim objDataSet As DataSet
        Dim objRow As DataRow
        Dim objListViewItem As ListViewItem

        objDataSet = frmMain.Users.ListUsersInGroup(intGroupID, strFilter)

        'declare object
        objListView.Items.Clear()
        objListView.ListViewItemSorter = Nothing

        objListView.BeginUpdate()
        objListView.Visible = False

        For Each objRow In objDataSet.Tables("usersgroup").Rows
            'build the list view
            With objRow
                objListViewItem = objListView.Items.Add(.Item("id").ToString)
                objListViewItem.SubItems.Add(.Item("usernames").ToString)
                objListViewItem.SubItems.Add(.Item("firstname").ToString)
                objListViewItem.SubItems.Add(.Item("lastname").ToString)
                objListViewItem.SubItems.Add(.Item("email").ToString)

                If .Item("isactive").ToString = 1 Then
                    objListViewItem.SubItems.Add("Yes")
                Else
                    objListViewItem.SubItems.Add("No")
                End If

                If .Item("datecreated").ToString = "" Then
                    objListViewItem.SubItems.Add(.Item("datecreated").ToString)
                Else
                    objListViewItem.SubItems.Add(.Item("datecreated").ToString)
                End If
            End With
        Next

        objListView.EndUpdate()
        objListView.Visible = True

        objDataSet = Nothing
        objRow = Nothing

    End Sub
    ''' <summary>
    ''' Opens the user edit form, hands it the calling list view, filter and grouping string, then
    ''' fills its fields from the "user" table for intUserID.
    ''' </summary>
    Public Sub LoadUserForEdit(ByVal intUserID As Integer, ByVal objListView As ListView, ByVal strGroupBy As String, ByVal strFilter As String)
        'build dialog
        If frmMain.intEditViewMDI = 1 Then frmUsersEdit.MdiParent = frmMain
        If frmMain.intEditViewMAX = 1 Then frmUsersEdit.WindowState = FormWindowState.Maximized

        frmUsersEdit.Show()
        frmUsersEdit.Focus()

        ' The list view is passed by reference, so the form holds the caller's own control, not a
        ' copy.
        frmUsersEdit.objUsersListView = objListView
        frmUsersEdit.strUsersEditFilter = strFilter
        frmUsersEdit.strUsersEditGroupBy = strGroupBy

        Dim objDataSet As DataSet
        Dim objRow As DataRow

        objDataSet = frmMain.Users.GetUserForEdit(intUserID)

        ' Each row overwrites every field, so with several rows the last one shows; with none the
        ' fields are left as they were.
        For Each objRow In objDataSet.Tables("user").Rows
            'get data here
            frmUsersEdit.Tag = objRow.Item("id").ToString
            frmUsersEdit.txtFirstName.Text = objRow.Item("firstname").ToString
            frmUsersEdit.txtLastName.Text = objRow.Item("lastname").ToString
            frmUsersEdit.txtUsername.Text = objRow.Item("usernames").ToString

            If objRow.Item("isactive").ToString = 1 Then
                frmUsersEdit.chkActive.Checked = True
            Else
                frmUsersEdit.chkActive.Checked = False
            End If

            frmUsersEdit.txtPhone.Text = objRow.Item("phone").ToString
            frmUsersEdit.txtMobile.Text = objRow.Item("mobile").ToString
            frmUsersEdit.txtEMail.Text = objRow.Item("email").ToString
            ' The stored password is run through frmMain.Common.Decrypt and placed in both
            ' password boxes, so the two start out equal.
            frmUsersEdit.txtPassword.Text = frmMain.Common.Decrypt(objRow.Item("passwords").ToString)
            frmUsersEdit.txtConfirmPassword.Text = frmMain.Common.Decrypt(objRow.Item("passwords").ToString)
            frmUsersEdit.txtCompany.Text = objRow.Item("company").ToString
            frmUsersEdit.txtAddress.Text = objRow.Item("address").ToString
            frmUsersEdit.txtNotes.Text = objRow.Item("notes").ToString
            frmUsersEdit.txtZIPCode.Text = objRow.Item("zipcode").ToString
            frmUsersEdit.txtState.Text = objRow.Item("state").ToString
        Next

        objDataSet = Nothing
        objRow = Nothing

    End Sub
    ''' <summary>
    ''' The id passed in goes to GetUserGroupForEdit, and the row read back carries groupname and
    ''' description, so it selects a group record; the form is shown and handed the list context the
    ''' same way as the user edit form.
    ''' </summary>
    Public Sub LoadUserGroupForEdit(ByVal intUserID As Integer, ByVal objListView As ListView, ByVal strGroupBy As String, ByVal strFilter As String)
        'build dialog
        If frmMain.intEditViewMDI = 1 Then frmUserGroupEdit.MdiParent = frmMain
        If frmMain.intEditViewMAX = 1 Then frmUserGroupEdit.WindowState = FormWindowState.Maximized

        frmUserGroupEdit.Show()
        frmUserGroupEdit.Focus()

        frmUserGroupEdit.objGroupsListView = objListView
        frmUserGroupEdit.strGroupsEditFilter = strFilter
        frmUserGroupEdit.strGroupsEditGroupBy = strGroupBy

        Dim objDataSet As DataSet
        Dim objRow As DataRow

        objDataSet = frmMain.Users.GetUserGroupForEdit(intUserID)

        For Each objRow In objDataSet.Tables("usergroup").Rows
            'get data here
            frmUserGroupEdit.Tag = objRow.Item("id").ToString
            frmUserGroupEdit.txtName.Text = objRow.Item("groupname").ToString
            frmUserGroupEdit.txtDescription.Text = objRow.Item("description").ToString

            ' Only an isactive of 1 ticks the box; the last row returned decides the final state.
            If objRow.Item("isactive").ToString = 1 Then
                frmUserGroupEdit.chkActive.Checked = True
            Else
                frmUserGroupEdit.chkActive.Checked = False
            End If
        Next

        objDataSet = Nothing
        objRow = Nothing

    End Sub
    ''' <summary>
    ''' Lists the groups matching strFilter with id, name, description and a Yes or No active
    ''' column, using the same hide, fill and restore steps as the user lists.
    ''' </summary>
    Public Sub UserGroupListRefresh(ByVal objListView As ListView, ByVal strFilter As String)

        Dim objDataSet As DataSet
        Dim objRow As DataRow
        Dim objListViewItem As ListViewItem

        objDataSet = frmMain.Users.ListUserGroups(strFilter)

        'declare object
        objListView.Items.Clear()
        objListView.ListViewItemSorter = Nothing

        objListView.BeginUpdate()
        objListView.Visible = False

        For Each objRow In objDataSet.Tables("usergroups").Rows
            'build the list view
            With objRow
                objListViewItem = objListView.Items.Add(.Item("id").ToString)
                objListViewItem.SubItems.Add(.Item("groupname").ToString)
                objListViewItem.SubItems.Add(.Item("description").ToString)

                If .Item("isactive").ToString = 1 Then
                    objListViewItem.SubItems.Add("Yes")
                Else
                    objListViewItem.SubItems.Add("No")
                End If

            End With
        Next

        objListView.EndUpdate()
        objListView.Visible = True

        objDataSet = Nothing
        objRow = Nothing

    End Sub

    ''' <summary>
    ''' Lists security categories: each item's text is the id, and one subitem holds the category
    ''' name.
    ''' </summary>
    Public Sub UsersGroupCatListRefresh(ByVal objListView As ListView, ByVal strFilter As String)

        Dim objDataSet As DataSet
        Dim objRow As DataRow
        Dim objListViewItem As ListViewItem

        objDataSet = frmMain.Users.ListSecurityCategories(strFilter)

        'declare object
        objListView.Items.Clear()
        objListView.ListViewItemSorter = Nothing

        objListView.BeginUpdate()
        objListView.Visible = False

        For Each objRow In objDataSet.Tables("securitycat").Rows
            'build the list view
            With objRow
                objListViewItem = objListView.Items.Add(.Item("id").ToString)
                objListViewItem.SubItems.Add(.Item("categoryname").ToString)
            End With
        Next

        objListView.EndUpdate()
        objListView.Visible = True

        objDataSet = Nothing
        objRow = Nothing

    End Sub

    ''' <summary>
    ''' Lists the items of one security category and then, when a group is given, ticks each item
    ''' that group holds permission for.
    ''' </summary>
    Public Sub UsersGroupCatItemListRefresh(ByVal objListView As ListView, ByVal intCatID As Integer, ByVal intGroupID As Integer, ByVal strFilter As String)

        Dim objDataSet As DataSet
        Dim objRow As DataRow
        Dim objListViewItem As ListViewItem
        Dim objSecDataSet As DataSet
        Dim objSecRow As DataRow
        Dim intX As Integer

        objDataSet = frmMain.Users.ListSecurityCategoriesItems(intCatID, strFilter)

        'declare object
        objListView.Items.Clear()
        objListView.ListViewItemSorter = Nothing

        objListView.BeginUpdate()
        objListView.Visible = False

        For Each objRow In objDataSet.Tables("securitycatitem").Rows
            'build the list view
            With objRow
                ' Unlike the other lists, the item text here is the item name: the id goes in
                ' subitem 1 and the category id in subitem 2. The permission pass below matches on
                ' subitem 1.
                objListViewItem = objListView.Items.Add(.Item("itemname").ToString)
                objListViewItem.SubItems.Add(.Item("id").ToString)
                objListViewItem.SubItems.Add(.Item("catid").ToString)
            End With
        Next

        ' A group id of 0 asks for the item list only; this early exit still ends the update and
        ' shows the control, otherwise the list would stay hidden and unpainted.
        If intGroupID = 0 Then
            objListView.EndUpdate()
            objListView.Visible = True
            objDataSet = Nothing
            objRow = Nothing
            Exit Sub
        End If

        ' Permissions are fetched for the category and group pair, from a "securitycatitemper"
        ' table whose rows carry "itemid" and "itempermission".
        objSecDataSet = frmMain.Users.ListSecurityCategoriesItemsPermissions(intCatID, intGroupID)

        ' Every list item is compared with every permission row, so the work grows as items times
        ' rows; for example, 20 items and 20 rows make 400 comparisons.
        For intX = 0 To objListView.Items.Count - 1
            For Each objSecRow In objSecDataSet.Tables("securitycatitemper").Rows
                If objListView.Items(intX).SubItems(1).Text = objSecRow.Item("itemid").ToString Then
                    ' Only a permission of 1 ticks an item, and nothing unticks one; this is sound
                    ' because every item was just created unchecked, and if several rows share an
                    ' item id, any one of them holding 1 is enough.
                    If objSecRow.Item("itempermission").ToString = 1 Then objListView.Items(intX).Checked = True
                End If
            Next
        Next

        objListView.EndUpdate()
        objListView.Visible = True

        objDataSet = Nothing
        objRow = Nothing

    End Sub

    ''' <summary>
    ''' Returns the username for the given user from the same "user" table the edit form reads. It
    ''' returns an empty string when no row comes back, and with several rows it returns the last
    ''' row's name.
    ''' </summary>
    Public Function ReturnUsername(ByVal intUserID As Integer) As String

        Dim strUser As String = ""
        Dim objDataSet As DataSet
        Dim objRow As DataRow

        objDataSet = frmMain.Users.GetUserForEdit(intUserID)

        For Each objRow In objDataSet.Tables("user").Rows
            'get data here
            strUser = objRow.Item("usernames").ToString
        Next

        objDataSet = Nothing
        objRow = Nothing

        Return strUser

    End Function

End Module
