''' <summary>
''' Declares the contract for knowledgebase articles: listing, add, update, delete, edit read and a
''' duplicate check over number, title and URL. Only AddKB takes intLinkCaseID, so an article can be
''' tied to a case only at creation through this interface.
''' </summary>
Public Interface Knowledgebase

	Event LibKnowledgebaseCalled(ByVal message As String)

	Function ListKB(ByVal strFilter As String) As DataSet

	Function AddKB(ByVal strKBNum As String, ByVal intProductID As Integer, ByVal strTitle As String, ByVal strArticle As String, ByVal strURL As String, ByVal intCurrentUser As Integer, ByVal intDeleted As Integer, ByVal intLinkCaseID As Integer) As Integer

	Function UpdateKB(ByVal intKBID As Integer, ByVal strKBNum As String, ByVal intProductID As Integer, ByVal strTitle As String, ByVal strArticle As String, ByVal strURL As String, ByVal intCurrentUser As Integer, ByVal intDeleted As Integer) As Integer

	Function DeleteKB(ByVal intKBID As Integer, ByVal strKBListID As String) As Integer

	Function GetKBForEdit(ByVal intKBID As Integer) As DataSet

	Function CheckKBDuplicateData(ByVal strKBNumber As String, ByVal strTitle As String, ByVal strURL As String) As String

End Interface
