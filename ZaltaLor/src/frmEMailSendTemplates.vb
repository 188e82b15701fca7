' Lets the user pick a stored e-mail template and copy its subject and body into the compose form,
' frmEMailSend, and also add, edit and delete templates. cboFilter_SelectedValueChanged fills the
' list view through modAdminCustom, using a userid filter built from the combo text. The button,
' double-click and toolbar handlers all read from that list. The same list view and a filter are
' handed on to frmAdminEMailTemplateEdit. Public templates are those with userid 0, and changes to
' them need frmMain.ItemPermission(33) to be nonzero.
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinToolbars
Imports System.Data.SqlClient

Public Class frmEMailSendTemplates
    Private Sub frmEMailSendTemplates_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.BackColor = Office2007ColorTable.Colors.TabSelectedGradientDark
        Me.frmEMailSendTemplates_Fill_Panel.BackColor = Office2007ColorTable.Colors.TabSelectedGradientDark
        Me.lvwTemplates.View = View.Details
        ' The ID, Description, Subject and Body columns have width 0, so they stay hidden but
        ' still hold the data that the select, edit and delete handlers read by sub-item index.
        Me.lvwTemplates.Columns.Add("ID", 0, HorizontalAlignment.Left)
        Me.lvwTemplates.Columns.Add("Name", 250, HorizontalAlignment.Left)
        Me.lvwTemplates.Columns.Add("Description", 0, HorizontalAlignment.Left)
        Me.lvwTemplates.Columns.Add("Subject", 0, HorizontalAlignment.Left)
        Me.lvwTemplates.Columns.Add("Body", 0, HorizontalAlignment.Left)
        Me.lvwTemplates.Columns.Add("Template Type", 150, HorizontalAlignment.Left)
        Me.cboFilter.Text = "My Templates"
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        If Me.lvwTemplates.Items.Count = 0 Then Exit Sub
        If Me.lvwTemplates.SelectedItems.Count = 0 Then Exit Sub
        ' Sub-item 3 holds the subject and sub-item 4 holds the body, matching the column order
        ' set up in Load.
        frmEMailSend.txtSubject.Text = Me.lvwTemplates.SelectedItems(0).SubItems(3).Text
        frmEMailSend.txtBody.Text = Me.lvwTemplates.SelectedItems(0).SubItems(4).Text
        Me.Close()
    End Sub
    Private Sub lvwTemplates_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwTemplates.DoubleClick
        cmdSelect_Click(sender, e)
    End Sub
    Private Sub lvwTemplates_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwTemplates.ColumnClick
        Dim blnSwap As Boolean = False
        Dim objSortClass As New modCommon.SortClass()
        Try
            objSortClass.column = e.Column
            ' The sort type comes only from the first row's text in the clicked column: numeric
            ' gives 3, a date gives 2, and anything else gives 1. On an empty list Items(0)
            ' throws, and the empty Catch leaves the order unchanged.
            If IsNumeric(Me.lvwTemplates.Items(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                objSortClass.SortType = 3
            ElseIf IsDate(Me.lvwTemplates.Items(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                objSortClass.SortType = 2
            Else
                objSortClass.SortType = 1
            End If
            ' A second click on the same column sets AltSort and resets mIntSelectedCol to -1, so
            ' a third click sorts the plain way again.
            If mIntSelectedCol = e.Column Then
                objSortClass.AltSort = True
                mIntSelectedCol = -1
            Else
                mIntSelectedCol = e.Column
            End If
            Me.lvwTemplates.ListViewItemSorter = objSortClass
        Catch
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cboFilter_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFilter.SelectedValueChanged
        Select Case Me.cboFilter.Text
            Case "My Templates"
                ' For user 7 this gives " Where userid=7". The Case Else branch gives " Where
                ' userid=7 or userid=0", which lists both own and public templates.
                modAdminCustom.EMailTemplateListRefresh(Me.lvwTemplates, " Where userid=" & frmMain.intCurrentUserID)
            Case "Public Templates"
                modAdminCustom.EMailTemplateListRefresh(Me.lvwTemplates, " Where userid=0")
            Case Else
                modAdminCustom.EMailTemplateListRefresh(Me.lvwTemplates, " Where userid=" & frmMain.intCurrentUserID & " or userid=0")
        End Select
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' With "My Templates" selected no permission check is made; any other filter counts as
        ' touching public templates. The MDI parent is set only in that branch.
        If Me.cboFilter.Text = "My Templates" Then
        Else
            If frmMain.ItemPermission(33) = 0 Then
                MsgBox("You do not have security access to add public templates.", MsgBoxStyle.Information, "DorvoTor")
                Exit Sub
            End If
            If frmMain.intEditViewMDI = 1 Then frmAdminEMailTemplateEdit.MdiParent = frmMain
        End If
        frmAdminEMailTemplateEdit.Tag = 0
        ' The edit form receives this list view and a filter for the current user's own templates,
        ' whatever the combo currently shows.
        frmAdminEMailTemplateEdit.objMailTemplateListView = Me.lvwTemplates
        frmAdminEMailTemplateEdit.strMailTemplateFilter = " Where userid=" & frmMain.intCurrentUserID
        frmAdminEMailTemplateEdit.Show()
        frmAdminEMailTemplateEdit.Focus()
        ' The template owner is preselected after Show, and the combo is locked for users without
        ' permission 33.
        frmAdminEMailTemplateEdit.cboTemplateUser.SelectedValue = frmMain.intCurrentUserID.ToString
        If frmMain.ItemPermission(33) = 0 Then
            frmAdminEMailTemplateEdit.cboTemplateUser.Enabled = False
        End If
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        If Me.cboFilter.Text = "My Templates" Then
        Else
            If frmMain.ItemPermission(33) = 0 Then
                MsgBox("You do not have security access to edit public templates.", MsgBoxStyle.Information, "DorvoTor")
                Exit Sub
            End If
        End If
        If Me.lvwTemplates.SelectedItems.Count = 0 Then Exit Sub
        ' Column 0 holds the template ID. An empty ID stops the edit before EMailTemplateForEdit
        ' is called.
        If Me.lvwTemplates.SelectedItems(0).Text = "" Then Exit Sub
        modAdminCustom.EMailTemplateForEdit(Me.lvwTemplates.SelectedItems(0).Text, Me.lvwTemplates, " Where userid=" & frmMain.intCurrentUserID)
        If frmMain.ItemPermission(33) = 0 Then
            frmAdminEMailTemplateEdit.cboTemplateUser.Enabled = False
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If Me.cboFilter.Text = "My Templates" Then
        Else
            If frmMain.ItemPermission(33) = 0 Then
                MsgBox("You do not have security access to delete public templates.", MsgBoxStyle.Information, "DorvoTor")
                Exit Sub
            End If
        End If
        If Me.lvwTemplates.SelectedItems.Count = 0 Then Exit Sub

        If MsgBox("Do you really want to delete the selected item(s)..?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Delete Item(s)") = MsgBoxResult.Yes Then
            Dim i As Integer
            Dim strItem As String
            ' For more than one selected row, the IDs are joined with commas. For example, IDs 4
            ' and 9 build "4,9," and the Remove call trims it to "4,9". This list goes in the
            ' second argument, with 0 in the first. A single row instead passes its ID first and 0
            ' second.
            If Me.lvwTemplates.SelectedItems.Count > 1 Then
                For i = 0 To Me.lvwTemplates.Items.Count - 1
                    If Me.lvwTemplates.Items(i).Selected = True Then
                        strItem = strItem & Me.lvwTemplates.Items(i).Text
                        strItem = strItem & ","
                    End If
                Next
                strItem = strItem.Remove(Len(strItem) - 1, 1)
                frmMain.AdminCustom.DeleteEMailTemplate(0, strItem)
            Else
                frmMain.AdminCustom.DeleteEMailTemplate(Me.lvwTemplates.SelectedItems(0).Text, 0)
            End If
            ' Reloads with the filter the combo shows.
            Me.cboFilter_SelectedValueChanged(sender, e)
        End If
    End Sub

    Private Sub editToolbar_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles editToolbar.ToolClick
        ' Only the "Close" and "Select Template" tool keys do anything; they reuse the button
        ' handlers, and other keys are ignored.
        Select Case e.Tool.Key
            Case "Close"
                Me.cmdClose_Click(sender, e)
            Case "Select Template"
                Me.cmdSelect_Click(sender, e)
        End Select
    End Sub
End Class
