' Shows the user's Outlook folders in a tree and the items of the chosen folder in a list,
' previews the selected item, and lets the user start new case, lead, contact, account or activity
' records prefilled from that preview. Load enables the link buttons by permission, then fills the
' tree only when Outlook initializes. Selecting a node loads its items and subfolders, and
' clicking or key navigation in the list fills the preview controls. The Add methods read only
' those preview controls. lblFrom.Tag holds the value copied into email fields, and every Add
' method exits while it is empty. The list's second column (SubItems(1)) carries the item
' identifier used for preview, open, drag-move and single contact import.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports Infragistics.Win.UltraWinToolTip

Public Class frmOutlookIntegration
    ''' <summary>
    ''' Created with the form, this one instance serves every handler, so all Outlook calls go
    ''' through the same object that InitializeOutlook set up in Load.
    ''' </summary>
    Private modOutlook As New modOutlookIntegration

    Private Sub frmOutlookIntegration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Color.White
        ' The header label takes its gradient and text colours from the Office 2007 Outlook
        ' navigation pane colour table.
        lblHeader.Appearance.BackColor = Infragistics.Win.Office2007ColorTable.Colors.OutlookNavPaneGroupHeaderGradientLight
        lblHeader.Appearance.BackColor2 = Infragistics.Win.Office2007ColorTable.Colors.OutlookNavPaneCurrentGroupHeaderGradientDark
        lblHeader.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        lblHeader.Appearance.ForeColor = Infragistics.Win.Office2007ColorTable.Colors.OutlookNavPaneCurrentGroupHeaderForecolor
        lblHeader.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        lblHeader.Appearance.FontData.SizeInPoints = 13
        lblHeader.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle

        ' Mail headings are loaded before any Outlook check, so the list has its columns even when
        ' Outlook is never initialized.
        modOutlook.LoadOutlookHeadings("Mail", lvwItems)
        ' Each link button is enabled only when its permission slot equals exactly 1, and any
        ' other value disables it. The Add methods they call check a second slot before opening a
        ' form.
        If frmMain.ItemPermission(51) = 1 Then
            cmdAddCase.Enabled = True
        Else
            cmdAddCase.Enabled = False
        End If
        If frmMain.ItemPermission(52) = 1 Then
            cmdAddLead.Enabled = True
        Else
            cmdAddLead.Enabled = False
        End If
        If frmMain.ItemPermission(53) = 1 Then
            cmdAddContact.Enabled = True
        Else
            cmdAddContact.Enabled = False
        End If
        If frmMain.ItemPermission(54) = 1 Then
            cmdAddAccount.Enabled = True
        Else
            cmdAddAccount.Enabled = False
        End If
        If frmMain.ItemPermission(55) = 1 Then
            cmdAddActivity.Enabled = True
        Else
            cmdAddActivity.Enabled = False
        End If
        ' The tree is filled only when slot 17 is 1 and InitializeOutlook returns True; otherwise
        ' it stays empty and handlers that test Nodes.Count exit at once.
        If frmMain.ItemPermission(17) = 1 Then
            If modOutlook.InitializeOutlook() = True Then
                modOutlook.ListOutlookMailFolders(tvwTreeview)
            End If
        End If
    End Sub

    Private Sub tvwTreeview_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvwTreeview.AfterSelect
        If tvwTreeview.Nodes.Count = 0 Then Exit Sub
        ' The node Tag is the folder identifier handed to modOutlook, so nodes without one are
        ' ignored.
        If tvwTreeview.SelectedNode.Tag = Nothing Or tvwTreeview.SelectedNode.Tag = "" Then Exit Sub
        ' The preview pane is collapsed for these three exact node texts and shown for every other
        ' folder.
        If tvwTreeview.SelectedNode.Text = "Calendar" Or tvwTreeview.SelectedNode.Text = "Contacts" Or tvwTreeview.SelectedNode.Text = "Tasks" Then
            SplitContainer1.Panel2Collapsed = True
        Else
            SplitContainer1.Panel2Collapsed = False
        End If
        ' The preview is cleared before reloading so fields from the old folder don't linger.
        ' Resetting lblFrom.Tag to "" also makes the Add methods exit until a new item is
        ' previewed.
        lblSubject.Text = ""
        lblFrom.Text = ""
        lblFrom.Tag = ""
        lblStatus.Text = ""
        lblTo.Text = "To:"
        lblcc.Text = "Cc:"
        txtBody.Text = ""
        ' The item list is filled first, then the selected node's subfolders are added; both calls
        ' report on the same progress bar.
        modOutlook.LoadFolderInfo(tvwTreeview.SelectedNode.Tag, lvwItems, pbMailProgress)
        modOutlook.LoadOutlookMailSubFolders(tvwTreeview.SelectedNode.Tag, tvwTreeview, tvwTreeview.SelectedNode, pbMailProgress)
    End Sub

    Private Sub lvwItems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwItems.Click
        lblSubject.Text = ""
        lblFrom.Text = ""
        lblFrom.Tag = ""
        lblStatus.Text = ""
        lblTo.Text = "To:"
        lblcc.Text = "Cc:"
        txtBody.Text = ""
        ' The clearing above runs before this check, so deselecting leaves an empty preview rather
        ' than the last item.
        If lvwItems.SelectedItems.Count = 0 Then Exit Sub
        ' The identifier in the second column selects the item, and PreviewOutlookItem writes into
        ' the passed controls, including lblFrom.Tag.
        modOutlook.PreviewOutlookItem(lvwItems.SelectedItems.Item(0).SubItems(1).Text, lblSubject, lblFrom, lblStatus, lblTo, lblcc, txtBody)
    End Sub

    ''' <summary>
    ''' Only the first row's value in the clicked column decides the sort type: numeric gives 3,
    ''' date gives 2, anything else 1. For example, "12" in row one gives 3 even if later rows hold
    ''' text. Any exception, such as Items(0) on an empty list, is swallowed and the current sorter
    ''' stays.
    ''' </summary>
    Private Sub lvwItems_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwItems.ColumnClick
        Dim blnEndCheck As Boolean = False
        Dim objSortClass As New SortClass
        Try
            objSortClass.column = e.Column
            If IsNumeric(lvwItems.Items.Item(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                objSortClass.SortType = 3
            ElseIf IsDate(lvwItems.Items.Item(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                objSortClass.SortType = 2
            Else
                objSortClass.SortType = 1
            End If
            ' A repeated click on the same column sets AltSort and resets the memory to -1. For
            ' example, clicking column 2 sorts normally, a second click sorts with AltSort, and a
            ' third sorts normally again.
            If mIntSelectedCol = e.Column Then
                objSortClass.AltSort = True
                mIntSelectedCol = -1
            Else
                mIntSelectedCol = e.Column
            End If
            ' Assigning a new ListViewItemSorter makes the ListView re-sort at once.
            lvwItems.ListViewItemSorter = objSortClass
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lvwItems_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwItems.DoubleClick
        If lvwItems.SelectedItems.Count = 0 Then Exit Sub
        ' Opens the item in Outlook by the identifier in the second column, without touching the
        ' preview.
        modOutlook.OpenOutlookItem(lvwItems.SelectedItems.Item(0).SubItems(1).Text)
    End Sub

    ''' <summary>
    ''' This repeats the click logic so that moving the selection with the keyboard also refreshes
    ''' the preview.
    ''' </summary>
    Private Sub lvwItems_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwItems.KeyUp
        lblSubject.Text = ""
        lblFrom.Text = ""
        lblFrom.Tag = ""
        lblStatus.Text = ""
        lblTo.Text = "To:"
        lblcc.Text = "Cc:"
        txtBody.Text = ""
        If lvwItems.SelectedItems.Count = 0 Then Exit Sub
        modOutlook.PreviewOutlookItem(lvwItems.SelectedItems.Item(0).SubItems(1).Text, lblSubject, lblFrom, lblStatus, lblTo, lblcc, txtBody)
    End Sub

    ''' <summary>
    ''' Link buttons and context menu items share the same Add methods, so both paths pass the same
    ''' permission and lblFrom.Tag checks.
    ''' </summary>
    Private Sub cmdAddCase_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAddCase.LinkClicked
        AddSupportCase()
    End Sub

    Private Sub cmdAddLead_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAddLead.LinkClicked
        AddLead()
    End Sub

    Private Sub cmdAddContact_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAddContact.LinkClicked
        AddContact()
    End Sub

    Private Sub cmdAddAccount_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAddAccount.LinkClicked
        AddAccount()
    End Sub

    Private Sub cmdAddActivity_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAddActivity.LinkClicked
        AddActivity()
    End Sub

    ''' <summary>
    ''' Refresh reloads only the item list of the selected folder; subfolders are not re-read.
    ''' </summary>
    Private Sub mnuRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click
        lblSubject.Text = ""
        lblFrom.Text = ""
        lblFrom.Tag = ""
        lblStatus.Text = ""
        lblTo.Text = "To:"
        lblcc.Text = "Cc:"
        txtBody.Text = ""
        ' OrElse stops Tag from being read when no node is selected.
        If tvwTreeview.SelectedNode Is Nothing OrElse tvwTreeview.SelectedNode.Tag = "" Then Exit Sub
        modOutlook.LoadFolderInfo(tvwTreeview.SelectedNode.Tag, lvwItems, pbMailProgress)
    End Sub

    Private Sub mnuAddCase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAddCase.Click
        AddSupportCase()
    End Sub

    Private Sub mnuAddLead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAddLead.Click
        AddLead()
    End Sub

    Private Sub mnuAddContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAddContact.Click
        AddContact()
    End Sub

    Private Sub mnuAddAccount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAddAccount.Click
        AddAccount()
    End Sub

    Private Sub mnuAddActivity_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAddActivity.Click
        AddActivity()
    End Sub
    ''' <summary>
    ''' Runs only when slot 7 is 1 and a preview has set lblFrom.Tag. That value is searched as
    ''' contact, account, lead and opportunity in turn. Each search is expected to return "id:name",
    ''' and its id is copied onto frmActivitiesEdit. Each lookup has its own Try, so a failed or
    ''' malformed result skips only that link.
    ''' </summary>
    Private Sub AddActivity()
        Dim intActAccountID As Integer
        Dim intActContactID As Integer
        Dim intActLeadID As Integer
        Dim intActOppID As Integer
        Dim strAccountname As String
        Dim strContactName As String
        Dim strLeadName As String
        Dim strOppName As String
        Dim strActLink As String = ""
        If frmMain.ItemPermission(7) = 1 Then
            If lblFrom.Tag = "" Then Exit Sub
            ' MDI parenting and maximizing follow frmMain's edit view settings and must be set
            ' before Show.
            If frmMain.intEditViewMDI = 1 Then
                frmActivitiesEdit.MdiParent = frmMain
            End If
            If frmMain.intEditViewMAX = 1 Then
                frmActivitiesEdit.WindowState = FormWindowState.Maximized
            End If
            frmActivitiesEdit.objActivitiesListView = Nothing
            frmActivitiesEdit.strActivitiesEditFilter = ""
            Dim strData As String
            Dim arrData() As String
            Try
                strData = frmMain.Contacts.SearchForContactID(lblFrom.Tag)
                ' For example, "42:name" splits into {"42","name"}, giving contact id 42 and link
                ' text "Contact: name".
                arrData = Split(strData, ":")
                ' The string converts to Integer implicitly under Option Strict Off; a non-numeric
                ' id throws and goes to the Catch. Without a colon, arrData(1) throws after the
                ' local id is set, so the form's id is not assigned.
                intActContactID = arrData(0)
                strContactName = arrData(1)
                frmActivitiesEdit.intActContactID = intActContactID
                ' An Integer compared with Nothing is compared with 0, so id 0 counts as no match
                ' and adds no link text.
                If intActContactID <> Nothing Then
                    strActLink = "Contact: " & strContactName
                End If
                ' arrData is cleared before the next lookup reassigns it through Split.
                strData = ""
                arrData(0) = ""
                arrData(1) = ""
            Catch ex As Exception

            End Try
            Try
                strData = frmMain.Accounts.SearchForAccountID(lblFrom.Tag)
                arrData = Split(strData, ":")
                intActAccountID = arrData(0)
                strAccountname = arrData(1)
                frmActivitiesEdit.intActAccountID = intActAccountID
                If intActAccountID <> Nothing Then
                    ' Each later match appends with a " , " separator. If only an account matched,
                    ' the text starts with " , Account:".
                    strActLink = strActLink & " , Account: " & strAccountname
                End If
                strData = ""
                arrData(0) = ""
                arrData(1) = ""
            Catch ex As Exception

            End Try
            Try
                strData = frmMain.Sales.SearchForLeadID(lblFrom.Tag)
                arrData = Split(strData, ":")
                intActLeadID = arrData(0)
                strLeadName = arrData(1)
                frmActivitiesEdit.intActLeadID = intActLeadID
                If intActLeadID <> Nothing Then
                    strActLink = strActLink & " , Lead: " & strLeadName
                End If
                strData = ""
                arrData(0) = ""
                arrData(1) = ""
            Catch ex As Exception

            End Try
            Try
                strData = frmMain.Sales.SearchForOppID(lblFrom.Tag)
                arrData = Split(strData, ":")
                intActOppID = arrData(0)
                strOppName = arrData(1)
                frmActivitiesEdit.intActOppID = intActOppID
                If intActOppID <> Nothing Then
                    strActLink = strActLink & " , Opportunity: " & strOppName
                End If
                strData = ""
                arrData(0) = ""
                arrData(1) = ""
            Catch ex As Exception

            End Try
            ' Any non-empty string compares greater than "", so the status line appears once at
            ' least one lookup matched.
            If strActLink > "" Then
                frmActivitiesEdit.lblStatus.Text = "The activity will be linked to, " & strActLink
            End If
            ' The previewed subject becomes the reference and the body becomes the description.
            frmActivitiesEdit.txtReference.Text = lblSubject.Text
            frmActivitiesEdit.txtDescription.Text = txtBody.Text
            frmActivitiesEdit.objActivitiesListView = Nothing
            frmActivitiesEdit.intActUpdateCalendar = 0
            frmActivitiesEdit.strActivitiesEditGroupBy = ""
            ' Every Add method sets its edit form's Tag to 0 before showing it.
            frmActivitiesEdit.Tag = 0
            frmActivitiesEdit.Show()
            frmActivitiesEdit.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs only when slot 10 is 1 and a preview exists. The account name comes from the sender
    ''' text and the email from lblFrom.Tag.
    ''' </summary>
    Private Sub AddAccount()
        If frmMain.ItemPermission(10) = 1 Then
            If lblFrom.Tag = "" Then Exit Sub
            If frmMain.intEditViewMDI = 1 Then
                frmAccountsEdit.MdiParent = frmMain
            End If
            If frmMain.intEditViewMAX = 1 Then
                frmAccountsEdit.WindowState = FormWindowState.Maximized
            End If
            frmAccountsEdit.objAccountsListView = Nothing
            frmAccountsEdit.strAccountEditGroupBy = ""
            frmAccountsEdit.strAccountsEditFilter = ""
            frmAccountsEdit.txtName.Text = lblFrom.Text
            frmAccountsEdit.txtEMail.Text = lblFrom.Tag
            frmAccountsEdit.Tag = 0
            frmAccountsEdit.Show()
            frmAccountsEdit.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs only when slot 14 is 1. The sender text goes into the first name, lblFrom.Tag into the
    ''' email, and the message body into the notes.
    ''' </summary>
    Private Sub AddContact()
        If frmMain.ItemPermission(14) = 1 Then
            If lblFrom.Tag = "" Then Exit Sub
            If frmMain.intEditViewMDI = 1 Then
                frmContactsEdit.MdiParent = frmMain
            End If
            If frmMain.intEditViewMAX = 1 Then
                frmContactsEdit.WindowState = FormWindowState.Maximized
            End If
            frmContactsEdit.objContactsListView = Nothing
            frmContactsEdit.strContactsEditFilter = ""
            frmContactsEdit.strContactsEditGroupBy = ""
            frmContactsEdit.txtEMail.Text = lblFrom.Tag
            frmContactsEdit.txtFirstName.Text = lblFrom.Text
            frmContactsEdit.txtNotes.Text = txtBody.Text
            frmContactsEdit.Tag = 0
            frmContactsEdit.Show()
            frmContactsEdit.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs only when slot 25 is 1. The edit form gets the filter "leads.isactive=1", and the
    ''' sender text fills both the lead name and the contact name.
    ''' </summary>
    Private Sub AddLead()
        If frmMain.ItemPermission(25) = 1 Then
            If lblFrom.Tag = "" Then Exit Sub
            If frmMain.intEditViewMDI = 1 Then
                frmSalesLeadEdit.MdiParent = frmMain
            End If
            If frmMain.intEditViewMAX = 1 Then
                frmSalesLeadEdit.WindowState = FormWindowState.Maximized
            End If
            frmSalesLeadEdit.objLeadListView = Nothing
            frmSalesLeadEdit.strLeadEditFilter = "leads.isactive=1"
            frmSalesLeadEdit.strLeadEditGroupBy = ""
            frmSalesLeadEdit.intLeadEditFolderID = 0
            frmSalesLeadEdit.txtEMail.Text = lblFrom.Tag
            frmSalesLeadEdit.txtLeadName.Text = lblFrom.Text
            frmSalesLeadEdit.txtContactName.Text = lblFrom.Text
            frmSalesLeadEdit.txtLeadNotes.Text = txtBody.Text
            frmSalesLeadEdit.Tag = 0
            frmSalesLeadEdit.Show()
            frmSalesLeadEdit.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs only when slot 18 is 1. It still requires lblFrom.Tag although it copies only the
    ''' subject and body.
    ''' </summary>
    Private Sub AddSupportCase()
        If frmMain.ItemPermission(18) = 1 Then
            If lblFrom.Tag = "" Then Exit Sub
            If frmMain.intEditViewMDI = 1 Then
                frmSupportCaseEdit.MdiParent = frmMain
            End If
            If frmMain.intEditViewMAX = 1 Then
                frmSupportCaseEdit.WindowState = FormWindowState.Maximized
            End If
            frmSupportCaseEdit.objSupportCaseListView = Nothing
            frmSupportCaseEdit.strSupportCaseEditFilter = ""
            frmSupportCaseEdit.strSupportEditCaseGroupBy = ""
            frmSupportCaseEdit.intSupportEditFolderID = 0
            frmSupportCaseEdit.txtSummary.Text = lblSubject.Text
            frmSupportCaseEdit.txtDescription.Text = txtBody.Text
            frmSupportCaseEdit.Tag = 0
            frmSupportCaseEdit.Show()
            frmSupportCaseEdit.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Items are shown by the selected node's text. Calendar and Tasks hide all import and add
    ''' items, Contacts shows only the two import items, and any other folder shows only the add
    ''' items. mnuRefresh is not changed here.
    ''' </summary>
    Private Sub RightClickMenu_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles RightClickMenu.Opening
        If tvwTreeview.Nodes.Count = 0 Then Exit Sub
        Dim strFolder As String = tvwTreeview.SelectedNode.Text
        Select Case strFolder
            Case "Calendar"
                RightClickMenu.Items("mnuContactImportAll").Visible = False
                RightClickMenu.Items("mnuContactImport").Visible = False
                RightClickMenu.Items("mnuAddCase").Visible = False
                RightClickMenu.Items("mnuAddLead").Visible = False
                RightClickMenu.Items("mnuAddContact").Visible = False
                RightClickMenu.Items("mnuAddAccount").Visible = False
                RightClickMenu.Items("mnuAddActivity").Visible = False
            Case "Tasks"
                RightClickMenu.Items("mnuContactImportAll").Visible = False
                RightClickMenu.Items("mnuContactImport").Visible = False
                RightClickMenu.Items("mnuAddCase").Visible = False
                RightClickMenu.Items("mnuAddLead").Visible = False
                RightClickMenu.Items("mnuAddContact").Visible = False
                RightClickMenu.Items("mnuAddAccount").Visible = False
                RightClickMenu.Items("mnuAddActivity").Visible = False
            Case "Contacts"
                RightClickMenu.Items("mnuContactImportAll").Visible = True
                RightClickMenu.Items("mnuContactImport").Visible = True
                RightClickMenu.Items("mnuAddCase").Visible = False
                RightClickMenu.Items("mnuAddLead").Visible = False
                RightClickMenu.Items("mnuAddContact").Visible = False
                RightClickMenu.Items("mnuAddAccount").Visible = False
                RightClickMenu.Items("mnuAddActivity").Visible = False
            Case Else
                RightClickMenu.Items("mnuContactImportAll").Visible = False
                RightClickMenu.Items("mnuContactImport").Visible = False
                RightClickMenu.Items("mnuAddCase").Visible = True
                RightClickMenu.Items("mnuAddLead").Visible = True
                RightClickMenu.Items("mnuAddContact").Visible = True
                RightClickMenu.Items("mnuAddAccount").Visible = True
                RightClickMenu.Items("mnuAddActivity").Visible = True
        End Select

    End Sub

    ''' <summary>
    ''' The drag carries the item identifier from the second column as plain text, offered as a
    ''' move.
    ''' </summary>
    Private Sub lvwItems_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lvwItems.ItemDrag
        If lvwItems.SelectedItems.Count = 0 Then Exit Sub
        lvwItems.DoDragDrop(lvwItems.SelectedItems.Item(0).SubItems(1).Text, DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Drop coordinates arrive in screen space and are converted to tree client space so that
    ''' GetNodeAt finds the node under the cursor.
    ''' </summary>
    Private Sub tvwTreeview_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvwTreeview.DragDrop
        Dim tnCurrentNode As TreeNode
        Dim intXPos As Integer
        Dim intYPos As Integer
        Dim oTree As TreeView = CType(sender, TreeView)
        intXPos = oTree.PointToClient(New Point(e.X, e.Y)).X
        intYPos = oTree.PointToClient(New Point(e.X, e.Y)).Y
        'Drop the node onto the clicked node
        tnCurrentNode = CType(sender, TreeView).GetNodeAt(intXPos, intYPos)
        If tnCurrentNode Is Nothing Then Exit Sub
        Select Case tnCurrentNode.Text
            ' Drops on these named non-mail folders are ignored, and nothing is moved.
            Case "Calendar", "Contacts", "Tasks", "Notes", "Outbox", "Journal"
                tnCurrentNode = Nothing
                oTree = Nothing
                Exit Sub
        End Select
        ' The target folder is the drop node's Tag, not the selected node's.
        modOutlook.MoveMailItemToFolder(e.Data.GetData(DataFormats.Text).ToString, tnCurrentNode.Tag)
        tnCurrentNode = Nothing
        oTree = Nothing
        ' The list is reloaded from the selected node, the folder the item came from, so the moved
        ' item disappears from view.
        modOutlook.LoadFolderInfo(tvwTreeview.SelectedNode.Tag, lvwItems, pbMailProgress)
    End Sub

    ''' <summary>
    ''' Only text data gets the Move effect; any other drag keeps the default None and cannot be
    ''' dropped.
    ''' </summary>
    Private Sub tvwTreeview_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvwTreeview.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        End If
    End Sub

    ''' <summary>
    ''' Whole-folder import passes the folder identifier with an empty item identifier, and only
    ''' when the Contacts node is selected.
    ''' </summary>
    Private Sub mnuContactImportAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuContactImportAll.Click
        If tvwTreeview.SelectedNode.Tag = "" Then Exit Sub
        If tvwTreeview.SelectedNode.Text = "Contacts" Then
            modOutlook.ImportContacts(tvwTreeview.SelectedNode.Tag, "", pbMailProgress)
        End If
    End Sub

    ''' <summary>
    ''' Single import passes an empty folder identifier with the selected item's identifier, and
    ''' needs a non-empty second column and the Contacts node selected.
    ''' </summary>
    Private Sub mnuContactImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuContactImport.Click
        If lvwItems.SelectedItems.Count = 0 Then Exit Sub
        If lvwItems.SelectedItems.Item(0).SubItems(1).Text = "" Then Exit Sub
        If tvwTreeview.SelectedNode.Text = "Contacts" Then
            modOutlook.ImportContacts("", lvwItems.SelectedItems.Item(0).SubItems(1).Text, pbMailProgress)
        End If
    End Sub

End Class
