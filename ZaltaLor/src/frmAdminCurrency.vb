''' <summary>
''' Lists currencies in a details list view and lets a user holding item permission 87 add, edit,
''' activate or inactivate them. Load builds the columns and fills the list through
''' CurrencyListRefresh, and each action handler checks permission 87 again before it acts. Mouse
''' clicks and key releases on the list read the Active column of the selection to relabel the
''' shared delete button and its menu link as "Inactivate" or "Activate", and the delete handler
''' picks its action from that label. After a change the list is refilled and StatusBarUpdate
''' refreshes the item and selection counts, while the menu links and double-click reuse the button
''' handlers.
''' </summary>
Public Class frmAdminCurrency

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click

        Me.Close()

    End Sub

    Private Sub frmAdminCurrency_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Load list view with the data

        Me.BackColor = Color.White
        Me.lvwCurrency.View = View.Details
        ' A width of 0 hides the ID column, but each item's Text still holds the currency id that
        ' the edit and delete handlers read with CInt.
        Me.lvwCurrency.Columns.Add("ID", 0, HorizontalAlignment.Left)
        Me.lvwCurrency.Columns.Add("Name", 200, HorizontalAlignment.Left)
        Me.lvwCurrency.Columns.Add("Active", 80, HorizontalAlignment.Left)

        'Check permissions
        If frmMain.ItemPermission(87) = 0 Then

            ' Without permission the list is never filled, so the status bar shows zero items;
            ' only these buttons are disabled, which is why the handlers check the permission
            ' again.
            Me.cmdAdd.Enabled = False
            Me.cmdEdit.Enabled = False
            Me.cmdDelete.Enabled = False

        Else

            'populate the grid
            CurrencyListRefresh(lvwCurrency, "")

        End If

        'update currency listview statusbar
        modAdminCustom.StatusBarUpdate(lvwCurrency, lblTotalItems, lblTotalSelected)

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        'Inactivate or activate an item or items selected
        Dim tempDel As String

        ' The menu link stays enabled even when the button is disabled, so this check is what
        ' blocks the action for a user without permission.
        If frmMain.ItemPermission(87) = 0 Then
            Exit Sub
        ElseIf lvwCurrency.Items.Count = 0 Then
            Exit Sub
        ElseIf lvwCurrency.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        ' tempDel collects the selected ids as a comma-separated string for the multi-item calls.
        tempDel = vbNullString

        'check to see if we are inactivating or activating
        If cmdDelete.Text = "Inactivate" Then

            ' Anything other than the exact label "Inactivate" falls through to the Activate
            ' prompt below, so the label set by the click and key handlers decides the action.
            If MsgBox("Do you really want to inactivate the selected item(s)..?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Inactivate Item(s)") = MsgBoxResult.Yes Then

                ' A multi-selection passes id 0 with the id list, and a single selection passes
                ' its id with "0" as the list.
                If Me.lvwCurrency.SelectedItems.Count > 1 Then

                    ' Walks every item in display order and keeps the selected ones; with ids 3
                    ' and 7 selected this builds "3,7,".
                    For cnt As Integer = 0 To Me.lvwCurrency.Items.Count - 1

                        If Me.lvwCurrency.Items(cnt).Selected = True Then

                            tempDel &= lvwCurrency.Items(cnt).Text
                            tempDel &= ","

                        End If

                    Next

                    ' Drops the trailing comma, turning "3,7," into "3,7"; the Count > 1 test
                    ' above guarantees the string is not empty here.
                    tempDel = tempDel.Remove(Len(tempDel) - 1, 1)

                    'inactivate the records
                    frmMain.AdminCustom.InactivateCurrency(0, CStr(tempDel))

                Else

                    'inactivate the record
                    frmMain.AdminCustom.InactivateCurrency(CInt(lvwCurrency.SelectedItems(0).Text), CStr(0))

                End If

                'repopulate the list view
                CurrencyListRefresh(lvwCurrency, "")

            End If

        ElseIf MsgBox("Do you really want to Activate the selected item(s)..?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Activate Item(s)") = MsgBoxResult.Yes Then

            ' Same id-list building as the Inactivate branch, sent to ActivateCurrency instead.
            If Me.lvwCurrency.SelectedItems.Count > 1 Then

                For cnt As Integer = 0 To Me.lvwCurrency.Items.Count - 1

                    If Me.lvwCurrency.Items(cnt).Selected = True Then

                        tempDel &= lvwCurrency.Items(cnt).Text
                        tempDel &= ","

                    End If

                Next

                tempDel = tempDel.Remove(Len(tempDel) - 1, 1)

                'activate the records
                frmMain.AdminCustom.ActivateCurrency(0, CStr(tempDel))

            Else

                'activate the record
                frmMain.AdminCustom.ActivateCurrency(CInt(lvwCurrency.SelectedItems(0).Text), CStr(0))

            End If

            'repopulate the list view
            CurrencyListRefresh(lvwCurrency, "")

        End If

        'update currency listview statusbar
        StatusBarUpdate(lvwCurrency, lblTotalItems, lblTotalSelected)

    End Sub

    ''' <summary>
    ''' Goes through the edit handler, so the same permission and selection checks apply.
    ''' </summary>
    Private Sub lvwCurrency_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwCurrency.DoubleClick

        'Edit current currency
        cmdEdit_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Handling KeyUp keeps the button label and counts in step when the selection is changed with
    ''' the keyboard.
    ''' </summary>
    Private Sub lvwCurrency_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwCurrency.KeyUp

        'update currency listview statusbar
        If Me.lvwCurrency.Items.Count = 0 Then

            ' An empty list only needs its counts refreshed, since there is no row to read an
            ' Active value from.
            StatusBarUpdate(Me.lvwCurrency, Me.lblTotalItems, Me.lblTotalSelected)
            Exit Sub

            'check for multi selected items
        ElseIf Me.lvwCurrency.SelectedItems.Count > CInt(1) Then

            ' SubItems(2) is the Active column; the first selected item's value picks the label.
            Dim tstr As String = Me.lvwCurrency.SelectedItems(0).SubItems(2).Text

            If tstr = "Yes" Then

                cmdDelete.Text = "Inactivate"
                cmdDeleteMenu.Text = "Inactivate"

            Else

                cmdDelete.Text = "Activate"
                cmdDeleteMenu.Text = "Activate"

            End If

            ' On the first item whose Active value differs from tstr, the label is set again from
            ' tstr, so a mixed selection keeps the label taken from the first selected item.
            For cnt As Integer = 0 To Me.lvwCurrency.SelectedItems.Count - 1

                If Me.lvwCurrency.SelectedItems(cnt).SubItems(2).Text <> tstr Then

                    If tstr = "Yes" Then

                        cmdDelete.Text = "Inactivate"
                        cmdDeleteMenu.Text = "Inactivate"

                    Else

                        cmdDelete.Text = "Activate"
                        cmdDeleteMenu.Text = "Activate"

                    End If

                    Exit For
                End If
            Next

            StatusBarUpdate(Me.lvwCurrency, Me.lblTotalItems, Me.lblTotalSelected)

            'Single item selected
        Else

            'update currency listview statusbar
            StatusBarUpdate(Me.lvwCurrency, Me.lblTotalItems, Me.lblTotalSelected)

            ' Items exist but none is selected, so the counts are updated and the label is left as
            ' it was.
            If Me.lvwCurrency.SelectedItems.Count = 0 Then Exit Sub

            If Me.lvwCurrency.SelectedItems(0).SubItems(2).Text = "Yes" Then

                cmdDelete.Text = "Inactivate"
                cmdDeleteMenu.Text = "Inactivate"

            Else

                cmdDelete.Text = "Activate"
                cmdDeleteMenu.Text = "Activate"

            End If

        End If

    End Sub

    ''' <summary>
    ''' Repeats the KeyUp logic so that mouse selection gives the same labels and counts.
    ''' </summary>
    Private Sub lvwCurrency_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvwCurrency.MouseClick

        'update currency listview statusbar
        If Me.lvwCurrency.Items.Count = 0 Then

            StatusBarUpdate(Me.lvwCurrency, Me.lblTotalItems, Me.lblTotalSelected)
            Exit Sub

            'check for multi selected items
        ElseIf Me.lvwCurrency.SelectedItems.Count > CInt(1) Then

            Dim tstr As String = Me.lvwCurrency.SelectedItems(0).SubItems(2).Text

            If tstr = "Yes" Then

                cmdDelete.Text = "Inactivate"
                cmdDeleteMenu.Text = "Inactivate"

            Else

                cmdDelete.Text = "Activate"
                cmdDeleteMenu.Text = "Activate"

            End If

            For cnt As Integer = 0 To Me.lvwCurrency.SelectedItems.Count - 1

                If Me.lvwCurrency.SelectedItems(cnt).SubItems(2).Text <> tstr Then

                    If tstr = "Yes" Then

                        cmdDelete.Text = "Inactivate"
                        cmdDeleteMenu.Text = "Inactivate"

                    Else

                        cmdDelete.Text = "Activate"
                        cmdDeleteMenu.Text = "Activate"

                    End If

                    Exit For
                End If
            Next

            StatusBarUpdate(Me.lvwCurrency, Me.lblTotalItems, Me.lblTotalSelected)


            'Single item selected
        Else

            'update currency listview statusbar
            StatusBarUpdate(Me.lvwCurrency, Me.lblTotalItems, Me.lblTotalSelected)

            If Me.lvwCurrency.SelectedItems.Count = 0 Then Exit Sub

            If Me.lvwCurrency.SelectedItems(0).SubItems(2).Text = "Yes" Then

                cmdDelete.Text = "Inactivate"
                cmdDeleteMenu.Text = "Inactivate"

            Else

                cmdDelete.Text = "Activate"
                cmdDeleteMenu.Text = "Activate"

            End If

        End If

    End Sub

    Private Sub cmdEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEdit.Click

        Dim CurrencyID As Integer

        'Edit current currency
        If frmMain.ItemPermission(87) = 0 Then
            Exit Sub
        ElseIf Me.lvwCurrency.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        'pass in the id and list view name
        CurrencyID = CInt(Me.lvwCurrency.SelectedItems(0).Text)

        ' LoadCurrencyForEdit receives the id, this list view and an empty filter.
        LoadCurrencyForEdit(CurrencyID, Me.lvwCurrency, "")

        modAdminCustom.StatusBarUpdate(Me.lvwCurrency, lblTotalItems, lblTotalSelected)

    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click

        'Add a new currency

        If frmMain.ItemPermission(87) = 0 Then
            Exit Sub
        End If

        ' When intEditViewMDI is 1 the edit form opens as an MDI child of frmMain; any other value
        ' leaves it a separate window.
        If frmMain.intEditViewMDI = 1 Then
            frmAdminCurrencyEdit.MdiParent = frmMain
        End If

        'pass in the listview name
        frmAdminCurrencyEdit.objCurrencyListView = Me.lvwCurrency
        'Set currency filter
        frmAdminCurrencyEdit.strCurrencyEditFilter = ""
        ' The list view and filter are set on the edit form before Show, which lets it work with
        ' this list.
        frmAdminCurrencyEdit.Show()
        frmAdminCurrencyEdit.Focus()

    End Sub


    ''' <summary>
    ''' Repeats the permission check and fill from Load without adding columns, so a refresh does
    ''' not duplicate them.
    ''' </summary>
    Private Sub RefreshItems()

        If frmMain.ItemPermission(87) = 0 Then

            Me.cmdAdd.Enabled = False
            Me.cmdEdit.Enabled = False
            Me.cmdDelete.Enabled = False

        Else

            'populate the grid
            CurrencyListRefresh(Me.lvwCurrency, "")

        End If

        modAdminCustom.StatusBarUpdate(Me.lvwCurrency, Me.lblTotalItems, Me.lblTotalSelected)

    End Sub


    Private Sub cmdRefreshMenu_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdRefreshMenu.LinkClicked

        ' Refilling the list does not reset the delete label; a later click or key release on the
        ' list sets it again.
        RefreshItems()

    End Sub

    Private Sub cmdAddMenu_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAddMenu.LinkClicked

        cmdAdd_Click(sender, e)

    End Sub

    Private Sub cmdEditMenu_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdEditMenu.LinkClicked

        cmdEdit_Click(sender, e)

    End Sub

    Private Sub cmdDeleteMenu_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdDeleteMenu.LinkClicked

        Me.cmdDelete_Click(sender, e)

    End Sub

End Class
