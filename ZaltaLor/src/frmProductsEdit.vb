''' <summary>
''' Adds or edits a product and its price items. Tag is the product id, 0 for a new one; items
''' can be added once the product is saved. The products list it was opened from is refreshed
''' after a save.
''' </summary>
Public Class frmProductsEdit
    ''' <summary>
    ''' The caller sets these before showing the form. After each save this list is refreshed with
    ''' the caller's filter and grouping, unless it is Nothing.
    ''' </summary>
    Public objProductListView As ListView
    Public strProductEditFilter As String
    Public strProductEditGroupBy As String

    Private Sub frmProductsEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        ' Columns in the order ProductItemsListRefresh fills them.
        lvwItems.Columns.Add("ID", 0, HorizontalAlignment.Left)
        lvwItems.Columns.Add("Description", 200, HorizontalAlignment.Left)
        lvwItems.Columns.Add("Item Price", 80, HorizontalAlignment.Left)
        lvwItems.Columns.Add("Sales Price", 80, HorizontalAlignment.Left)
        lvwItems.Columns.Add("Discount", 70, HorizontalAlignment.Left)
        lvwItems.Columns.Add("Active", 60, HorizontalAlignment.Left)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddItem.Click
        ' Items need the product's id, so nothing happens until the product has been saved and Tag
        ' holds its id.
        If Me.Tag = 0 Or Me.Tag Is Nothing Then Exit Sub
        If frmMain.intEditViewMDI = 1 Then frmProductItemsEdit.MdiParent = frmMain
        ' The item editor gets this form's item list so that its save refreshes it and its next
        ' and previous buttons step through these rows.
        frmProductItemsEdit.objProductItemListView = lvwItems
        ' Tag is this product's id. The item editor uses it to preselect its product combo and
        ' passes it to the item list refresh.
        frmProductItemsEdit.intItemsProductID = Me.Tag
        frmProductItemsEdit.Tag = 0
        frmProductItemsEdit.Show()
        frmProductItemsEdit.Focus()
    End Sub

    Private Sub cmdEditItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditItem.Click, lvwItems.DoubleClick
        If lvwItems.SelectedItems.Count = 0 Then Exit Sub
        ' Row Text is the item id from the hidden ID column. The product id and an empty grouping
        ' and filter go to the loader.
        LoadProductItemForEdit(lvwItems.SelectedItems(0).Text, Me.Tag, lvwItems, "", "")
    End Sub

    Private Sub cmdActivateItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActivateItem.Click
        If lvwItems.SelectedItems.Count = 0 Then Exit Sub
        ' The selected ids always go as a list with 0 as the single id, even when only one row is
        ' selected.
        frmMain.Products.ActivateProductItem(0, SelectedItemsIDList(lvwItems))
        ' The list is read again so the Active column shows the new state.
        ProductItemsListRefresh(lvwItems, Me.Tag, "", "")
    End Sub

    Private Sub cmdInactivateItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInactivateItem.Click
        If lvwItems.SelectedItems.Count = 0 Then Exit Sub
        frmMain.Products.InactivateProductItem(0, SelectedItemsIDList(lvwItems))
        ProductItemsListRefresh(lvwItems, Me.Tag, "", "")
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim intResult As Integer

        ' A name of exactly one space counts as empty. Longer runs of spaces pass.
        If txtName.Text = "" Or txtName.Text = " " Then
            lblStatus.Text = "Required Fields: Name; "
            Exit Sub
        End If

        ' A Tag of 0 or Nothing means a new product. It is first checked for a duplicate name,
        ' description, URL or company.
        If Me.Tag = 0 Or Me.Tag Is Nothing Then
            Dim strDupData As String = frmMain.Products.CheckProductsDuplicateData(txtName.Text, txtDescription.Text, txtURL.Text, txtCompany.Text, "", "", "")
            If strDupData > "" Then
                If MsgBox("Duplicate values have been found in the following field(s): " & vbCrLf & vbCrLf & strDupData & vbCrLf & vbCrLf & "Would you like to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Duplicate Values") = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            intResult = frmMain.Products.AddProduct(txtName.Text, txtDescription.Text, txtNotes.Text, txtURL.Text, txtCompany.Text, 0)
            If intResult = 0 Then
                MsgBox("Item creation error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
                Exit Sub
            End If
            ' The product stays open after its first save so that its items can be added.
            Me.Tag = intResult
        Else
            ' Zero means the update failed. The form stays open with the user's text.
            intResult = frmMain.Products.UpdateProduct(Me.Tag, txtName.Text, txtDescription.Text, txtNotes.Text, txtURL.Text, txtCompany.Text, 0)
            If intResult = 0 Then
                MsgBox("Item update error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
                Exit Sub
            End If
        End If

        ' Unlike the item and article editors, this form stays open after a save.
        If objProductListView IsNot Nothing Then
            ProductsListRefresh(objProductListView, strProductEditGroupBy, strProductEditFilter)
        End If
    End Sub

End Class
