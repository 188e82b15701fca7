''' <summary>
''' Declares the contract for stored reports: the report with its query, type, module, date-filter
''' and font settings, its fields and its sections, each with add, update and delete, plus
''' ReportDataSet, which takes query text and returns a DataSet. Fields and sections are keyed by
''' intReportID, and DeleteReportFieldsByReport and DeleteReportSectionsByReport delete by that
''' report ID rather than by item.
''' </summary>
Public Interface Reports

	Event LibReportsCalled(ByVal message As String)

	Function ReportDataSet(ByVal strQuery As String) As DataSet

	Function ListReport(ByVal strFilter As String) As DataSet

	''' <summary>
	''' AddReport takes strQuery but UpdateReport does not, so the query cannot be changed through
	''' UpdateReport. The date filter arrives as four separate month and year Strings plus the
	''' intFilterDate flag.
	''' </summary>
	Function AddReport(ByVal intAssignedTo As Integer, ByVal strTitle As String, ByVal strQuery As String, ByVal strType As String, ByVal strModule As String, ByVal strOption As String, ByVal intFilterDate As Integer, ByVal strFilterFromMonth As String, ByVal strFilterFromYear As String, ByVal strFilterToMonth As String, ByVal strFilterToYear As String, ByVal strFontType As String, ByVal strFontSize As String, ByVal intTotalRow As Integer, ByVal intDeleted As Integer, ByVal intCurrentUser As Integer, ByVal intFilterActive As Integer) As Integer

	Function UpdateReport(ByVal intReportID As Integer, ByVal intAssignedTo As Integer, ByVal strTitle As String, ByVal strType As String, ByVal strModule As String, ByVal strOption As String, ByVal intFilterDate As Integer, ByVal strFilterFromMonth As String, ByVal strFilterFromYear As String, ByVal strFilterToMonth As String, ByVal strFilterToYear As String, ByVal strFontType As String, ByVal strFontSize As String, ByVal intTotalRow As Integer, ByVal intDeleted As Integer, ByVal intCurrentUser As Integer, ByVal intFilterActive As Integer) As Integer

	Function DeleteReport(ByVal intReportID As Integer, ByVal strReportListID As String) As Integer

	Function GetReportForEdit(ByVal intReportID As Integer) As DataSet

	Function ListReportFields(ByVal intReportID As Integer) As DataSet

	Function AddReportField(ByVal intReportID As Integer, ByVal strFieldName As String, ByVal strFieldHeading As String, ByVal strFieldWidth As String, ByVal strFieldAlign As String, ByVal intIsTotalField As Integer) As Integer

	Function DeleteReportField(ByVal intFieldID As Integer, ByVal strFieldListID As String) As Integer


	''' <summary>
	''' Adds intFieldID before intReportID and otherwise follows AddReportField's order, so both
	''' leading Integers must not be swapped.
	''' </summary>
	Function UpdateReportField(ByVal intFieldID As Integer, ByVal intReportID As Integer, ByVal strFieldName As String, ByVal strFieldHeading As String, ByVal strFieldWidth As String, ByVal strFieldAlign As String, ByVal intIsTotalField As Integer) As Integer

	Function DeleteReportFieldsByReport(ByVal intReportID As Integer) As Integer

	Function ListReportSection(ByVal intReportID As Integer) As DataSet

	Function AddReportSection(ByVal intReportID As Integer, ByVal strSectionName As String, ByVal strSectionHeading As String, ByVal intIncTotal As Integer, ByVal intIncChart As Integer, ByVal strChartPlace As String) As Integer

	Function DeleteReportSection(ByVal intSectionID As Integer, ByVal strSectionListID As String) As Integer

	''' <summary>
	''' Takes the chart place as the Integer intChartPlace, while AddReportSection takes it as the
	''' String strChartPlace, so callers pass different types for the same setting.
	''' </summary>
	Function UpdateReportSection(ByVal intSectionID As Integer, ByVal intReportID As Integer, ByVal strSectionName As String, ByVal strSectionHeading As String, ByVal intIncTotal As Integer, ByVal intIncChart As Integer, ByVal intChartPlace As Integer) As Integer

	Function DeleteReportSectionsByReport(ByVal intReportID As Integer) As Integer

	''' <summary>
	''' Checks only the title, unlike the multi-field checks in the other interfaces.
	''' </summary>
	Function CheckReportDuplicateData(ByVal strTitle As String) As String

End Interface
