''' <summary>
''' Declares the contract for account records: listing with a filter string, adding, updating,
''' deleting, reads for edit and preview, and lists of activities, Opps, contacts and products for
''' one account, including account products with their own add, update, edit read and delete. Reads
''' return DataSet, writes return Integer, and the duplicate check and e-mail lookup return String.
''' Any implementing class must supply every member and the event, with parameters in exactly the
''' order declared here.
''' </summary>
Public Interface Accounts

	''' <summary>
	''' Carries one message string; an implementing class declares a matching event and marks it
	''' with Implements.
	''' </summary>
	Event LibAccountsCalled(ByVal message As String)

	Function ListAccounts(ByVal strFilter As String) As DataSet

	''' <summary>
	''' Many neighbouring parameters share type String or Integer, so a swapped pair still compiles;
	''' callers must keep the declared order. Flags such as intIsActive and intDeleted are Integer,
	''' not Boolean.
	''' </summary>
	Function AddAccount(ByVal strCustomerNo As String, ByVal intCatID As Integer, ByVal strCustomerName As String, ByVal strAddress As String, ByVal strShipAddress As String, ByVal strTown As String, ByVal strCountry As String, ByVal strPhone As String, ByVal strFax As String, ByVal strMobile As String, ByVal strEMail As String, ByVal strBussArea As String, ByVal intBussSize As Integer, ByVal intIsActive As Integer, ByVal intIsPartner As Integer, ByVal intIsOutlookImp As Integer, ByVal intDeleted As Integer, ByVal intLinkContactID As Integer, ByVal strzipcode As String, ByVal strShipzipcode As String, ByVal intLinkCaseID As Integer, ByVal intAssignedTo As Integer, ByVal strState As String, ByVal strShipState As String) As Integer

	''' <summary>
	''' Compared with AddAccount, this list puts intAccountID first, drops intLinkContactID and
	''' intLinkCaseID, and inserts strCustomFieldsQuery after intDeleted, so an argument list built
	''' for AddAccount cannot be reused here.
	''' </summary>
	Function UpdateAccount(ByVal intAccountID As Integer, ByVal strCustomerNo As String, ByVal intCatID As Integer, ByVal strCustomerName As String, ByVal strAddress As String, ByVal strShipAddress As String, ByVal strTown As String, ByVal strCountry As String, ByVal strPhone As String, ByVal strFax As String, ByVal strMobile As String, ByVal strEMail As String, ByVal strBussArea As String, ByVal intBussSize As Integer, ByVal intIsActive As Integer, ByVal intIsPartner As Integer, ByVal intIsOutlookImp As Integer, ByVal intDeleted As Integer, ByVal strCustomFieldsQuery As String, ByVal strzipcode As String, ByVal strShipzipcode As String, ByVal intAssignedTo As Integer, ByVal strState As String, ByVal strShipState As String) As Integer

	''' <summary>
	''' Takes a single ID and an ID-list string together, the same pair used by many Delete methods
	''' in these interfaces.
	''' </summary>
	Function DeleteAccount(ByVal intAccountID As Integer, ByVal strAccountListID As String) As Integer

	Function GetAccountForEdit(ByVal intAccountID As Integer) As DataSet

	Function GetAccountPreview(ByVal intAccountID As Integer) As DataSet

	Function ListAccountsCombo(ByVal strFilter As String) As DataSet

	Function ListAccountsCategories(ByVal strFilter As String) As DataSet

	Function ListActivitiesForAccount(ByVal intAccountID As Integer) As DataSet

	Function ListOppsForAccount(ByVal intAccountID As Integer) As DataSet

	Function ListContactsForAccount(ByVal intAccountID As Integer) As DataSet

	Function ListProductsForAccount(ByVal intAccountID As Integer) As DataSet

	''' <summary>
	''' Purchase and expiry dates and the sales price are passed as String, not as Date or Decimal.
	''' </summary>
	Function AddAccountProduct(ByVal intCustomerID As Integer, ByVal intProductID As Integer, ByVal strDatePurchased As String, ByVal strDateExipred As String, ByVal strSerial As String, ByVal strQuoteNum As String, ByVal strSalesPrice As String, ByVal strNotes As String, ByVal strCurrency As String, ByVal intPriceID As Integer, ByVal intDeleted As Integer) As Integer

	Function UpdateAccountProduct(ByVal intAccProductID As Integer, ByVal intCustomerID As Integer, ByVal intProductID As Integer, ByVal strDatePurchased As String, ByVal strDateExipred As String, ByVal strSerial As String, ByVal strQuoteNum As String, ByVal strSalesPrice As String, ByVal strNotes As String, ByVal strCurrency As String, ByVal intPriceID As Integer, ByVal intDeleted As Integer) As Integer

	Function GetAccountProductForEdit(ByVal intAccProductID As Integer) As DataSet

	Function DeleteAccountProduct(ByVal intItemID As Integer, ByVal strItemsListID As String) As Integer

	''' <summary>
	''' Takes a whole update query as one string, the same kind of text UpdateAccount accepts in
	''' strCustomFieldsQuery.
	''' </summary>
	Function UpdateAccountsCustomFields(ByVal strUpdateQuery As String) As Integer

	''' <summary>
	''' Returns a String rather than a Boolean, as do the other duplicate checks in these
	''' interfaces.
	''' </summary>
	Function CheckAccountsDuplicateData(ByVal strName As String, ByVal strNumber As String, ByVal strEMail As String, ByVal strAddress As String, ByVal strPhone As String, ByVal strFax As String, ByVal strMobile As String) As String

	Function SearchForAccountID(ByVal strEMail As String) As String
End Interface
