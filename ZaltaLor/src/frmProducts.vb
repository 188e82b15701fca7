''' <summary>
''' The products list with add, edit and delete; modProducts fills it and loads a row into
''' frmProductsEdit.
''' </summary>
Public Class frmProducts
    ''' <summary>
    ''' Grouping and filter for this list. They are passed to every refresh and to the edit form, so
    ''' that form's save refreshes this list the same way. Load sets grouping to none and the filter
    ''' to the where-clause text " where deleted=0", which leaves deleted products out.
    ''' </summary>
    Public strProductsGroupBy As String
    Public strProductsFilter As String

    Private Sub frmProducts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Color.White
        lvwProducts.View = View.Details
        ' The ID column has width 0: each row's Text is the record id that edit and delete read.
        lvwProducts.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwProducts.Columns.Add("Name", 200, HorizontalAlignment.Left)
        lvwProducts.Columns.Add("Description", 300, HorizontalAlignment.Left)
        lvwProducts.Columns.Add("URL", 200, HorizontalAlignment.Left)
        lvwProducts.Columns.Add("Company", 200, HorizontalAlignment.Left)
        strProductsGroupBy = ""
        strProductsFilter = " where deleted=0"
        ' Buttons follow the user's permissions. The menu items and double-click are not disabled
        ' here, so each action method checks the same permission again before acting.
        cmdAdd.Enabled = (frmMain.ItemPermission(22) = 1)
        cmdEdit.Enabled = (frmMain.ItemPermission(23) = 1)
        cmdDelete.Enabled = (frmMain.ItemPermission(24) = 1)
        cmdRefresh.Enabled = (frmMain.ItemPermission(45) = 1)
        RefreshItems()
        ' This is called again after RefreshItems because RefreshItems returns early without
        ' refresh permission, and the status bar still needs its counts then.
        StatusBarUpdate(lvwProducts, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub RefreshItems()
        ' Without refresh permission the list is left as it is, which at load means empty.
        If frmMain.ItemPermission(45) <> 1 Then Exit Sub
        ProductsListRefresh(lvwProducts, strProductsGroupBy, strProductsFilter)
        StatusBarUpdate(lvwProducts, lblTotalItems, lblTotalSelected)
    End Sub

    Private Sub AddItem()
        If frmMain.ItemPermission(22) <> 1 Then Exit Sub
        ' The user's view options decide whether the editor opens inside the main window and
        ' whether it opens maximized.
        If frmMain.intEditViewMDI = 1 Then frmProductsEdit.MdiParent = frmMain
        If frmMain.intEditViewMAX = 1 Then frmProductsEdit.WindowState = FormWindowState.Maximized
        frmProductsEdit.objProductListView = lvwProducts
        frmProductsEdit.strProductEditFilter = strProductsFilter
        frmProductsEdit.strProductEditGroupBy = strProductsGroupBy
        ' frmProductsEdit is used through its default instance, so its item list is cleared to
        ' drop the items of a product edited earlier. Tag 0 then makes its save add a new product.
        frmProductsEdit.lvwItems.Items.Clear()
        frmProductsEdit.Tag = 0
        frmProductsEdit.Show()
        frmProductsEdit.Focus()
    End Sub

    Private Sub EditItem()
        If frmMain.ItemPermission(23) <> 1 Or lvwProducts.SelectedItems.Count = 0 Then Exit Sub
        ' The hidden ID column makes the row's Text the product id. Only the first selected row is
        ' edited.
        LoadProductForEdit(lvwProducts.SelectedItems(0).Text, lvwProducts, strProductsGroupBy, strProductsFilter)
    End Sub

    Private Sub DeleteItems()
        If frmMain.ItemPermission(24) <> 1 Or lvwProducts.SelectedItems.Count = 0 Then Exit Sub
        If MsgBox("Do you really want to delete the selected item(s)..?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Delete Item(s)") <> MsgBoxResult.Yes Then Exit Sub
        ' Several ids go as a list with 0 as the single id; one id goes with an empty list.
        If lvwProducts.SelectedItems.Count > 1 Then
            frmMain.Products.DeleteProduct(0, SelectedItemsIDList(lvwProducts))
        Else
            frmMain.Products.DeleteProduct(lvwProducts.SelectedItems(0).Text, "")
        End If
        ' The list is read again so it matches the server after the delete.
        RefreshItems()
    End Sub

    Private Sub cmdRefresh_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdRefresh.LinkClicked
        RefreshItems()
    End Sub

    Private Sub mnuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click
        RefreshItems()
    End Sub

    Private Sub cmdAdd_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAdd.LinkClicked
        AddItem()
    End Sub

    Private Sub mnuAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdd.Click
        AddItem()
    End Sub

    Private Sub cmdEdit_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdEdit.LinkClicked
        EditItem()
    End Sub

    Private Sub mnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit.Click
        EditItem()
    End Sub

    Private Sub cmdDelete_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdDelete.LinkClicked
        DeleteItems()
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        DeleteItems()
    End Sub

    Private Sub lvwProducts_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwProducts.ColumnClick
        SortListViewColumn(lvwProducts, e.Column)
    End Sub

    Private Sub lvwProducts_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwProducts.DoubleClick
        EditItem()
    End Sub

    Private Sub lvwProducts_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwProducts.SelectedIndexChanged
        ' Keeps the total and selected counts current as the selection changes.
        StatusBarUpdate(lvwProducts, lblTotalItems, lblTotalSelected)
    End Sub

End Class
