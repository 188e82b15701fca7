Option Explicit On 

Imports ADODB
Imports System.Data.OleDb

''' <summary>
''' Inherits MarshalByRefObject so remoting clients call one server-side instance by reference
''' through the WelraNex.Reports interface, while the DataSets it returns travel to them by value.
''' </summary>
Public Class Reports : Inherits MarshalByRefObject : Implements WelraNex.Reports

    Private Event LibCalled(ByVal strError As String) Implements WelraNex.Reports.LibReportsCalled

    ''' <summary>
    ''' Each instance owns its own Common and AdminCustom objects, and every method calls
    ''' ServerConnection.CheckConnection before it touches ServerConnection.cn. That call sits
    ''' outside each Try, so anything it throws reaches the caller instead of being logged.
    ''' </summary>
    Dim ServerConnection As New Common
    Dim AdminCustom As New AdminCustom

    ''' <summary>
    ''' Runs the caller's SQL text exactly as given and copies its rows into a DataTable named
    ''' "report". On any error the message is passed to AdminCustom.AddLog and the same DataSet is
    ''' returned, so callers get an empty or partly filled DataSet rather than an exception.
    ''' </summary>
    Function ReportDataSet(ByVal strQuery As String) As DataSet Implements WelraNex.Reports.ReportDataSet
        Dim da As New OleDbDataAdapter
        Dim ds As New DataSet
        Dim rs As New ADODB.Recordset

        ServerConnection.CheckConnection()

        Try
            ' Binary remoting format keeps the DataSet far smaller than the default XML form when
            ' it is marshalled back to a remote client.
            ds.RemotingFormat = SerializationFormat.Binary
            rs = ServerConnection.cn.Execute(strQuery)
            ' This OleDbDataAdapter.Fill overload reads an ADO Recordset, so no OLE DB command or
            ' connection is needed on the adapter itself.
            da.Fill(ds, rs, "report")
            ReportDataSet = ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "ReportDataSet: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso rs.State <> ObjectStateEnum.adStateClosed Then rs.Close()
            rs = Nothing
            ReportDataSet = ds
        Finally

        End Try
    End Function
    ''' <summary>
    ''' strFilter is appended after "select * from reports " with one space between, so it must be
    ''' empty or a complete trailing clause such as a Where or Order By. An empty filter returns
    ''' every report row, including soft-deleted ones with deleted=1.
    ''' </summary>
    Function ListReport(ByVal strFilter As String) As DataSet Implements WelraNex.Reports.ListReport
        Dim da As New OleDbDataAdapter
        Dim ds As New DataSet
        Dim rs As New ADODB.Recordset

        ServerConnection.CheckConnection()

        Try
            ds.RemotingFormat = SerializationFormat.Binary
            rs = ServerConnection.cn.Execute("select * from reports " & strFilter)
            da.Fill(ds, rs, "report")
            ListReport = ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListReport: " & ex.Message, 0, "")
            ' Tests the adStateOpen bit rather than comparing the whole State value, because State
            ' can combine flags such as open plus executing.
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            ListReport = ds
        Finally

        End Try
    End Function
    ''' <summary>
    ''' Inserts one reports row and returns its new identity value, or 0 if any step fails. The
    ''' Recordset is opened on a filtered Select only to get an updatable cursor with the table's
    ''' columns; AddNew appends regardless of which rows the filter matched.
    ''' </summary>
    Function AddReport(ByVal intAssignedTo As Integer, ByVal strTitle As String, ByVal strQuery As String, ByVal strType As String, ByVal strModule As String, ByVal strOption As String, ByVal intFilterDate As Integer, ByVal strFilterFromMonth As String, ByVal strFilterFromYear As String, ByVal strFilterToMonth As String, ByVal strFilterToYear As String, ByVal strFontType As String, ByVal strFontSize As String, ByVal intTotalRow As Integer, ByVal intDeleted As Integer, ByVal intCurrentUser As Integer, ByVal intFilterActive As Integer) As Integer Implements WelraNex.Reports.AddReport
        Dim rs As New Recordset
        Dim strTime As String
        Dim strNewReportID As String

        ServerConnection.CheckConnection()

        Try
            ' Builds the creation date without zero padding in day/month/year order, so day 5 of
            ' month 3 gives "5/3/" followed by the year. The text is stored as is in datecreated.
            strTime = Date.Now.Day & "/" & Date.Now.Month & "/" & Date.Now.Year

            rs.Open("Select * From reports Where deleted=" & intDeleted, ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            rs.AddNew()
            rs.Fields("assignedto").Value = intAssignedTo
            rs.Fields("report_title").Value = strTitle
            rs.Fields("report_query").Value = strQuery
            rs.Fields("report_type").Value = strType
            rs.Fields("report_module").Value = strModule
            rs.Fields("report_option").Value = strOption
            rs.Fields("filterdate").Value = intFilterDate
            rs.Fields("filterfrommonth").Value = strFilterFromMonth
            rs.Fields("filterfromyear").Value = strFilterFromYear
            rs.Fields("filtertomonth").Value = strFilterToMonth
            rs.Fields("filtertoyear").Value = strFilterToYear
            rs.Fields("filteractive").Value = intFilterActive
            rs.Fields("fonttype").Value = strFontType
            rs.Fields("fontsize").Value = strFontSize
            rs.Fields("totalrow").Value = intTotalRow
            rs.Fields("deleted").Value = intDeleted
            rs.Fields("datecreated").Value = strTime
            rs.Fields("createdby").Value = intCurrentUser
            ' Update writes the pending AddNew row through the optimistic lock. The identity query
            ' below must follow it on the same ServerConnection.cn so that @@IDENTITY refers to
            ' this insert.
            rs.Update()

            rs.Close()
            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")

            ' The identity arrives as the first column of a one-row result. It is held as a string
            ' and then implicitly converted to the Integer return value when assigned to
            ' AddReport.
            strNewReportID = rs.Fields(0).Value

            rs = Nothing
            strTime = Nothing

            AddReport = strNewReportID
        Catch ex As Exception
            AdminCustom.AddLog(0, "AddReport: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso rs.State <> ObjectStateEnum.adStateClosed Then rs.Close()
            rs = Nothing
            strTime = Nothing

            Return 0
        Finally

        End Try
    End Function
    ''' <summary>
    ''' Overwrites the editable columns of the report with id intReportID. It returns that id on
    ''' success and 0 when no row matches or an error is logged, so a caller cannot tell those two
    ''' apart by the return value alone.
    ''' </summary>
    Function UpdateReport(ByVal intReportID As Integer, ByVal intAssignedTo As Integer, ByVal strTitle As String, ByVal strType As String, ByVal strModule As String, ByVal strOption As String, ByVal intFilterDate As Integer, ByVal strFilterFromMonth As String, ByVal strFilterFromYear As String, ByVal strFilterToMonth As String, ByVal strFilterToYear As String, ByVal strFontType As String, ByVal strFontSize As String, ByVal intTotalRow As Integer, ByVal intDeleted As Integer, ByVal intCurrentUser As Integer, ByVal intFilterActive As Integer) As Integer Implements WelraNex.Reports.UpdateReport
        Dim rs As New Recordset

        ServerConnection.CheckConnection()

        Try
            rs.Open("Select * From reports Where id=" & intReportID, ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            ' An empty result has BOF and EOF both true. This check stops the field assignments
            ' from running with no current record, which would raise an error.
            If rs.BOF = True Or rs.EOF = True Then
                rs.Close()
                rs = Nothing

                UpdateReport = 0
                Exit Function
            End If

            ' report_query, datecreated and createdby are not assigned here, so they keep the
            ' values AddReport stored.
            rs.Fields("assignedto").Value = intAssignedTo
            rs.Fields("report_title").Value = strTitle
            rs.Fields("report_type").Value = strType
            rs.Fields("report_module").Value = strModule
            rs.Fields("report_option").Value = strOption
            rs.Fields("filterdate").Value = intFilterDate
            rs.Fields("filterfrommonth").Value = strFilterFromMonth
            rs.Fields("filterfromyear").Value = strFilterFromYear
            rs.Fields("filtertomonth").Value = strFilterToMonth
            rs.Fields("filtertoyear").Value = strFilterToYear
            rs.Fields("filteractive").Value = intFilterActive
            rs.Fields("fonttype").Value = strFontType
            rs.Fields("fontsize").Value = strFontSize
            rs.Fields("totalrow").Value = intTotalRow
            rs.Fields("deleted").Value = intDeleted
            rs.Update()

            rs.Close()
            rs = Nothing

            UpdateReport = intReportID
        Catch ex As Exception
            AdminCustom.AddLog(0, "UpdateReport: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing

            Return 0
        Finally

        End Try
    End Function
    ''' <summary>
    ''' Soft-deletes reports by setting deleted=1 rather than removing rows, and it leaves their
    ''' reports_fields and reports_sections rows untouched. An intReportID of 0 switches to list
    ''' mode, where strReportListID holds comma-separated ids.
    ''' </summary>
    Function DeleteReport(ByVal intReportID As Integer, ByVal strReportListID As String) As Integer Implements WelraNex.Reports.DeleteReport
        Dim i As Integer
        Dim intRecCount As Integer
        Dim arrayLine() As String

        ServerConnection.CheckConnection()

        Try
            If intReportID = 0 Then
                ' Split keeps empty pieces, so "5,,7," yields "5", "", "7", "" and the empty ones
                ' are skipped by the > "" test below. An empty list yields one empty piece, so
                ' nothing is updated but 1 is still returned.
                arrayLine = Split(strReportListID, ",")
                intRecCount = arrayLine.GetLength(0)

                For i = 0 To intRecCount - 1
                    If arrayLine(i) > "" Then
                        ' CInt throws on a piece that is not a number. The Catch then returns 0,
                        ' but ids earlier in the list have already been flagged, because each
                        ' Update runs as its own statement.
                        ServerConnection.cn.Execute("Update reports Set deleted=1 Where id=" & CInt(arrayLine(i)))
                    End If
                Next
                DeleteReport = 1
                Exit Function
            Else
                ServerConnection.cn.Execute("Update reports Set deleted=1 Where id=" & intReportID)
                DeleteReport = 1
            End If
        Catch ex As Exception
            AdminCustom.AddLog(0, "DeleteReport: " & ex.Message, 0, "")
            DeleteReport = 0
        Finally

        End Try
    End Function
    ''' <summary>
    ''' Loads one report row by id into a "report" table for editing. An unknown id gives an empty
    ''' table rather than an error.
    ''' </summary>
    Function GetReportForEdit(ByVal intReportID As Integer) As DataSet Implements WelraNex.Reports.GetReportForEdit
        Dim da As New OleDbDataAdapter
        Dim ds As New DataSet
        Dim rs As New ADODB.Recordset

        ServerConnection.CheckConnection()

        Try
            ds.RemotingFormat = SerializationFormat.Binary
            rs = ServerConnection.cn.Execute("select * from reports where id=" & intReportID)
            da.Fill(ds, rs, "report")
            GetReportForEdit = ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "GetReportForEdit: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            GetReportForEdit = ds
        Finally

        End Try
    End Function

    'Report Fields
    Function ListReportFields(ByVal intReportID As Integer) As DataSet Implements WelraNex.Reports.ListReportFields
        ' Returns every reports_fields row for the report in a table named "reportfields". On
        ' error it returns the empty DataSet after logging.
        Dim da As New OleDbDataAdapter
        Dim ds As New DataSet
        Dim rs As New ADODB.Recordset

        ServerConnection.CheckConnection()

        Try
            ds.RemotingFormat = SerializationFormat.Binary
            rs = ServerConnection.cn.Execute("select * from reports_fields where reportid=" & intReportID)
            da.Fill(ds, rs, "reportfields")
            ListReportFields = ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListReportFields: " & ex.Message, 0, "")
            rs = Nothing
            ListReportFields = ds
        Finally

        End Try
    End Function
    Function AddReportField(ByVal intReportID As Integer, ByVal strFieldName As String, ByVal strFieldHeading As String, ByVal strFieldWidth As String, ByVal strFieldAlign As String, ByVal intIsTotalField As Integer) As Integer Implements WelraNex.Reports.AddReportField
        Dim rs As New Recordset
        Dim strTime As String
        Dim strNewReportFieldID As String

        ServerConnection.CheckConnection()

        Try
            rs.Open("Select * From reports_fields Where reportid=" & intReportID, ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            rs.AddNew()
            rs.Fields("reportid").Value = intReportID
            rs.Fields("fieldname").Value = strFieldName
            rs.Fields("fieldheading").Value = strFieldHeading
            rs.Fields("fieldwidth").Value = strFieldWidth
            rs.Fields("fieldalign").Value = strFieldAlign
            rs.Fields("istotalfield").Value = intIsTotalField
            rs.Update()

            rs.Close()
            ' Reassigning rs to the Execute result replaces the recordset that was just closed.
            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")

            strNewReportFieldID = rs.Fields(0).Value

            rs = Nothing
            strTime = Nothing

            AddReportField = strNewReportFieldID
        Catch ex As Exception
            AdminCustom.AddLog(0, "AddReportField: " & ex.Message, 0, "")
            rs = Nothing
            strTime = Nothing

            Return 0
        Finally

        End Try
    End Function
    ''' <summary>
    ''' Unlike DeleteReport, this permanently deletes reports_fields rows. intFieldID 0 means
    ''' strFieldListID holds comma-separated ids, with empty pieces skipped and a non-numeric piece
    ''' aborting the loop with 0 after earlier deletes have already run.
    ''' </summary>
    Function DeleteReportField(ByVal intFieldID As Integer, ByVal strFieldListID As String) As Integer Implements WelraNex.Reports.DeleteReportField
        Dim i As Integer
        Dim intRecCount As Integer
        Dim arrayLine() As String

        ServerConnection.CheckConnection()

        Try
            If intFieldID = 0 Then
                arrayLine = Split(strFieldListID, ",")
                intRecCount = arrayLine.GetLength(0)

                For i = 0 To intRecCount - 1
                    If arrayLine(i) > "" Then
                        ServerConnection.cn.Execute("delete from reports_fields Where id=" & CInt(arrayLine(i)))
                    End If
                Next
                DeleteReportField = 1
                Exit Function
            Else
                ServerConnection.cn.Execute("delete from reports_fields Where id=" & intFieldID)
                DeleteReportField = 1
            End If
        Catch ex As Exception
            AdminCustom.AddLog(0, "DeleteReportField: " & ex.Message, 0, "")
            DeleteReportField = 0
        Finally

        End Try
    End Function
    ''' <summary>
    ''' Rewrites every column of one field row, including reportid, so the field can be moved to
    ''' another report. It returns intFieldID on success and 0 when the id is missing or an error
    ''' occurs.
    ''' </summary>
    Function UpdateReportField(ByVal intFieldID As Integer, ByVal intReportID As Integer, ByVal strFieldName As String, ByVal strFieldHeading As String, ByVal strFieldWidth As String, ByVal strFieldAlign As String, ByVal intIsTotalField As Integer) As Integer Implements WelraNex.Reports.UpdateReportField
        Dim rs As New Recordset

        ServerConnection.CheckConnection()

        Try
            rs.Open("Select * From reports_fields Where id=" & intFieldID, ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            If rs.BOF = True Or rs.EOF = True Then
                rs.Close()
                rs = Nothing

                UpdateReportField = 0
                Exit Function
            End If

            rs.Fields("reportid").Value = intReportID
            rs.Fields("fieldname").Value = strFieldName
            rs.Fields("fieldheading").Value = strFieldHeading
            rs.Fields("fieldwidth").Value = strFieldWidth
            rs.Fields("fieldalign").Value = strFieldAlign
            rs.Fields("istotalfield").Value = intIsTotalField
            rs.Update()

            rs.Close()
            rs = Nothing

            UpdateReportField = intFieldID
        Catch ex As Exception
            AdminCustom.AddLog(0, "UpdateReportField: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing

            Return 0
        Finally

        End Try
    End Function
    ''' <summary>
    ''' Removes all fields of one report in a single statement. It returns 1 even when no rows
    ''' matched, and 0 only when an error is logged.
    ''' </summary>
    Function DeleteReportFieldsByReport(ByVal intReportID As Integer) As Integer Implements WelraNex.Reports.DeleteReportFieldsByReport
        ServerConnection.CheckConnection()

        Try
            ServerConnection.cn.Execute("delete from reports_fields Where reportid=" & intReportID)
            DeleteReportFieldsByReport = 1
        Catch ex As Exception
            AdminCustom.AddLog(0, "DeleteReportFieldsByReport: " & ex.Message, 0, "")
            DeleteReportFieldsByReport = 0
        Finally

        End Try
    End Function

    'Report Section
    Function ListReportSection(ByVal intReportID As Integer) As DataSet Implements WelraNex.Reports.ListReportSection
        ' Returns the report's reports_sections rows in a table named "reportsection", or an empty
        ' DataSet after logging an error.
        Dim da As New OleDbDataAdapter
        Dim ds As New DataSet
        Dim rs As New ADODB.Recordset

        ServerConnection.CheckConnection()

        Try
            ds.RemotingFormat = SerializationFormat.Binary
            rs = ServerConnection.cn.Execute("select * from reports_sections where reportid=" & intReportID)
            da.Fill(ds, rs, "reportsection")
            ListReportSection = ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListReportSection: " & ex.Message, 0, "")
            rs = Nothing
            ListReportSection = ds
        Finally

        End Try
    End Function
    Function AddReportSection(ByVal intReportID As Integer, ByVal strSectionName As String, ByVal strSectionHeading As String, ByVal intIncTotal As Integer, ByVal intIncChart As Integer, ByVal strChartPlace As String) As Integer Implements WelraNex.Reports.AddReportSection
        Dim rs As New Recordset
        Dim strTime As String
        Dim strNewReportSectionID As String

        ServerConnection.CheckConnection()

        Try
            rs.Open("Select * From reports_sections Where reportid=" & intReportID, ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            rs.AddNew()
            rs.Fields("reportid").Value = intReportID
            rs.Fields("sectionname").Value = strSectionName
            rs.Fields("sectionheading").Value = strSectionHeading
            rs.Fields("inctotal").Value = intIncTotal
            rs.Fields("incchart").Value = intIncChart
            rs.Fields("chartplace").Value = strChartPlace
            rs.Update()

            rs.Close()
            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")

            strNewReportSectionID = rs.Fields(0).Value

            rs = Nothing
            strTime = Nothing

            AddReportSection = strNewReportSectionID
        Catch ex As Exception
            AdminCustom.AddLog(0, "AddReportSection: " & ex.Message, 0, "")
            rs = Nothing
            strTime = Nothing

            Return 0
        Finally

        End Try
    End Function
    ''' <summary>
    ''' Hard-deletes sections. intSectionID 0 switches to the comma-separated strSectionListID,
    ''' which follows the same Split, skip-empty and CInt rules as DeleteReportField.
    ''' </summary>
    Function DeleteReportSection(ByVal intSectionID As Integer, ByVal strSectionListID As String) As Integer Implements WelraNex.Reports.DeleteReportSection
        Dim i As Integer
        Dim intRecCount As Integer
        Dim arrayLine() As String

        ServerConnection.CheckConnection()

        Try
            If intSectionID = 0 Then
                arrayLine = Split(strSectionListID, ",")
                intRecCount = arrayLine.GetLength(0)

                For i = 0 To intRecCount - 1
                    If arrayLine(i) > "" Then
                        ServerConnection.cn.Execute("delete from reports_sections Where id=" & CInt(arrayLine(i)))
                    End If
                Next
                DeleteReportSection = 1
                Exit Function
            Else
                ServerConnection.cn.Execute("delete from reports_sections Where id=" & intSectionID)
                DeleteReportSection = 1
            End If
        Catch ex As Exception
            AdminCustom.AddLog(0, "DeleteReportSection: " & ex.Message, 0, "")
            DeleteReportSection = 0
        Finally

        End Try
    End Function
    ''' <summary>
    ''' Updates one section row by id, including its reportid. chartplace is written from an Integer
    ''' here, while AddReportSection writes a String.
    ''' </summary>
    Function UpdateReportSection(ByVal intSectionID As Integer, ByVal intReportID As Integer, ByVal strSectionName As String, ByVal strSectionHeading As String, ByVal intIncTotal As Integer, ByVal intIncChart As Integer, ByVal intChartPlace As Integer) As Integer Implements WelraNex.Reports.UpdateReportSection
        Dim rs As New Recordset

        ServerConnection.CheckConnection()

        Try
            rs.Open("Select * From reports_sections Where id=" & intSectionID, ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            ' A missing section id returns 0 without attempting the field writes.
            If rs.BOF = True Or rs.EOF = True Then
                rs.Close()
                rs = Nothing

                UpdateReportSection = 0
                Exit Function
            End If

            rs.Fields("reportid").Value = intReportID
            rs.Fields("sectionname").Value = strSectionName
            rs.Fields("sectionheading").Value = strSectionHeading
            rs.Fields("inctotal").Value = intIncTotal
            rs.Fields("incchart").Value = intIncChart
            rs.Fields("chartplace").Value = intChartPlace
            rs.Update()

            rs.Close()
            rs = Nothing

            UpdateReportSection = intSectionID
        Catch ex As Exception
            AdminCustom.AddLog(0, "UpdateReportSection: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing

            Return 0
        Finally

        End Try
    End Function
    ''' <summary>
    ''' Deletes every section belonging to the report and returns 1 even when none existed.
    ''' </summary>
    Function DeleteReportSectionsByReport(ByVal intReportID As Integer) As Integer Implements WelraNex.Reports.DeleteReportSectionsByReport
        ServerConnection.CheckConnection()

        Try
            ServerConnection.cn.Execute("delete from reports_sections Where reportid=" & intReportID)
            DeleteReportSectionsByReport = 1
        Catch ex As Exception
            AdminCustom.AddLog(0, "DeleteReportSectionsByReport: " & ex.Message, 0, "")
            DeleteReportSectionsByReport = 0
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Returns a message naming the report columns whose value already exists, or "" when checking
    ''' is not configured, no duplicate is found, or an error occurs. The rows in dupfields_check
    ''' for table 'reports' with ischeck=1 decide which columns are checked.
    ''' </summary>
    Function CheckReportDuplicateData(ByVal strTitle As String) As String Implements WelraNex.Reports.CheckReportDuplicateData
        Dim rs As New Recordset
        Dim rs1 As New ADODB.Recordset
        Dim strDupMsg As String

        strDupMsg = ""

        ServerConnection.CheckConnection()

        Try
            rs = ServerConnection.cn.Execute("Select * From dupfields_check where tablename='reports' and ischeck=1")

            ' With no configured checks, the method returns "" immediately and never queries the
            ' reports table.
            If rs.BOF = True Or rs.EOF = True Then
                rs.Close()
                rs = Nothing

                CheckReportDuplicateData = ""
                Exit Function
            End If

            ' Each configured row is examined in turn. Only the fieldname "reports.report_title"
            ' triggers a query, so any other configured names are ignored here.
            Do While rs.EOF = False
                'Title
                If rs.Fields("fieldname").Value = "reports.report_title" Then
                    ' An empty title is never treated as a duplicate, so no query runs for it.
                    If strTitle > "" Then
                        ' Single quotes are doubled so the title stays inside the SQL literal; for
                        ' example "Q1's sales" becomes "Q1''s sales". LIKE without added wildcards
                        ' matches the whole title, though % or _ inside the title still act as
                        ' wildcards. Rows with deleted=1 are excluded.
                        rs1 = ServerConnection.cn.Execute("select * from reports where reports.report_title LIKE '" & Replace(strTitle, "'", "''") & "' And reports.deleted=0")
                        If rs1.BOF = False And rs1.EOF = False Then
                            ' The label is appended once for each matching configuration row, so
                            ' two title rows in dupfields_check would produce "Report Title Field;
                            ' Report Title Field; ".
                            strDupMsg = strDupMsg & "Report Title Field; "
                        End If
                    End If
                End If

                rs.MoveNext()
            Loop
            ' Only the last recordset assigned to rs1 is closed here. rs1 stays open only if a
            ' title query ran.
            If rs1 IsNot Nothing AndAlso rs1.State <> ObjectStateEnum.adStateClosed Then rs1.Close()
            rs1 = Nothing
            rs.Close()
            rs = Nothing

            ' Both branches return the accumulated text, which is "" when nothing was appended.
            If strDupMsg > "" Then
                CheckReportDuplicateData = strDupMsg
            Else
                CheckReportDuplicateData = ""
            End If
        Catch ex As Exception
            AdminCustom.AddLog(0, "CheckReportDuplicateData: " & ex.Message, 0, "")
            rs = Nothing
            rs1 = Nothing
            CheckReportDuplicateData = ""
        Finally

        End Try
    End Function

End Class
