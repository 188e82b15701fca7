''' <summary>
''' Declares the contract for contact records: listing by filter, add, update, delete, edit and
''' preview reads, per-contact lists of activities, Opps and accounts, and linking a contact to an
''' account. Writes return Integer, while the duplicate check and e-mail lookup return String,
''' matching the Accounts interface.
''' </summary>
Public Interface Contacts

	Event LibContactsCalled(ByVal message As String)

	Function ListContacts(ByVal strFilter As String) As DataSet

	''' <summary>
	''' Accepts intLinkAccountID, intLinkOppID, intLinkCaseID and, last after strState,
	''' intLinkLeadID. UpdateContact takes none of them, and LinkContact covers only accounts.
	''' </summary>
	Function AddContact(ByVal intCustomerID As Integer, ByVal intUserID As Integer, ByVal strTitle As String, ByVal strFirstName As String, ByVal strLastName As String, ByVal strPhone As String, ByVal strFax As String, ByVal strMobile As String, ByVal strEMail As String, ByVal strCompany As String, ByVal strAddress As String, ByVal strNotes As String, ByVal intIsActive As Integer, ByVal intIsOutlookImp As Integer, ByVal intDeleted As Integer, ByVal intLinkAccountID As Integer, ByVal intLinkOppID As Integer, ByVal strzipcode As String, ByVal intLinkCaseID As Integer, ByVal intAssignedTo As Integer, ByVal strState As String, ByVal intLinkLeadID As Integer) As Integer

	''' <summary>
	''' Puts strCustomFieldsQuery between intDeleted and strzipcode, the same slot UpdateAccount
	''' uses.
	''' </summary>
	Function UpdateContact(ByVal intContactID As Integer, ByVal intCustomerID As Integer, ByVal intUserID As Integer, ByVal strTitle As String, ByVal strFirstName As String, ByVal strLastName As String, ByVal strPhone As String, ByVal strFax As String, ByVal strMobile As String, ByVal strEMail As String, ByVal strCompany As String, ByVal strAddress As String, ByVal strNotes As String, ByVal intIsActive As Integer, ByVal intIsOutlookImp As Integer, ByVal intDeleted As Integer, ByVal strCustomFieldsQuery As String, ByVal strzipcode As String, ByVal intAssignedTo As Integer, ByVal strState As String) As Integer

	Function DeleteContact(ByVal intContactID As Integer, ByVal strContactListID As String) As Integer

	Function GetContactForEdit(ByVal intContactID As Integer) As DataSet

	Function GetContactPreview(ByVal intContactID As Integer) As DataSet

	Function ListContactsCombo(ByVal strFilter As String) As DataSet

	Function ListActivitiesForContact(ByVal intContactID As Integer) As DataSet

	Function ListOppsForContact(ByVal intContactID As Integer) As DataSet

	Function ListAccountsForContact(ByVal intContactID As Integer) As DataSet

	''' <summary>
	''' LinkContact and DeleteContactLink take the same two Integers, contact first and account
	''' second.
	''' </summary>
	Function LinkContact(ByVal intContactID As Integer, ByVal intAccountID As Integer) As Integer

	Function DeleteContactLink(ByVal intContactID As Integer, ByVal intAccountID As Integer) As Integer

	Function UpdateContactCustomFields(ByVal strUpdateQuery As String) As Integer

	''' <summary>
	''' Checks eight strings, including strCompany, which the account check does not take.
	''' </summary>
	Function CheckContactsDuplicateData(ByVal strFirstName As String, ByVal strLastName As String, ByVal strEMail As String, ByVal strAddress As String, ByVal strPhone As String, ByVal strFax As String, ByVal strMobile As String, ByVal strCompany As String) As String

	Function SearchForContactID(ByVal strEMail As String) As String

End Interface
