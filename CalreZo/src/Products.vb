Imports System.Data.OleDb
Imports System.Data.SqlTypes
Imports ADODB
Imports WelraNex
''' <summary>
''' Serves the product catalogue. Each method checks the connection, runs SQL against the products
''' and products_price tables through ServerConnection, and reports failures by logging through
''' AdminCustom. Instead of throwing, it then returns a neutral value: 0, an empty string or an
''' unfilled DataSet. Because the class inherits MarshalByRefObject, remoting clients can call an
''' instance by reference.
''' </summary>
Public Class Products
    Inherits MarshalByRefObject
    Implements WelraNex.Products
    Private Event LibCalled(ByVal message As String) Implements WelraNex.Products.LibProductsCalled
    ''' <summary>
    ''' Each Products instance owns its own Common and AdminCustom. Every public method calls
    ''' CheckConnection on this Common object before its first query.
    ''' </summary>
    Dim ServerConnection As New Common
    Dim AdminCustom As New AdminCustom

    ''' <summary>
    ''' Returns the products rows matching strFilter in a table named "products". strFilter is
    ''' appended verbatim after "Select * From products ", so the caller supplies the whole clause
    ''' including Where, for example "Where deleted=0". An empty filter returns all rows,
    ''' soft-deleted ones included.
    ''' </summary>
    Public Function ListProducts(ByVal strFilter As String) As DataSet Implements WelraNex.Products.ListProducts
        Dim adAdministratorCustom As New OleDbDataAdapter
        Dim dsAdministratorCustom As New DataSet
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Try
            ' Binary remoting format is used when the DataSet is serialized back to a remoting
            ' client.
            dsAdministratorCustom.RemotingFormat = SerializationFormat.Binary
            rs = ServerConnection.cn.Execute("Select * From products " & strFilter)
            ' This OleDbDataAdapter overload takes an ADO Recordset and copies its columns and
            ' rows into a DataTable named "products".
            adAdministratorCustom.Fill(dsAdministratorCustom, rs, "products")
            Return dsAdministratorCustom
        Catch ex As Exception
            ' The error is logged with the method name as a prefix, and the caller gets the
            ' DataSet as it stands. Callers must therefore check for a missing table rather than
            ' expect an exception.
            AdminCustom.AddLog(0, "ListProducts: " & ex.Message, 0, "")
            ' The state bitmask test calls Close only while the recordset is still open, so
            ' cleanup skips recordsets that were never opened or are already closed.
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return dsAdministratorCustom
        End Try
    End Function

    ''' <summary>
    ''' Inserts one products row and returns its new identity, or 0 on any error. intDeleted is
    ''' stored as given, so a product can be created already marked deleted.
    ''' </summary>
    Public Function AddProduct(ByVal strName As String, ByVal strDescription As String, ByVal strNotes As String, ByVal strURL As String, ByVal strCompany As String, ByVal intDeleted As Integer) As Integer Implements WelraNex.Products.AddProduct
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Dim strDate As String
        Try
            ' The date text comes from the server's local clock as day/month/year. Day and month
            ' are not zero-padded, and the order does not depend on culture settings.
            strDate = System.DateTime.Now.Day & "/" & System.DateTime.Now.Month & "/" & System.DateTime.Now.Year

            ' A dynamic cursor with optimistic locking gives an updatable recordset that AddNew
            ' can append to. The Where clause only limits which existing rows are loaded and has
            ' no effect on the new row.
            rs.Open("Select * From products Where deleted=" & CStr(intDeleted), ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            'save date
            rs.AddNew()
            rs.Fields("name").Value = strName
            rs.Fields("description").Value = strDescription
            rs.Fields("notes").Value = strNotes
            rs.Fields("url").Value = strURL
            rs.Fields("company").Value = strCompany
            rs.Fields("datecreated").Value = strDate
            rs.Fields("deleted").Value = intDeleted
            ' Update writes the new row. The recordset is closed before being reused for the
            ' identity query.
            rs.Update()
            rs.Close()

            'get the last insert id            
            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            Dim strReturn As String
            ' @@IDENTITY yields the last identity value generated on this connection, so the query
            ' must follow Update on the same connection. The value is held as a string and
            ' converted to Integer by the Return.
            strReturn = rs.Fields(0).Value
            rs = Nothing
            strDate = Nothing
            Return strReturn
        Catch ex As Exception
            AdminCustom.AddLog(0, "AddProduct: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            strDate = Nothing
            ' A 0 means the insert or the identity lookup failed, and the cause is only in the
            ' log. If the failure came after Update, the row may already be saved.
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Overwrites the editable columns of the product whose id is intProductID and returns that id.
    ''' It returns 0 when no such row exists or an error occurs. datecreated is left untouched, and
    ''' passing intDeleted=1 soft-deletes the product just as DeleteProduct does.
    ''' </summary>
    Public Function UpdateProduct(ByVal intProductID As Integer, ByVal strName As String, ByVal strDescription As String, ByVal strNotes As String, ByVal strURL As String, ByVal strCompany As String, ByVal intDeleted As Integer) As Integer Implements WelraNex.Products.UpdateProduct
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Try
            rs.Open("Select * From products Where id=" & CStr(intProductID), ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            ' BOF or EOF right after opening means the id matched no row. Returning here keeps the
            ' field writes and Update from running against an empty recordset.
            If rs.BOF Or rs.EOF Then
                rs.Close()
                rs = Nothing
                Return 0
            End If

            rs.Fields("name").Value = strName
            rs.Fields("description").Value = strDescription
            rs.Fields("notes").Value = strNotes
            rs.Fields("url").Value = strURL
            rs.Fields("company").Value = strCompany
            rs.Fields("deleted").Value = intDeleted
            rs.Update()
            rs.Close()
            rs = Nothing
            Return intProductID
        Catch ex As Exception
            AdminCustom.AddLog(0, "UpdateProduct: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Soft-deletes products by setting deleted=1 instead of removing rows, so ListProducts still
    ''' returns them unless its filter excludes them. A non-zero intProductID marks that single
    ''' product, and 0 switches to the comma-separated strProductListID. Returns 1 on success, or 0
    ''' after a logged error.
    ''' </summary>
    Public Function DeleteProduct(ByVal intProductID As Integer, ByVal strProductListID As String) As Integer Implements WelraNex.Products.DeleteProduct
        ServerConnection.CheckConnection()
        Try
            Dim intCount As Integer
            ' Because 0 selects list mode, a product whose id is 0 cannot be targeted on its own.
            If intProductID = 0 Then
                Dim strListID() As String
                ' For "12,,7", Split gives the three tokens "12", "" and "7". The empty token is
                ' skipped below, so products 12 and 7 are marked deleted.
                strListID = Split(strProductListID, ",")
                Dim intUpperIndex As Integer = strListID.GetLength(0)
                For intCount = 0 To intUpperIndex - 1
                    ' Comparing with "" is true for any non-empty token. CInt throws on a
                    ' non-numeric token such as "abc", which jumps to the Catch and returns 0.
                    ' Updates already run for earlier ids in the list are not undone by this
                    ' method.
                    If strListID(intCount) > "" Then
                        ServerConnection.cn.Execute("Update products Set deleted=1 Where id=" & CInt(strListID(intCount)))
                    End If
                Next
                Return 1
            Else
                ServerConnection.cn.Execute("Update products Set deleted=1 Where id=" & intProductID)
                Return 1
            End If

        Catch ex As Exception
            AdminCustom.AddLog(0, "DeleteProduct: " & ex.Message, 0, "")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Fetches one product by id into a table named "product", with the same binary format and
    ''' error handling as ListProducts.
    ''' </summary>
    Public Function GetProductForEdit(ByVal intProductID As Integer) As DataSet Implements WelraNex.Products.GetProductForEdit
        Dim adAdministratorCustom As New OleDbDataAdapter
        Dim dsAdministratorCustom As New DataSet
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Try
            dsAdministratorCustom.RemotingFormat = SerializationFormat.Binary
            rs = ServerConnection.cn.Execute("select * from products where id=" & intProductID)
            adAdministratorCustom.Fill(dsAdministratorCustom, rs, "product")
            Return dsAdministratorCustom
        Catch ex As Exception
            AdminCustom.AddLog(0, "GetProductForEdit: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return dsAdministratorCustom
        End Try
    End Function

    ''' <summary>
    ''' Lists one product's price items into the table "productitems". strFilter follows the id with
    ''' no space, so it must begin with one: intProductID 4 and filter " and isactive=1" give
    ''' "...where productid=4 and isactive=1". An empty filter lists all items of that product.
    ''' </summary>
    Public Function ListProductItem(ByVal intProductID As Integer, ByVal strFilter As String) As DataSet Implements WelraNex.Products.ListProductItem
        Dim adAdministratorCustom As New OleDbDataAdapter
        Dim dsAdministratorCustom As New DataSet
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Try
            dsAdministratorCustom.RemotingFormat = SerializationFormat.Binary
            rs = ServerConnection.cn.Execute("Select * From products_price where productid=" & intProductID & strFilter)
            adAdministratorCustom.Fill(dsAdministratorCustom, rs, "productitems")
            Return dsAdministratorCustom
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListProductItem: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return dsAdministratorCustom
        End Try
    End Function

    Public Function AddProductItem(ByVal intProductID As Integer, ByVal strDescription As String, ByVal strItemPrice As String, ByVal strSalePrice As String, ByVal strCurrency As String, ByVal strDiscountAllowed As String, ByVal intActive As Integer, ByVal intCreatedBy As Integer) As Integer Implements WelraNex.Products.AddProductItem
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Dim strDate As String
        Try
            strDate = System.DateTime.Now.Day & "/" & System.DateTime.Now.Month & "/" & System.DateTime.Now.Year

            ' As in AddProduct, the isactive filter only narrows the rows loaded. The dynamic
            ' optimistic cursor is what lets AddNew append.
            rs.Open("Select * From products_price Where isactive=" & CStr(intActive), ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rs.AddNew()
            rs.Fields("productid").Value = intProductID
            rs.Fields("description").Value = strDescription
            rs.Fields("itemprice").Value = strItemPrice
            rs.Fields("salesprice").Value = strSalePrice
            rs.Fields("salescurrency").Value = strCurrency
            rs.Fields("discountallowed").Value = strDiscountAllowed
            rs.Fields("isactive").Value = intActive
            rs.Fields("datecreated").Value = strDate
            rs.Fields("createdby").Value = intCreatedBy
            rs.Update()
            rs.Close()

            'get the last insert id            
            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            Dim strReturn As String
            ' This must follow Update on the same connection so that @@IDENTITY refers to this
            ' insert.
            strReturn = rs.Fields(0).Value
            rs = Nothing
            strDate = Nothing
            Return strReturn
        Catch ex As Exception
            AdminCustom.AddLog(0, "AddProductItem: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            strDate = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Rewrites a price item's columns and returns intItemID, or 0 when the id has no row or an
    ''' error occurs. Writing productid can move the item to another product. datecreated and
    ''' createdby are not written, so intCreatedBy has no effect here.
    ''' </summary>
    Public Function UpdateProductItem(ByVal intItemID As Integer, ByVal intProductID As Integer, ByVal strDescription As String, ByVal strItemPrice As String, ByVal strSalePrice As String, ByVal strCurrency As String, ByVal strDiscountAllowed As String, ByVal intActive As Integer, ByVal intCreatedBy As Integer) As Integer Implements WelraNex.Products.UpdateProductItem
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Try
            rs.Open("Select * From products_price Where id=" & CStr(intItemID), ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            ' Same no-row guard as UpdateProduct.
            If rs.BOF Or rs.EOF Then
                rs.Close()
                rs = Nothing
                Return 0
            End If

            rs.Fields("productid").Value = intProductID
            rs.Fields("description").Value = strDescription
            rs.Fields("itemprice").Value = strItemPrice
            rs.Fields("salesprice").Value = strSalePrice
            rs.Fields("salescurrency").Value = strCurrency
            rs.Fields("discountallowed").Value = strDiscountAllowed
            rs.Fields("isactive").Value = intActive
            rs.Update()
            rs.Close()
            rs = Nothing
            Return intItemID
        Catch ex As Exception
            AdminCustom.AddLog(0, "UpdateProductItem: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Sets isactive=0 on one price item, or on each id in the comma-separated strItemListID when
    ''' intItemID is 0. Empty tokens are skipped, as in DeleteProduct. An error is logged and ends
    ''' the loop at the failing id, leaving earlier ids inactive.
    ''' </summary>
    Public Function InactivateProductItem(ByVal intItemID As Integer, ByVal strItemListID As String) As Integer Implements WelraNex.Products.InactivateProductItem
        ServerConnection.CheckConnection()
        Try
            Dim intCount As Integer
            If intItemID = 0 Then
                Dim strListID() As String
                strListID = Split(strItemListID, ",")
                Dim intUpperIndex As Integer = strListID.GetLength(0)
                For intCount = 0 To intUpperIndex - 1
                    If strListID(intCount) > "" Then
                        ServerConnection.cn.Execute("update products_price set isactive=0 where id=" & CInt(strListID(intCount)))
                    End If
                Next
            Else
                ServerConnection.cn.Execute("update products_price set isactive=0 where id=" & intItemID)
            End If

        Catch ex As Exception
            AdminCustom.AddLog(0, "InactivateProductItem: " & ex.Message, 0, "")
        End Try
    End Function

    ''' <summary>
    ''' Mirrors InactivateProductItem but sets isactive=1, with the same list rules. For example,
    ''' "3,,5" activates items 3 and 5.
    ''' </summary>
    Public Function ActivateProductItem(ByVal intItemID As Integer, ByVal strItemListID As String) As Integer Implements WelraNex.Products.ActivateProductItem
        ServerConnection.CheckConnection()
        Try
            Dim intCount As Integer
            If intItemID = 0 Then
                Dim strListID() As String
                strListID = Split(strItemListID, ",")
                Dim intUpperIndex As Integer = strListID.GetLength(0)
                For intCount = 0 To intUpperIndex - 1
                    If strListID(intCount) > "" Then
                        ServerConnection.cn.Execute("update products_price set isactive=1 where id=" & CInt(strListID(intCount)))
                    End If
                Next
            Else
                ServerConnection.cn.Execute("update products_price set isactive=1 where id=" & intItemID)
            End If

        Catch ex As Exception
            AdminCustom.AddLog(0, "ActivateProductItem: " & ex.Message, 0, "")
        End Try
    End Function

    ''' <summary>
    ''' Fetches one price item by id into the table "productitem", with the same binary format and
    ''' error handling as GetProductForEdit.
    ''' </summary>
    Public Function GetProductItemForEdit(ByVal intItemID As Integer) As DataSet Implements WelraNex.Products.GetProductItemForEdit
        Dim adAdministratorCustom As New OleDbDataAdapter
        Dim dsAdministratorCustom As New DataSet
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Try
            dsAdministratorCustom.RemotingFormat = SerializationFormat.Binary
            rs = ServerConnection.cn.Execute("select * from products_price where id=" & intItemID)
            adAdministratorCustom.Fill(dsAdministratorCustom, rs, "productitem")
            Return dsAdministratorCustom
        Catch ex As Exception
            AdminCustom.AddLog(0, "GetProductItemForEdit: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return dsAdministratorCustom
        End Try
    End Function

    ''' <summary>
    ''' Copies one price item to another product, or to each product in the comma-separated
    ''' strNewProductListID when intNewProductID is 0. Copies keep the description, prices, currency
    ''' and discount flag, but are always created active with intUserID as creator. Returns 1 once
    ''' the source item has been read, or 0 if reading it failed.
    ''' </summary>
    Public Function DuplicateProductItem(ByVal intPriceItemID As Integer, ByVal intNewProductID As Integer, ByVal strNewProductListID As String, ByVal intUserID As Integer) As Integer Implements WelraNex.Products.DuplicateProductItem
        ServerConnection.CheckConnection()
        Dim strNewProductID As Integer
        Dim rs As New ADODB.Recordset
        Dim strDescription As String
        Dim strItemPrice As String
        Dim strSalesPrice As String
        Dim strCurrency As String
        Dim intDiscountAllowed As Integer

        Dim strDate As String
        strDate = System.DateTime.Now.Day & "/" & System.DateTime.Now.Month & "/" & System.DateTime.Now.Year

        Try
            'get Products_Price Information
            rs = ServerConnection.cn.Execute("select * from products_price where id=" & intPriceItemID)
            ' If intPriceItemID matches no row, the recordset is at EOF and reading Fields throws.
            ' Control then lands in the Catch and returns 0 before any copy is made.
            strDescription = rs.Fields("description").Value
            strItemPrice = rs.Fields("itemprice").Value
            strSalesPrice = rs.Fields("salesprice").Value
            strCurrency = rs.Fields("salescurrency").Value
            intDiscountAllowed = rs.Fields("discountallowed").Value
            rs.Close()
            rs = Nothing

            ' With product list "3,8" and source item 20, AddProductItem is called twice, and
            ' products 3 and 8 each gain a new active item carrying item 20's values.
            If intNewProductID = 0 Then
                'loop thru the product list and adds the items to each new product
                Dim strListID() As String
                strListID = Split(strNewProductListID, ",")
                Dim intLowerBound, intUpperBound, intCount As Integer
                intUpperBound = strListID.GetLength(0)
                intLowerBound = 0

                For intCount = intLowerBound To intUpperBound - 1
                    If strListID(intCount) > "" Then
                        ' AddProductItem logs its own errors and returns 0 rather than throwing. A
                        ' failed copy therefore neither stops the loop nor changes the 1 returned
                        ' below.
                        strNewProductID = AddProductItem(strListID(intCount), strDescription, strItemPrice, strSalesPrice, strCurrency, intDiscountAllowed, 1, intUserID)
                    End If
                Next
                Return 1
            Else
                'just add one item
                strNewProductID = AddProductItem(intNewProductID, strDescription, strItemPrice, strSalesPrice, strCurrency, intDiscountAllowed, 1, intUserID)
                Return 1
            End If
        Catch ex As Exception
            rs = Nothing
            AdminCustom.AddLog(0, "DuplicateProductItem: " & ex.Message, 0, "")
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Reports which submitted values already exist, limited to the fields enabled in
    ''' dupfields_check. Each enabled field with a non-empty input triggers one LIKE query, and each
    ''' hit appends a label ending in "; ", giving for example "Product Name Field; URL Field; ".
    ''' Returns "" when no check is enabled, nothing matches, or an error is logged.
    ''' </summary>
    Public Function CheckProductsDuplicateData(ByVal strName As String, ByVal strDescription As String, ByVal strURL As String, ByVal strCompany As String, ByVal strItemDescription As String, ByVal strItemPrice As String, ByVal strItemSalesPrice As String) As String Implements WelraNex.Products.CheckProductsDuplicateData
        Dim rs As New ADODB.Recordset
        Dim rsDupData As New ADODB.Recordset
        Dim strDupFieldsMessage As String = ""
        ServerConnection.CheckConnection()
        Try
            'check what fields are to be checked for dup values
            rs = ServerConnection.cn.Execute("Select * From dupfields_check where tablename='products' and ischeck=1")
            ' With no enabled checks there is nothing to report, so an empty string is returned at
            ' once.
            If rs.BOF Or rs.EOF Then
                rs.Close()
                rs = Nothing
                Return ""
            End If
            While Not rs.EOF
                'products fields
                If rs.Fields("fieldname").Value = "products.name" Then
                    If strName > "" Then
                        ' Single quotes are doubled so that a value containing an apostrophe stays
                        ' inside the SQL literal. No wildcard is added, so the whole value must
                        ' match, but any % or _ in the input act as wildcards. Only products with
                        ' deleted=0 count, so soft-deleted products never register as duplicates.
                        rsDupData = ServerConnection.cn.Execute("select * from products where products.name LIKE '" & Replace(strName, "'", "''") & "' And products.deleted=0")
                        If Not (rsDupData.BOF Or rsDupData.EOF) Then
                            strDupFieldsMessage = strDupFieldsMessage & "Product Name Field; "
                        End If
                    End If
                End If
                If rs.Fields("fieldname").Value = "products.description" Then
                    If strDescription > "" Then
                        rsDupData = ServerConnection.cn.Execute("select * from products where products.description LIKE '" & Replace(strDescription, "'", "''") & "' And products.deleted=0")
                        If Not (rsDupData.BOF Or rsDupData.EOF) Then
                            strDupFieldsMessage = strDupFieldsMessage & "Description Field; "
                        End If
                    End If
                End If
                If rs.Fields("fieldname").Value = "products.url" Then
                    If strURL > "" Then
                        rsDupData = ServerConnection.cn.Execute("select * from products where products.url LIKE '" & Replace(strURL, "'", "''") & "' And products.deleted=0")
                        If Not (rsDupData.BOF Or rsDupData.EOF) Then
                            strDupFieldsMessage = strDupFieldsMessage & "URL Field; "
                        End If
                    End If
                End If
                If rs.Fields("fieldname").Value = "products.company" Then
                    If strCompany > "" Then
                        rsDupData = ServerConnection.cn.Execute("select * from products where products.company LIKE '" & Replace(strCompany, "'", "''") & "' And products.deleted=0")
                        If Not (rsDupData.BOF Or rsDupData.EOF) Then
                            strDupFieldsMessage = strDupFieldsMessage & "Company Field; "
                        End If
                    End If
                End If
                'products price fields
                If rs.Fields("fieldname").Value = "products_price.description" Then
                    If strItemDescription > "" Then
                        ' The price item checks filter on neither isactive nor product, so an
                        ' inactive item on any product still counts as a duplicate.
                        rsDupData = ServerConnection.cn.Execute("select * from products_price where products_price.description LIKE '" & Replace(strItemDescription, "'", "''") & "'")
                        If Not (rsDupData.BOF Or rsDupData.EOF) Then
                            strDupFieldsMessage = strDupFieldsMessage & "Item Description Field; "
                        End If
                    End If
                End If
                If rs.Fields("fieldname").Value = "products_price.itemprice" Then
                    If strItemPrice > "" Then
                        rsDupData = ServerConnection.cn.Execute("select * from products_price where products_price.itemprice LIKE '" & Replace(strItemPrice, "'", "''") & "'")
                        If Not (rsDupData.BOF Or rsDupData.EOF) Then
                            strDupFieldsMessage = strDupFieldsMessage & "Item Price Field; "
                        End If
                    End If
                End If
                If rs.Fields("fieldname").Value = "products_price.salesprice" Then
                    If strItemSalesPrice > "" Then
                        rsDupData = ServerConnection.cn.Execute("select * from products_price where products_price.salesprice LIKE '" & Replace(strItemSalesPrice, "'", "''") & "'")
                        If Not (rsDupData.BOF Or rsDupData.EOF) Then
                            strDupFieldsMessage = strDupFieldsMessage & "Item Sales Price Field; "
                        End If
                    End If
                End If
                ' MoveNext is what lets the While loop reach EOF; without it the loop would repeat
                ' the same config row forever.
                rs.MoveNext()
            End While
            ' rsDupData holds only the result of the last check query, because each Execute above
            ' replaced the previous one.
            rsDupData.Close()
            rsDupData = Nothing
            rs.Close()
            rs = Nothing
            If strDupFieldsMessage > "" Then
                Return strDupFieldsMessage
            Else
                Return ""
            End If

        Catch ex As Exception
            ' Any error, including one from a single check query, discards the labels already
            ' collected and returns "". Callers then see "no duplicates", and the failure shows
            ' only in the log.
            AdminCustom.AddLog(0, "CheckProductsDuplicateData: " & ex.Message, 0, "")
            rs = Nothing
            rsDupData = Nothing
            Return ""
        End Try
    End Function


End Class
