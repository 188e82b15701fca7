''' <summary>
''' Declares the contract for support cases: listing within a support folder, add, update, delete,
''' edit and preview reads, case history, statuses, per-user folders with their stored query, and
''' links from a case to accounts, contacts and KB entries. A folder ID read from
''' ListSupportCasesFolders fits both ListSupportCases and GetSupportCaseFolderQuery.
''' </summary>
Public Interface CustomerService

	Event LibCustomerServiceCalled(ByVal message As String)

	''' <summary>
	''' Takes a filter string together with a folder ID.
	''' </summary>
	Function ListSupportCases(ByVal strFilter As String, ByVal intSupportFolderID As Integer) As DataSet

	''' <summary>
	''' intEnteredBy, intFoundBy and intAssignedTo are adjacent Integers, so their order must be
	''' kept; UpdateSupportCase repeats the list after intSupportCaseID and adds
	''' strCustomFieldsQuery at the end.
	''' </summary>
	Function AddSupportCase(ByVal intParentID As Integer, ByVal intStatusID As Integer, ByVal strResolution As String, ByVal strCaseNumber As String, ByVal strSummary As String, ByVal strDescription As String, ByVal strWorkaround As String, ByVal strStepstoReproduce As String, ByVal intEnteredBy As Integer, ByVal intFoundBy As Integer, ByVal intAssignedTo As Integer, ByVal intProductID As Integer, ByVal intDeleted As Integer) As Integer

	Function UpdateSupportCase(ByVal intSupportCaseID As Integer, ByVal intParentID As Integer, ByVal intStatusID As Integer, ByVal strResolution As String, ByVal strCaseNumber As String, ByVal strSummary As String, ByVal strDescription As String, ByVal strWorkaround As String, ByVal strStepstoReproduce As String, ByVal intEnteredBy As Integer, ByVal intFoundBy As Integer, ByVal intAssignedTo As Integer, ByVal intProductID As Integer, ByVal intDeleted As Integer, ByVal strCustomFieldsQuery As String) As Integer

	Function DeleteSupportCase(ByVal intSupportCaseID As Integer, ByVal strSupportCaseListID As String) As Integer

	Function GetSupportCaseForEdit(ByVal intSupportCaseID As Integer) As DataSet

	Function GetSupportCasePreview(ByVal intSupportCaseID As Integer) As DataSet

	Function ListSupportCaseHistory(ByVal intCaseID As Integer, ByVal strFilter As String) As DataSet

	Function ListSupportCasesStatus(ByVal strFilter As String) As DataSet

	Function ListSupportCasesFolders(ByVal intUserID As Integer) As DataSet

	Function GetSupportCaseFolderQuery(ByVal intSupportFolderID As Integer) As String

	Function UpdateSupportCaseCustomFields(ByVal strUpdateQuery As String) As Integer

	''' <summary>
	''' LinkSupportCase and DeleteSupportCaseLink take the case ID and then the account, contact and
	''' KB IDs, in that order.
	''' </summary>
	Function LinkSupportCase(ByVal intCaseID As Integer, ByVal intAccountID As Integer, ByVal intContactID As Integer, ByVal intKBID As Integer) As Integer

	Function DeleteSupportCaseLink(ByVal intCaseID As Integer, ByVal intAccountID As Integer, ByVal intContactID As Integer, ByVal intKBID As Integer) As Integer

	Function ListContactsForCase(ByVal intCaseID As Integer) As DataSet

	Function ListAccountsForCase(ByVal intCaseID As Integer) As DataSet

	Function ListKBsForCase(ByVal intCaseID As Integer) As DataSet

	Function CheckCasesDuplicateData(ByVal strSummary As String) As String

End Interface
