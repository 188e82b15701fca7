''' <summary>
''' Declares the contract for administration data: the server log, countries and currencies with
''' activate and inactivate, file attachments, e-mail templates, list values and custom fields,
''' per-table folders with restriction rows, duplicate-check fields, raw query calls and startup
''' figures. Many members take strDBTable or strTableName first, so one implementation serves
''' several tables and callers pass the table name with every ID. Restriction rows take a folder ID
''' and custom-field list values a field ID, so the parent record must exist first to supply that
''' ID.
''' </summary>
Public Interface AdminCustom

	Event LibAdminCustomCalled(ByVal message As String)

	Function ListServerLog(ByVal strFilter As String) As DataSet

	''' <summary>
	''' AddLog is a Sub, the only member here without a return value, so the caller gets no result
	''' from it.
	''' </summary>
	Sub AddLog(ByVal intLevel As Integer, ByVal strMessage As String, ByVal intErrorNumber As Integer, ByVal strUsername As String)

	Function ListCountries(ByVal strFilter As String) As DataSet

	Function AddCountry(ByVal strCountryName As String, ByVal intIsActive As Integer) As Integer

	Function UpdateCountry(ByVal intCountryID As Integer, ByVal strCountryName As String, ByVal intIsActive As Integer) As Integer

	''' <summary>
	''' InactivateCountry and ActivateCountry take an ID plus a list-ID string, the same shape as
	''' the Delete methods; the currency pair below repeats it.
	''' </summary>
	Function InactivateCountry(ByVal intCountryID As Integer, ByVal strCountryListID As String) As Integer

	Function ActivateCountry(ByVal intCountryID As Integer, ByVal strCountryListID As String) As Integer

	Function GetCountryForEdit(ByVal intCountryID As Integer) As DataSet

	Function ListCurrency(ByVal strFilter As String) As DataSet

	Function AddCurrency(ByVal strCurrencyName As String, ByVal intIsActive As Integer) As Integer

	Function UpdateCurrency(ByVal intCurrencyID As Integer, ByVal strCurrencyName As String, ByVal intIsActive As Integer) As Integer

	Function InactivateCurrency(ByVal intCurrencyID As Integer, ByVal strCurrencyListID As String) As Integer

	Function ActivateCurrency(ByVal intCurrencyID As Integer, ByVal strCurrencyListID As String) As Integer

	''' <summary>
	''' Its parameter is named intCountryID, so a call with named arguments must write
	''' intCountryID:= even when asking for a currency.
	''' </summary>
	Function GetCurrencyForEdit(ByVal intCountryID As Integer) As DataSet

	Function ListAttachments(ByVal strTableName As String, ByVal intItemID As Integer) As DataSet

	''' <summary>
	''' File contents travel in the untyped Array parameter strArray, next to the name and size; the
	''' size is a String, not a number.
	''' </summary>
	Function AddAttachment(ByVal strTableName As String, ByVal intItemID As Integer, ByVal strFileName As String, ByVal strFileSize As String, ByVal strCategory As String, ByVal strDescription As String, ByVal strArray As Array) As Integer

	Function UpdateAttachment(ByVal strTableName As String, ByVal intAttachmentID As Integer, ByVal strCategory As String, ByVal strDescription As String) As Integer

	Function DeleteAttachment(ByVal strTableName As String, ByVal intAttachmentID As Integer) As Integer

	Function ExtractAttachment(ByVal strTableName As String, ByVal intFileID As Integer) As DataSet

	Function GetAttachmentForEdit(ByVal strTableName As String, ByVal intAttachID As Integer) As DataSet

	Function ListAttachmentCategory(ByVal strTableName As String) As DataSet

	Function ListEMailTemplates(ByVal strFilter As String) As DataSet

	Function AddEMailTemplate(ByVal strTemplateName As String, ByVal strTemplateDescription As String, ByVal strMailSubject As String, ByVal strMailBody As String, ByVal intUserID As Integer) As Integer

	Function UpdateEMailTemplate(ByVal intTemplateID As Integer, ByVal strTemplateName As String, ByVal strTemplateDescription As String, ByVal strMailSubject As String, ByVal strMailBody As String, ByVal intUserID As Integer) As Integer

	Function DeleteEMailTemplate(ByVal intTemplateID As Integer, ByVal strTemplateListID As String) As Integer

	Function GetEMailTemplateForEdit(ByVal intTemplateID As Integer) As DataSet

	''' <summary>
	''' QueryDB takes complete query text and returns a DataSet, while QueryExecuteDB takes the same
	''' kind of text and returns a String; the choice depends on which result shape the caller
	''' needs.
	''' </summary>
	Function QueryDB(ByVal strSQLQuery As String) As DataSet
	Function QueryExecuteDB(ByVal strSQLQuery As String) As String

	Function ListLisValues(ByVal strDBTable As String) As DataSet

	Function AddListValues(ByVal strDBTable As String, ByVal strValue As String, ByVal intOrderValue As Integer) As Integer

	Function UpdateLisValues(ByVal strDBTable As String, ByVal intValueID As Integer, ByVal strValue As String, ByVal intOrderValue As Integer) As Integer

	Function DeleteLisValues(ByVal strDBTable As String, ByVal intValueID As Integer) As Integer

	''' <summary>
	''' Shares DeleteLisValues' exact signature and returns an Integer, so a caller can run it first
	''' with the same two arguments.
	''' </summary>
	Function CheckDeleteLisValues(ByVal strDBTable As String, ByVal intValueID As Integer) As Integer

	Function GetListValueEdit(ByVal strDBTable As String, ByVal intValueID As Integer) As DataSet

	Function ListSearch(ByVal strSearchQuery As String) As DataSet

	Function ListCustomFields(ByVal strDBTable As String) As DataSet

	''' <summary>
	''' strFieldFormat and strFieldSize are Strings while intOrder is an Integer; UpdateCustomField
	''' repeats this order after intFieldID.
	''' </summary>
	Function AddCustomField(ByVal strDBTable As String, ByVal strFieldName As String, ByVal strFieldCode As String, ByVal strFieldType As String, ByVal intOrder As Integer, ByVal strFieldFormat As String, ByVal strFieldSize As String) As Integer

	Function UpdateCustomField(ByVal strDBTable As String, ByVal intFieldID As Integer, ByVal strFieldName As String, ByVal strFieldCode As String, ByVal strFieldType As String, ByVal intOrder As Integer, ByVal strFieldFormat As String, ByVal strFieldSize As String) As Integer

	Function DeleteCustomFields(ByVal strDBTable As String, ByVal intValueID As Integer) As Integer

	Function GetCustomFieldEdit(ByVal strDBTable As String, ByVal intValueID As Integer) As DataSet

	Function ListCustomFieldListValues(ByVal strDBTable As String, ByVal intValueID As Integer) As DataSet

	Function AddCustomFieldListValue(ByVal strDBTable As String, ByVal intFieldID As Integer, ByVal strValue As String, ByVal intOrderValue As Integer) As Integer

	''' <summary>
	''' Takes intValueID before intFieldID; both are Integers, so swapping them still compiles.
	''' </summary>
	Function UpdateCustomFieldListValue(ByVal strDBTable As String, ByVal intValueID As Integer, ByVal intFieldID As Integer, ByVal strValue As String, ByVal intOrderValue As Integer) As Integer

	Function DeleteCustomFieldsListValue(ByVal strDBTable As String, ByVal intValueID As Integer) As Integer

	Function GetCustomFieldListValueEdit(ByVal strDBTable As String, ByVal intValueID As Integer) As DataSet

	Function ListAdminFolders(ByVal strDBTable As String) As DataSet

	''' <summary>
	''' intUserID, intOrderValue and intUseCustomQuery are three adjacent Integers after the two
	''' strings, so their order must be kept exactly; UpdateAdminFolder repeats it after
	''' intFolderID.
	''' </summary>
	Function AddAdminFolders(ByVal strDBTable As String, ByVal intParentID As Integer, ByVal strFolderName As String, ByVal strQuery As String, ByVal intUserID As Integer, ByVal intOrderValue As Integer, ByVal intUseCustomQuery As Integer) As Integer

	Function UpdateAdminFolder(ByVal strDBTable As String, ByVal intFolderID As Integer, ByVal intParentID As Integer, ByVal strFolderName As String, ByVal strQuery As String, ByVal intUserID As Integer, ByVal intOrderValue As Integer, ByVal intUseCustomQuery As Integer) As Integer

	Function DeleteAdminFolder(ByVal strDBTable As String, ByVal intFolderID As Integer) As Integer

	Function GetAdminFolderEdit(ByVal strDBTable As String, ByVal intFolderID As Integer) As DataSet

	''' <summary>
	''' Takes intFolderID before strDBTable, the reverse of the table-first order of its neighbours;
	''' positional calls must follow this order.
	''' </summary>
	Function ListAdminFoldersRest(ByVal intFolderID As Integer, ByVal strDBTable As String) As DataSet

	''' <summary>
	''' A restriction row is a field name, operator, value and strAndOrValue, all Strings, tied to
	''' intFolderID.
	''' </summary>
	Function AddAdminFoldersRest(ByVal strDBTable As String, ByVal intFolderID As Integer, ByVal strFieldName As String, ByVal strOperatorType As String, ByVal strRestValue As String, ByVal strAndOrValue As String) As Integer

	Function UpdateAdminFolderRest(ByVal strDBTable As String, ByVal intRestID As Integer, ByVal intFolderID As Integer, ByVal strFieldName As String, ByVal strOperatorType As String, ByVal strRestValue As String, ByVal strAndOrValue As String) As Integer

	Function DeleteAdminFolderRest(ByVal strDBTable As String, ByVal intRestID As Integer) As Integer

	Function GetAdminFolderRestEdit(ByVal strDBTable As String, ByVal intRestID As Integer) As DataSet

	''' <summary>
	''' Puts strDBTable last, unlike the other table-scoped members, and takes both a single item ID
	''' and an item-list string.
	''' </summary>
	Function MultiAssign(ByVal intItemID As Integer, ByVal strItemListID As String, ByVal intAssignToUserID As Integer, ByVal strDBTable As String) As Integer

	Function ListDuplicateFields(ByVal strDBTable As String) As DataSet

	Function AddDuplicateField(ByVal strDBTable As String, ByVal strFieldName As String, ByVal strFieldHeading As String, ByVal intIsCheck As Integer) As Integer

	Function UpdateDuplicateField(ByVal strDBTable As String, ByVal intFieldID As Integer, ByVal strFieldName As String, ByVal strFieldHeading As String, ByVal intIsCheck As Integer) As Integer

	''' <summary>
	''' DeleteDuplicateFields and GetDuplicateFieldEdit take only intFieldID with no table name,
	''' although the List, Add and Update calls take one.
	''' </summary>
	Function DeleteDuplicateFields(ByVal intFieldID As Integer) As Integer

	Function GetDuplicateFieldEdit(ByVal intFieldID As Integer) As DataSet

	''' <summary>
	''' StartupKeyMetrics returns a String for a user, while ListSalesFunnel returns a DataTable for
	''' the same kind of user ID.
	''' </summary>
	Function StartupKeyMetrics(ByVal intUserID As Integer) As String

	Function ListSalesFunnel(ByVal intUserID As Integer) As DataTable

End Interface
