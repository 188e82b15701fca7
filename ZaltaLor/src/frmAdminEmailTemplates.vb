''' <summary>
''' Lists the e-mail templates in a detail list view and lets the user add, edit, delete and refresh
''' them through buttons, matching link labels and a double-click. Every action first checks
''' frmMain.ItemPermission(33); a value of 0 disables the buttons and stops each handler. Delete and
''' edit read the template ID from each row's Text. After each action, StatusBarUpdate rewrites the
''' total and selected counts, and the list is reloaded with EMailTemplateListRefresh using an empty
''' filter.
''' </summary>
Public Class frmAdminEmailTemplates

    Private Sub frmAdminEmailTemplates_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.BackColor = Color.White
        lvwTemplates.View = View.Details

        ' ID, Subject and Body get width 0, so they are hidden but still held in each row. ID is
        ' the first column, so an item's Text is its ID, which delete and edit rely on.
        lvwTemplates.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwTemplates.Columns.Add("Name", 200, HorizontalAlignment.Left)
        lvwTemplates.Columns.Add("Description", 200, HorizontalAlignment.Left)
        lvwTemplates.Columns.Add("Subject", 0, HorizontalAlignment.Left)
        lvwTemplates.Columns.Add("Body", 0, HorizontalAlignment.Left)
        lvwTemplates.Columns.Add("Template Type", 150, HorizontalAlignment.Left)

        ' Without permission, the list is never loaded. The status bar is still updated, so it
        ' shows the empty list's counts.
        If frmMain.ItemPermission(33) = 0 Then
            cmdAdd.Enabled = False
            cmdEdit.Enabled = False
            cmdDelete.Enabled = False
        Else
            EMailTemplateListRefresh(lvwTemplates, "")
        End If
        Call StatusBarUpdate(lvwTemplates, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim I As Integer
        Dim DeleteStr As String

        If frmMain.ItemPermission(33) = 0 Then
            Exit Sub
        End If

        If lvwTemplates.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        ' Are you sure you want to delete ?
        If MsgBox("Do you really want to delete the selected item(s)..?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete Item(s)") = MsgBoxResult.Yes Then
            ' With several rows selected, their IDs are joined into one comma-separated string
            ' instead of deleting them one at a time.
            If lvwTemplates.SelectedItems.Count > 1 Then
                ' More than 1 item is selected
                For I = 0 To lvwTemplates.Items.Count - 1
                    If lvwTemplates.Items(I).Selected Then
                        DeleteStr = DeleteStr & lvwTemplates.Items(I).Text
                        DeleteStr = DeleteStr & ","
                    End If
                Next I

                ' Remove ',' from the string
                DeleteStr = DeleteStr.Remove(Len(DeleteStr) - 1, 1)
                frmMain.AdminCustom.DeleteEMailTemplate(0, DeleteStr)
            Else
                ' Only 1 item is selected
                frmMain.AdminCustom.DeleteEMailTemplate(lvwTemplates.SelectedItems(0).Text, 0)
            End If

            ' Referesh the list
            EMailTemplateListRefresh(lvwTemplates, "")
        End If
        Call StatusBarUpdate(lvwTemplates, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        If frmMain.ItemPermission(33) = 0 Then
            Exit Sub
        End If

        If lvwTemplates.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        ' Only the 1st selected item is taken into consideration
        If lvwTemplates.SelectedItems(0).Text = "" Then
            Exit Sub
        End If

        ' Edit the E-Mail template
        EMailTemplateForEdit(CInt(lvwTemplates.SelectedItems(0).Text), lvwTemplates, "")
        Call StatusBarUpdate(lvwTemplates, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click

        If frmMain.ItemPermission(33) = 0 Then
            Exit Sub
        End If

        ' When intEditViewMDI is 1, the editor opens as a child window inside frmMain.
        If frmMain.intEditViewMDI = 1 Then frmAdminEMailTemplateEdit.MdiParent = frmMain

        ' The editor is opened through its default instance with Tag 0. It receives this list view
        ' and the same empty filter this form uses for refreshes.
        frmAdminEMailTemplateEdit.Tag = 0
        frmAdminEMailTemplateEdit.objMailTemplateListView = lvwTemplates
        frmAdminEMailTemplateEdit.strMailTemplateFilter = ""
        frmAdminEMailTemplateEdit.Show()
        frmAdminEMailTemplateEdit.Focus()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Close the form
        Me.Close()
    End Sub

    Private Sub lvwTemplates_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwTemplates.DoubleClick
        cmdEdit_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Keyboard and mouse selection changes are not reflected in the counts until StatusBarUpdate
    ''' runs again here.
    ''' </summary>
    Private Sub lvwTemplates_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwTemplates.KeyUp
        Call StatusBarUpdate(lvwTemplates, lblTotalItems, lblTotalSelected)
    End Sub
    Private Sub lvwTemplates_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvwTemplates.MouseClick
        Call StatusBarUpdate(lvwTemplates, lblTotalItems, lblTotalSelected)
    End Sub

    ''' <summary>
    ''' Used by the refresh link, it applies the same permission check before reloading.
    ''' </summary>
    Private Sub RefreshItems()
        If frmMain.ItemPermission(33) = 0 Then
            Exit Sub
        End If

        ' Refresh the E-Mail Template List
        EMailTemplateListRefresh(lvwTemplates, "")
        Call StatusBarUpdate(lvwTemplates, lblTotalItems, lblTotalSelected)
    End Sub

    ''' <summary>
    ''' The link labels only forward to the button handlers, so both paths share the same permission
    ''' and selection checks.
    ''' </summary>
    Private Sub cmdAddMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAddMenu.LinkClicked
        Call cmdAdd_Click(sender, e)
    End Sub

    Private Sub cmdEditMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdEditMenu.LinkClicked
        Call cmdEdit_Click(sender, e)
    End Sub

    Private Sub cmdDeleteMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdDeleteMenu.LinkClicked
        Call cmdDelete_Click(sender, e)
    End Sub

    Private Sub cmdRefreshMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdRefreshMenu.LinkClicked
        Call RefreshItems()
    End Sub

End Class
