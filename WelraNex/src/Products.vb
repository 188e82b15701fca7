''' <summary>
''' Declares the contract for products and their price items: product list, add, update, delete and
''' edit read, then per-product items that are activated or inactivated, since the interface has no
''' item delete. It also copies an item to other products and runs a duplicate check. Prices and
''' currency travel as Strings throughout.
''' </summary>
Public Interface Products

	Event LibProductsCalled(ByVal message As String)

	Function ListProducts(ByVal strFilter As String) As DataSet

	Function AddProduct(ByVal strName As String, ByVal strDescription As String, ByVal strNotes As String, ByVal strURL As String, ByVal strCompany As String, ByVal intDeleted As Integer) As Integer

	Function UpdateProduct(ByVal intProductID As Integer, ByVal strName As String, ByVal strDescription As String, ByVal strNotes As String, ByVal strURL As String, ByVal strCompany As String, ByVal intDeleted As Integer) As Integer

	Function DeleteProduct(ByVal intProductID As Integer, ByVal strProductListID As String) As Integer

	Function GetProductForEdit(ByVal intProductID As Integer) As DataSet

	Function ListProductItem(ByVal intProductID As Integer, ByVal strFilter As String) As DataSet

	''' <summary>
	''' Item price, sale price, currency and strDiscountAllowed are Strings; intCreatedBy is last in
	''' both Add and Update.
	''' </summary>
	Function AddProductItem(ByVal intProductID As Integer, ByVal strDescription As String, ByVal strItemPrice As String, ByVal strSalePrice As String, ByVal strCurrency As String, ByVal strDiscountAllowed As String, ByVal intActive As Integer, ByVal intCreatedBy As Integer) As Integer

	Function UpdateProductItem(ByVal intItemID As Integer, ByVal intProductID As Integer, ByVal strDescription As String, ByVal strItemPrice As String, ByVal strSalePrice As String, ByVal strCurrency As String, ByVal strDiscountAllowed As String, ByVal intActive As Integer, ByVal intCreatedBy As Integer) As Integer

	Function ActivateProductItem(ByVal intItemID As Integer, ByVal strItemListID As String) As Integer

	Function InactivateProductItem(ByVal intItemID As Integer, ByVal strItemListID As String) As Integer

	Function GetProductItemForEdit(ByVal intItemID As Integer) As DataSet

	''' <summary>
	''' Takes the source intPriceItemID with both a single intNewProductID and a
	''' strNewProductListID, the same ID-plus-list pair the Delete methods use, then intUserID.
	''' </summary>
	Function DuplicateProductItem(ByVal intPriceItemID As Integer, ByVal intNewProductID As Integer, ByVal strNewProductListID As String, ByVal intUserID As Integer) As Integer

	''' <summary>
	''' Spans both product fields and price-item fields, so one call checks both levels.
	''' </summary>
	Function CheckProductsDuplicateData(ByVal strName As String, ByVal strDescription As String, ByVal strURL As String, ByVal strCompany As String, ByVal strItemDescription As String, ByVal strItemPrice As String, ByVal strItemSalesPrice As String) As String

End Interface
