Public Class frmAdminCountries
    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmAdminCountries_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Color.White

        lvwCountries.View = View.Details
        ' The ID column has zero width, so users never see it, but each item's Text holds the
        ' country ID that the edit, activate and inactivate calls read.
        lvwCountries.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwCountries.Columns.Add("Name", 200, HorizontalAlignment.Left)
        lvwCountries.Columns.Add("Active", 80, HorizontalAlignment.Left)

        ' When permission 86 is zero, the list is never filled and the buttons are disabled. The
        ' handlers below check the permission again because the side-panel links stay enabled.
        If frmMain.ItemPermission(86) = 0 Then
            cmdAdd.Enabled = False
            cmdEdit.Enabled = False
            cmdDelete.Enabled = False
        Else
            CountriesListRefresh(lvwCountries, "")
        End If

        StatusBarUpdate(lvwCountries, lblTotalItems, lblTotalSelected)

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If frmMain.ItemPermission(86) = 0 Then Exit Sub

        'Check Listview.Count
        If lvwCountries.Items.Count = 0 Then
            'There are no items
            Exit Sub
        End If

        'Check Listview Selected Count
        If lvwCountries.SelectedItems.Count = 0 Then
            'There are no items to Inactivate
            Exit Sub
        End If

        ' The action is chosen only by this button's text, which the KeyUp and MouseClick handlers
        ' set from the selection. The link label's text plays no part, so the two texts must be
        ' changed together.
        If cmdDelete.Text = "Inactivate" Then
            'Check with User
            If MsgBox("Do you really want to inactivate the selected item(s)..?", _
            MsgBoxStyle.Question + MsgBoxStyle.YesNo, _
            "Inactivate Item(s)") = MsgBoxResult.Yes Then
                'Inactivate
                If lvwCountries.SelectedItems.Count > 1 Then
                    'Multiple Items are selected
                    Dim strItem As String = ""
                    ' The selected items are walked in list order and their IDs are joined with
                    ' commas, e.g. IDs 3, 7 and 12 give "3,7,12".
                    Dim i As Integer = 0

                    ' Because more than one item is selected here, at least one ID and comma are
                    ' appended, so removing the last character never runs on an empty string.
                    For i = 0 To lvwCountries.Items.Count - 1
                        If lvwCountries.Items(i).Selected = True Then
                            strItem = strItem & lvwCountries.Items(i).Text
                            strItem = strItem & ","
                        End If
                    Next

                    'Trim off the last comma.
                    strItem = strItem.Remove(Len(strItem) - 1, 1)

                    'Inactivate items
                    frmMain.AdminCustom.InactivateCountry(0, strItem)
                Else
                    'One Item is selected
                    frmMain.AdminCustom.InactivateCountry(lvwCountries.SelectedItems(0).Text, 0)
                End If
                'Refresh list
                CountriesListRefresh(lvwCountries, "")
            End If

        Else
            'Check with User
            If MsgBox("Do you really want to Activate the selected item(s)..?", _
            MsgBoxStyle.Question + MsgBoxStyle.YesNo, _
            "Activate Item(s)") = MsgBoxResult.Yes Then
                'Activate
                If lvwCountries.SelectedItems.Count > 1 Then
                    'Multiple Items are selected
                    Dim strItem As String = ""
                    ' This mirrors the inactivate branch. For a single item the ID goes in the
                    ' first argument with 0 in the second, and for a list it is the other way
                    ' round.
                    Dim i As Integer = 0

                    For i = 0 To lvwCountries.Items.Count - 1
                        If lvwCountries.Items(i).Selected = True Then
                            strItem = strItem & lvwCountries.Items(i).Text
                            strItem = strItem & ","
                        End If
                    Next

                    'Trim off the last comma.
                    strItem = strItem.Remove(Len(strItem) - 1, 1)

                    'Activate items
                    frmMain.AdminCustom.ActivateCountry(0, strItem)
                Else
                    'One Item is selected
                    frmMain.AdminCustom.ActivateCountry(lvwCountries.SelectedItems(0).Text, 0)
                End If
                'Refresh list
                CountriesListRefresh(lvwCountries, "")
            End If
        End If

        'Refresh Statusbar
        StatusBarUpdate(lvwCountries, lblTotalItems, lblTotalSelected)
    End Sub

    ''' <summary>
    ''' Double-click goes through the edit handler so the permission and selection checks still
    ''' apply.
    ''' </summary>
    Private Sub lvwCountries_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwCountries.DoubleClick
        cmdEdit_Click(sender, e)
    End Sub

    ''' <summary>
    ''' This keeps the Inactivate/Activate text in step with a selection changed from the keyboard.
    ''' Any change here must also be made in MouseClick, which repeats this logic.
    ''' </summary>
    Private Sub lvwCountries_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwCountries.KeyUp
        'Inactivate Button
        'Check Listview.Count
        If lvwCountries.Items.Count = 0 Then
            'There are no items
            StatusBarUpdate(lvwCountries, lblTotalItems, lblTotalSelected)
            Exit Sub
        End If

        'Check Listview.SelectedItems.Count
        If lvwCountries.SelectedItems.Count > 1 Then
            'Multiple items (More Than 1) are selected
            Dim strActive As String

            'Use the first selected items active status
            strActive = lvwCountries.SelectedItems.Item(0).SubItems(2).Text

            'Set inactivate button's text
            If strActive = "Yes" Then
                ' With a mixed selection, the text follows the first selected item's status.
                cmdDelete.Text = "Inactivate"
                'Also set the context menu item's text
                cmdDeleteMenu.Text = "Inactivate"
            Else
                cmdDelete.Text = "Activate"
                'Also set the context menu item's text
                cmdDeleteMenu.Text = "Activate"
            End If

            'Then check other items
            Dim i As Integer = 0
            For i = 0 To lvwCountries.SelectedItems.Count - 1
                If lvwCountries.SelectedItems(i).SubItems(2).Text <> strActive Then
                    'different active status found
                    If strActive = "Yes" Then
                        cmdDelete.Text = "Inactivate"
                        'Also set the context menu item's text
                        cmdDeleteMenu.Text = "Inactivate"
                    Else
                        cmdDelete.Text = "Activate"
                        'Also set the context menu item's text
                        cmdDeleteMenu.Text = "Activate"
                    End If
                    Exit For
                End If
            Next i
            'Refresh Statusbar if required
            StatusBarUpdate(lvwCountries, lblTotalItems, lblTotalSelected)
        Else
            'One Item is selected
            'Set Inactivate buttons text according to the active property of selected item
            'Refresh Statusbar if required
            StatusBarUpdate(lvwCountries, lblTotalItems, lblTotalSelected)
            ' The status bar is updated before this exit so the selected count drops to zero when
            ' the selection is cleared.
            If lvwCountries.SelectedItems.Count = 0 Then Exit Sub
            ' Only the exact text "Yes" counts as active. Any other value offers Activate.
            If lvwCountries.SelectedItems.Item(0).SubItems(2).Text = "Yes" Then
                cmdDelete.Text = "Inactivate"
                'Also set the context menu item's text
                cmdDeleteMenu.Text = "Inactivate"
            Else
                cmdDelete.Text = "Activate"
                'Also set the context menu item's text
                cmdDeleteMenu.Text = "Activate"
            End If
        End If
    End Sub

    ''' <summary>
    ''' This repeats the KeyUp logic for selections made with the mouse. Keep the two in step.
    ''' </summary>
    Private Sub lvwCountries_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvwCountries.MouseClick
        'Inactivate Button
        'Check Listview.Count
        If lvwCountries.Items.Count = 0 Then
            'There are no items
            StatusBarUpdate(lvwCountries, lblTotalItems, lblTotalSelected)
            Exit Sub
        End If

        'Check Listview.SelectedItems.Count
        If lvwCountries.SelectedItems.Count > 1 Then
            'Multiple items (More Than 1) are selected
            Dim strActive As String

            'Use the first selected items active status
            strActive = lvwCountries.SelectedItems.Item(0).SubItems(2).Text

            'Set inactivate button's text
            If strActive = "Yes" Then
                cmdDelete.Text = "Inactivate"
                'Also set the context menu item's text
                cmdDeleteMenu.Text = "Inactivate"
            Else
                cmdDelete.Text = "Activate"
                'Also set the context menu item's text
                cmdDeleteMenu.Text = "Activate"
            End If

            'Then check other items
            Dim i As Integer = 0
            For i = 0 To lvwCountries.SelectedItems.Count - 1
                If lvwCountries.SelectedItems(i).SubItems(2).Text <> strActive Then
                    'different active status found
                    If strActive = "Yes" Then
                        cmdDelete.Text = "Inactivate"
                        'Also set the context menu item's text
                        cmdDeleteMenu.Text = "Inactivate"
                    Else
                        cmdDelete.Text = "Activate"
                        'Also set the context menu item's text
                        cmdDeleteMenu.Text = "Activate"
                    End If
                    Exit For
                End If
            Next i
            'Refresh Statusbar if required
            StatusBarUpdate(lvwCountries, lblTotalItems, lblTotalSelected)
        Else
            'One Item is selected
            'Set Inactivate buttons text according to the active property of selected item
            'Refresh Statusbar if required
            StatusBarUpdate(lvwCountries, lblTotalItems, lblTotalSelected)
            If lvwCountries.SelectedItems.Count = 0 Then Exit Sub
            If lvwCountries.SelectedItems.Item(0).SubItems(2).Text = "Yes" Then
                cmdDelete.Text = "Inactivate"
                'Also set the context menu item's text
                cmdDeleteMenu.Text = "Inactivate"
            Else
                cmdDelete.Text = "Activate"
                'Also set the context menu item's text
                cmdDeleteMenu.Text = "Activate"
            End If
        End If
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        If frmMain.ItemPermission(86) = 0 Then Exit Sub

        ' Only the first selected item is edited. CInt fails if the hidden ID column holds
        ' non-numeric text.
        If lvwCountries.SelectedItems.Count = 0 Then Exit Sub

        'Load countries for edit.
        LoadCountryForEdit(CInt(lvwCountries.SelectedItems.Item(0).Text), lvwCountries, "")
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If frmMain.ItemPermission(86) = 0 Then Exit Sub

        ' When frmMain.intEditViewMDI is 1, the shared edit form opens as an MDI child of frmMain.
        ' Otherwise it opens as a separate window.
        If frmMain.intEditViewMDI = 1 Then
            'Show New edit form as an Mdi Child
            frmAdminCountriesEdit.MdiParent = frmMain
        End If

        'Tell form which ListView is being used.
        frmAdminCountriesEdit.objCountriesListView = lvwCountries

        'Show edit form for new entry.
        frmAdminCountriesEdit.strCountriesEditFilter = ""
        frmAdminCountriesEdit.Show()
        frmAdminCountriesEdit.Focus()
    End Sub

    ''' <summary>
    ''' This repeats the load logic without adding columns, so it can run any number of times.
    ''' </summary>
    Private Sub RefreshItems()
        If frmMain.ItemPermission(86) = 0 Then
            cmdAdd.Enabled = False
            cmdEdit.Enabled = False
            cmdDelete.Enabled = False
        Else
            CountriesListRefresh(lvwCountries, "")
        End If
        StatusBarUpdate(lvwCountries, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub cmdRefreshMenu_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdRefreshMenu.LinkClicked
        RefreshItems()
    End Sub

    Private Sub cmdAddMenu_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAddMenu.LinkClicked
        cmdAdd_Click(sender, e)
    End Sub

    Private Sub cmdEditMenu_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdEditMenu.LinkClicked
        cmdEdit_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The designer hides the buttons, so these side-panel links are the visible way to run each
    ''' action.
    ''' </summary>
    Private Sub cmdDeleteMenu_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdDeleteMenu.LinkClicked
        cmdDelete_Click(sender, e)
    End Sub
End Class
