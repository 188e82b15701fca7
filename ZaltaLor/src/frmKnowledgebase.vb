' Shows knowledge base entries in a ListView and sends refresh, add, edit and delete requests from
' both menu items and link labels through shared private routines. Each routine first checks a
' frmMain.ItemPermission slot, the same slot that enables the matching link label on load: 69 for
' refresh, 70 add, 71 edit, 72 delete. The current grouping lives in strKBGroupBy and is passed to
' every list reload and to the edit form, so reloads keep the user's grouping. After each action
' the status labels are recomputed with StatusBarUpdate.
Imports System.Windows.Forms

Public Class frmKnowledgebase

    ''' <summary>
    ''' Empty means ungrouped and "Product" means grouped by product. Only the group menu handlers
    ''' change it after load.
    ''' </summary>
    Public strKBGroupBy As String
    '----------------------------------------------------
    'Form Load
    '----------------------------------------------------

    Private Sub frmKnowledgebase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.BackColor = Color.White
        lvwKB.View = View.Details
        ' The ID and ProductID columns have zero width, so they are hidden but still hold data.
        ' The ID is the item's Text (column 0), which EditItem and DeleteItems read as the record
        ' key.
        lvwKB.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwKB.Columns.Add("ProductID", 0, HorizontalAlignment.Left)
        lvwKB.Columns.Add("Product", 150, HorizontalAlignment.Left)
        lvwKB.Columns.Add("Number", 100, HorizontalAlignment.Left)
        lvwKB.Columns.Add("Title", 300, HorizontalAlignment.Left)
        lvwKB.Columns.Add("URL", 200, HorizontalAlignment.Left)
        lvwKB.Columns.Add("Date Created", 150, HorizontalAlignment.Left)

        strKBGroupBy = ""

        ' Each link label is enabled only when its permission slot equals exactly 1. Any other
        ' value disables it.
        If frmMain.ItemPermission(70) = 1 Then
            cmdAdd.Enabled = True
        Else
            cmdAdd.Enabled = False
        End If

        If frmMain.ItemPermission(71) = 1 Then
            cmdEdit.Enabled = True
        Else
            cmdEdit.Enabled = False
        End If

        If frmMain.ItemPermission(72) = 1 Then
            cmdDelete.Enabled = True
        Else
            cmdDelete.Enabled = False
        End If

        ' The list is filled on load only when slot 69 is granted. Every reload in this form uses
        ' the same " where kb.deleted=0" filter string.
        If frmMain.ItemPermission(69) = 1 Then
            cmdRefresh.Enabled = True
            KBListRefresh(lvwKB, strKBGroupBy, " where kb.deleted=0")
        Else
            cmdRefresh.Enabled = False
        End If

        Call StatusBarUpdate(lvwKB, lblTotalItems, lblTotalSelected)

    End Sub

    '----------------------------------------------------
    'ListView Events
    '----------------------------------------------------


    Private Sub mnuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click
        RefreshItems()
    End Sub

    Private Sub mnuAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdd.Click
        AddItem()
    End Sub

    Private Sub mnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit.Click
        EditItem()
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        DeleteItems()
    End Sub

    Private Sub lvwKB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwKB.Click
        Call StatusBarUpdate(lvwKB, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub lvwKB_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwKB.ColumnClick
        Dim blnDescending As Boolean = False
        Dim Sorter As New SortClass
        Try

            Sorter.column = e.Column

            ' The sort type is picked from the first row's text in the clicked column: numeric
            ' gives 3 (e.g. "12"), a date gives 2, and anything else gives 1. With an empty list,
            ' Items(0) throws and the empty Catch leaves the order unchanged.
            If IsNumeric(lvwKB.Items.Item(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                Sorter.SortType = 3
            ElseIf IsDate(lvwKB.Items.Item(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                Sorter.SortType = 2
            Else
                Sorter.SortType = 1
            End If

            ' A second click on the same column sets AltSort and resets the stored column to -1. A
            ' third click therefore sorts like the first, so repeated clicks alternate between the
            ' two orders.
            If mIntSelectedCol = e.Column Then
                Sorter.AltSort = True
                mIntSelectedCol = -1
            Else
                mIntSelectedCol = e.Column
            End If

            ' Assigning ListViewItemSorter makes the ListView re-sort its items right away.
            lvwKB.ListViewItemSorter = Sorter
        Catch
        End Try
    End Sub

    Private Sub lvwKB_DoubleClick1(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwKB.DoubleClick
        EditItem()
    End Sub

    Private Sub mnuGroupNone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGroupNone.Click
        If frmMain.ItemPermission(69) = 1 Then
            strKBGroupBy = ""
            KBListRefresh(lvwKB, "", " where kb.deleted=0")
            Call StatusBarUpdate(lvwKB, lblTotalItems, lblTotalSelected)
        End If
    End Sub

    Private Sub mnuGroupProduct_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGroupProduct.Click
        If frmMain.ItemPermission(69) = 1 Then
            strKBGroupBy = "Product"
            ' Grouping by product calls CreateKBListViewGroups instead of KBListRefresh, while
            ' choosing no grouping reloads the list with an empty grouping.
            CreateKBListViewGroups(lvwKB, "Product")
            Call StatusBarUpdate(lvwKB, lblTotalItems, lblTotalSelected)
        End If
    End Sub


    Private Sub lvwKB_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwKB.KeyUp
        Call StatusBarUpdate(lvwKB, lblTotalItems, lblTotalSelected)
    End Sub

    '----------------------------------------------------
    'ButtonsScreen Button Events
    '----------------------------------------------------


    Private Sub RefreshItems()
        If frmMain.ItemPermission(69) = 1 Then
            KBListRefresh(lvwKB, strKBGroupBy, " where kb.deleted=0")
            Call StatusBarUpdate(lvwKB, lblTotalItems, lblTotalSelected)
        End If
    End Sub

    Private Sub AddItem()
        If frmMain.ItemPermission(70) = 1 Then
            If frmMain.intEditViewMDI = 1 Then
                ' The default instance of frmKnowledgebaseEdit is used, and frmMain's settings
                ' decide whether it opens as an MDI child and whether it opens maximized.
                frmKnowledgebaseEdit.MdiParent = frmMain
            End If
            If frmMain.intEditViewMAX = 1 Then
                frmKnowledgebaseEdit.WindowState = FormWindowState.Maximized
            End If
            ' The edit form receives this list, the same filter and the current grouping. Tag is
            ' set to 0 only on this add path; editing goes through LoadKBForEdit instead.
            frmKnowledgebaseEdit.objKBListView = Me.lvwKB
            frmKnowledgebaseEdit.strKBEditFilter = " where kb.deleted=0"
            frmKnowledgebaseEdit.strKBEditGroupBy = strKBGroupBy
            frmKnowledgebaseEdit.Tag = 0
            frmKnowledgebaseEdit.Show()
            frmKnowledgebaseEdit.Focus()
        End If
    End Sub

    Private Sub EditItem()
        If frmMain.ItemPermission(71) = 1 Then
            If lvwKB.SelectedItems.Count = 0 Then Exit Sub
            ' Only the first selected item is passed on, identified by its ID text.
            Call LoadKBForEdit(lvwKB.SelectedItems.Item(0).Text, lvwKB, strKBGroupBy, " where kb.deleted=0")
        End If
    End Sub

    Private Sub DeleteItems()
        Dim strIDList As String
        If frmMain.ItemPermission(72) = 1 Then
            Dim intI As Integer

            If lvwKB.SelectedItems.Count = 0 Then Exit Sub
            If MsgBox("Do you really want to delete the selected item(s)..?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Delete Item(s)") = MsgBoxResult.Yes Then
                ' For several selected items, every row is scanned in display order to build a
                ' comma list. For example, selected IDs 4 and 9 give "4,9,", and the trailing
                ' comma is trimmed to "4,9". The list goes in DeleteKB's second argument with 0 in
                ' the first; a single deletion reverses that pattern.
                If lvwKB.SelectedItems.Count > 1 Then  ' for multiple records
                    For intI = 0 To lvwKB.Items.Count - 1
                        If lvwKB.Items.Item(intI).Selected = True Then
                            strIDList &= lvwKB.Items.Item(intI).Text
                            strIDList &= ","
                        End If
                    Next
                    strIDList = strIDList.Remove(Len(strIDList) - 1, 1)   'remove last "," from the id list
                    frmMain.Knowledgebase.DeleteKB(0, strIDList)
                Else  ' for a single record

                    frmMain.Knowledgebase.DeleteKB(lvwKB.SelectedItems.Item(0).Text, 0)

                End If
                ' The list is reloaded only after a confirmed delete, but the status labels are
                ' updated even when the user answers No.
                KBListRefresh(lvwKB, strKBGroupBy, " where kb.deleted=0")
            End If
            Call StatusBarUpdate(lvwKB, lblTotalItems, lblTotalSelected)
        End If
    End Sub

    '----------------------------------------------------
    ' buttonScreen link button events
    '----------------------------------------------------
    Private Sub cmdRefresh_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdRefresh.LinkClicked
        ' The link labels call the same routines as the menu items, so both paths go through
        ' identical permission checks.
        RefreshItems()
    End Sub

    Private Sub cmdAdd_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAdd.LinkClicked
        AddItem()
    End Sub

    Private Sub cmdEdit_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdEdit.LinkClicked
        EditItem()
    End Sub

    Private Sub cmdDelete_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdDelete.LinkClicked
        DeleteItems()
    End Sub

End Class
