''' <summary>
''' Fills WinForms combo boxes and list views with product and product-item rows taken from
''' frmMain.Products, and opens the product and product-item edit forms filled from one record.
''' Combo fillers build a two-column id/value table with a blank first entry and bind it.
''' ProductsListRefresh writes the product rows and then calls CreateProductListViewGroups, which
''' groups items by comparing subitem text with group headers. LoadProductForEdit shows the edit
''' form, fills its fields and then calls ProductItemsListRefresh for that product's items. The
''' frmMain flags intEditViewMDI and intEditViewMAX decide how both edit forms open.
''' </summary>
Module modProducts

    Public Sub ListProductsCombo(ByVal cboBox As ComboBox)

        Dim NewRow As DataRow
        Dim objDSCombo As DataSet
        Dim objDRCombo As DataRow
        Dim objDTComboTable As DataTable

        ' Columns added by name alone are String columns, so every id is stored as text, including
        ' the blank entry's 0, which becomes "0".
        objDTComboTable = New System.Data.DataTable
        objDTComboTable.Columns.Add("id")
        objDTComboTable.Columns.Add("value")

        ' Only products with deleted=0 are offered, and the filter text goes straight to
        ' ListProducts.
        objDSCombo = frmMain.Products.ListProducts(" where deleted=0")

        ' The binding must be dropped before Items.Clear, because WinForms will not change Items
        ' while DataSource is set.
        cboBox.DataSource = Nothing
        cboBox.Items.Clear()
        cboBox.Visible = False

        ' This blank row comes first, so a combo can show no product, with SelectedValue "0".
        NewRow = objDTComboTable.NewRow
        NewRow.Item("id") = 0
        NewRow.Item("value") = " "

        objDTComboTable.Rows.Add(NewRow)

        For Each objDRCombo In objDSCombo.Tables("products").Rows
            NewRow = objDTComboTable.NewRow
            NewRow.Item("id") = objDRCombo.Item("id").ToString
            NewRow.Item("value") = objDRCombo.Item("name").ToString
            objDTComboTable.Rows.Add(NewRow)
        Next

        ' Binding happens only after the table is complete, and the box stays hidden until then.
        cboBox.DataSource = objDTComboTable
        cboBox.DisplayMember = "value"
        cboBox.ValueMember = "id"
        cboBox.Visible = True

        objDSCombo = Nothing
        objDTComboTable = Nothing
        NewRow = Nothing

    End Sub

    Public Sub ProductsListRefresh(ByVal objListView As ListView, ByVal strGroupBy As String, ByVal strFilter As String)

        Dim objData As DataSet
        Dim objLVItem As ListViewItem
        Dim objDR As DataRow

        ' strFilter is passed unchanged to ListProducts, so an empty string means no filter there.
        objData = frmMain.Products.ListProducts(strFilter)

        objListView.Items.Clear()
        ' With no sorter, items keep the dataset's order instead of being sorted as they are
        ' added.
        objListView.ListViewItemSorter = Nothing

        ' BeginUpdate and hiding the list stop it redrawing for every row added.
        objListView.BeginUpdate()
        objListView.Visible = False

        For Each objDR In objData.Tables("products").Rows
            ' Subitem positions are 0 id, 1 name, 2 description, 3 url and 4 company;
            ' CreateProductListViewGroups reads 1 and 4 by index, so this order must not change.
            objLVItem = objListView.Items.Add(objDR.Item("id").ToString)
            objLVItem.SubItems.Add(objDR.Item("name").ToString)
            objLVItem.SubItems.Add(objDR.Item("description").ToString)
            objLVItem.SubItems.Add(objDR.Item("url").ToString)
            objLVItem.SubItems.Add(objDR.Item("company").ToString)
        Next objDR

        objListView.EndUpdate()
        objListView.Visible = True

        objData = Nothing
        objDR = Nothing

        'Recreate any groups
        CreateProductListViewGroups(objListView, strGroupBy)

    End Sub

    Public Sub LoadProductForEdit(ByVal intProductID As Integer, ByVal objListView As ListView, ByVal strGroupBy As String, ByVal strFilter As String)

        ' A flag value of 1 makes the edit form an MDI child of frmMain, and the next flag
        ' maximizes it.
        If frmMain.intEditViewMDI = 1 Then
            frmProductsEdit.MdiParent = frmMain
        End If

        If frmMain.intEditViewMAX = 1 Then
            frmProductsEdit.WindowState = FormWindowState.Maximized
        End If

        ' The form is shown before it is filled; it is the default instance, so repeated calls
        ' reuse one form.
        frmProductsEdit.Show()
        frmProductsEdit.Focus()

        frmProductsEdit.objProductListView = objListView
        frmProductsEdit.strProductEditFilter = strFilter
        frmProductsEdit.strProductEditGroupBy = strGroupBy

        Dim Dataset As DataSet
        Dim DR As DataRow

        Dataset = frmMain.Products.GetProductForEdit(intProductID)

        ' If there are several rows, the last one wins; if there are none, the fields keep
        ' whatever they held before.
        For Each DR In Dataset.Tables("product").Rows
            frmProductsEdit.Tag = DR.Item("id").ToString()
            frmProductsEdit.txtName.Text = DR.Item("name").ToString()
            frmProductsEdit.txtDescription.Text = DR.Item("description").ToString()
            frmProductsEdit.txtNotes.Text = DR.Item("notes").ToString()
            frmProductsEdit.txtURL.Text = DR.Item("url").ToString()
            frmProductsEdit.txtCompany.Text = DR.Item("company").ToString()
        Next DR

        Dataset = Nothing
        DR = Nothing

        ' The form's item list shows only items of this product, with no grouping and no filter.
        ProductItemsListRefresh(frmProductsEdit.lvwItems, intProductID, "", "")

    End Sub

    Public Sub CreateProductListViewGroups(ByVal objListView As ListView, ByVal strGroupBy As String)
        'Create Listview groups

        Dim DR As DataRow
        Dim DS As DataSet
        Dim I As Integer
        Dim J As Integer

        ' An empty group key only clears groups, and the list's visibility is left as it is.
        If strGroupBy = "" Then
            objListView.Groups.Clear()
            Exit Sub
        End If

        objListView.Visible = False

        objListView.Groups.Clear()

        Select Case strGroupBy
            Case "Company"
                DS = frmMain.Products.ListProducts(" where deleted=0")
                ' One group is added per non-deleted product row with column 5 as its header, so
                ' equal values give duplicate headers.
                For Each DR In DS.Tables("products").Rows
                    objListView.Groups.Add(New ListViewGroup(DR.Item(5).ToString))
                Next DR

                For J = 0 To objListView.Items.Count - 1
                    For I = 0 To objListView.Groups.Count - 1
                        ' ListViewGroup.ToString returns the header. The inner loop does not stop
                        ' at a match, so with two groups headed "Acme", an "Acme" item ends up in
                        ' the later one; items whose text matches no header stay ungrouped.
                        If objListView.Items(J).SubItems(4).Text = objListView.Groups(I).ToString Then
                            objListView.Items(J).Group = objListView.Groups(I)
                        End If
                    Next I
                Next J

                DS = Nothing
                DR = Nothing

            Case "Product"
                DS = frmMain.Products.ListProducts(" where deleted=0")
                For Each DR In DS.Tables("products").Rows
                    ' Groups here are headed by column 1, and items are matched on their name
                    ' subitem, index 1.
                    objListView.Groups.Add(New ListViewGroup(DR.Item(1).ToString))
                Next DR

                For J = 0 To objListView.Items.Count - 1
                    For I = 0 To objListView.Groups.Count - 1
                        If objListView.Items(J).SubItems(1).Text = objListView.Groups(I).ToString Then
                            objListView.Items(J).Group = objListView.Groups(I)
                        End If
                    Next I
                Next J

                DS = Nothing
                DR = Nothing

        End Select

        objListView.Visible = True

    End Sub

    Public Sub LoadProductItemForEdit(ByVal intItemID As Integer, ByVal intProductID As Integer, ByVal objListView As ListView, ByVal strGroupBy As String, ByVal strFilter As String)

        If frmMain.intEditViewMDI = 1 Then
            frmProductItemsEdit.MdiParent = frmMain
        End If

        If frmMain.intEditViewMAX = 1 Then
            frmProductItemsEdit.WindowState = FormWindowState.Maximized
        End If


        ' Shown before filling, as in LoadProductForEdit; the same default-instance reuse applies.
        frmProductItemsEdit.Show()
        frmProductItemsEdit.Focus()

        frmProductItemsEdit.objProductItemListView = objListView
        frmProductItemsEdit.intItemsProductID = intProductID

        Dim Dataset As DataSet
        Dim DR As DataRow

        Dataset = frmMain.Products.GetProductItemForEdit(intItemID)

        For Each DR In Dataset.Tables("productitem").Rows
            frmProductItemsEdit.Tag = DR.Item("id").ToString()
            ' The id is given as text so it matches the String id values the product combo is
            ' bound to, e.g. "7".
            frmProductItemsEdit.cboProduct.SelectedValue = DR.Item("productid").ToString()
            frmProductItemsEdit.txtDescription.Text = DR.Item("description").ToString()
            frmProductItemsEdit.txtItemPrice.Text = DR.Item("itemprice").ToString()
            frmProductItemsEdit.txtSalesPrice.Text = DR.Item("salesprice").ToString()
            frmProductItemsEdit.txtDiscountAllowed.Text = DR.Item("discountallowed").ToString()
            frmProductItemsEdit.cboCurrency.Text = DR.Item("salescurrency").ToString()
            ' The text is compared numerically with 1, so "1" ticks the box and "0" clears it.
            If DR.Item("isactive").ToString = 1 Then
                frmProductItemsEdit.chkActive.Checked = True
            Else
                frmProductItemsEdit.chkActive.Checked = False
            End If
        Next DR

        Dataset = Nothing
        DR = Nothing

    End Sub


    Public Sub ProductItemsListRefresh(ByVal objListView As ListView, ByVal intProductID As Integer, ByVal strGroupBy As String, ByVal strFilter As String)

        Dim objData As DataSet
        Dim objLVItem As ListViewItem
        Dim objDR As DataRow

        ' Only items of intProductID are fetched; strGroupBy has no effect in this method.
        objData = frmMain.Products.ListProductItem(intProductID, strFilter)

        objListView.Items.Clear()
        objListView.ListViewItemSorter = Nothing

        objListView.BeginUpdate()
        objListView.Visible = False

        For Each objDR In objData.Tables("productitems").Rows
            objLVItem = objListView.Items.Add(objDR.Item("id").ToString)
            objLVItem.SubItems.Add(objDR.Item("description").ToString)
            objLVItem.SubItems.Add(objDR.Item("itemprice").ToString)
            objLVItem.SubItems.Add(objDR.Item("salesprice").ToString)
            objLVItem.SubItems.Add(objDR.Item("discountallowed").ToString)
            ' isactive is shown as Yes or No in the last column, by the same numeric test used on
            ' the edit form.
            If objDR.Item("isactive").ToString = 1 Then
                objLVItem.SubItems.Add("Yes")
            Else
                objLVItem.SubItems.Add("No")
            End If
        Next objDR

        objListView.EndUpdate()
        objListView.Visible = True

        objData = Nothing
        objDR = Nothing

    End Sub

    Public Sub ListProductItemsCombo(ByVal intProductID As Integer, ByVal cboBox As ComboBox)

        Dim NewRow As DataRow
        Dim objDSCombo As DataSet
        Dim objDRCombo As DataRow
        Dim objDTComboTable As DataTable

        objDTComboTable = New System.Data.DataTable
        objDTComboTable.Columns.Add("id")
        objDTComboTable.Columns.Add("value")

        ' An empty filter is passed, so all of this product's items returned by ListProductItem
        ' are listed.
        objDSCombo = frmMain.Products.ListProductItem(intProductID, "")

        cboBox.DataSource = Nothing
        cboBox.Items.Clear()
        cboBox.Visible = False

        NewRow = objDTComboTable.NewRow
        ' The blank first entry has id "0", as in ListProductsCombo.
        NewRow.Item("id") = 0
        NewRow.Item("value") = " "

        objDTComboTable.Rows.Add(NewRow)

        For Each objDRCombo In objDSCombo.Tables("productitems").Rows
            NewRow = objDTComboTable.NewRow
            NewRow.Item("id") = objDRCombo.Item("id").ToString
            NewRow.Item("value") = objDRCombo.Item("description").ToString
            objDTComboTable.Rows.Add(NewRow)
        Next

        cboBox.DataSource = objDTComboTable
        cboBox.DisplayMember = "value"
        cboBox.ValueMember = "id"
        cboBox.Visible = True

        objDSCombo = Nothing
        objDTComboTable = Nothing
        NewRow = Nothing

    End Sub

    ''' <summary>
    ''' Gives an empty string when no product row is found, or the name from the last row if there
    ''' are several.
    ''' </summary>
    Public Function ReturnProductname(ByVal intProductID As Integer) As String

        Dim objDS As DataSet
        Dim objDR As DataRow
        Dim strProduct As String = ""

        objDS = frmMain.Products.GetProductForEdit(intProductID)

        For Each objDR In objDS.Tables("product").Rows
            strProduct = objDR.Item("name").ToString
        Next objDR

        objDS = Nothing
        objDR = Nothing

        Return strProduct

    End Function

    Public Sub ListProductItemsDefaultValues(ByVal intProductItemID As Integer, ByVal objTextSalesPrice As TextBox, ByVal objComboCurrency As ComboBox)

        Dim objDS As DataSet
        Dim objDR As DataRow

        objDS = frmMain.Products.GetProductItemForEdit(intProductItemID)

        ' Only the sales price and currency are copied; if no row exists, both controls keep their
        ' current text.
        For Each objDR In objDS.Tables("productitem").Rows
            objTextSalesPrice.Text = objDR.Item("salesprice").ToString
            objComboCurrency.Text = objDR.Item("salescurrency").ToString
        Next objDR

        objDS = Nothing
        objDR = Nothing

    End Sub

End Module
