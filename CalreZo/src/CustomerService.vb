Imports WelraNex

''' <summary>
''' Serves support-case data for the WelraNex.CustomerService contract: listing, adding, updating
''' and soft-deleting cases, writing their change history, and linking them to contacts, accounts
''' and knowledge-base articles. It derives from MarshalByRefObject, so remote callers work with the
''' instance by reference. Every method first calls ServerConnection.CheckConnection and then uses
''' its shared connection cn. Errors are logged through AdminCustom and never rethrown, so callers
''' see failure only as 0, an empty string or an empty DataSet.
''' </summary>
Public Class CustomerService
    Inherits System.MarshalByRefObject
    Implements WelraNex.CustomerService

    Private Event LibCalled As WelraNex.CustomerService.LibCustomerServiceCalledEventHandler Implements WelraNex.CustomerService.LibCustomerServiceCalled

    ''' <summary>
    ''' Shared by every method, which calls CheckConnection before using cn for queries and
    ''' recordset cursors.
    ''' </summary>
    Private ServerConnection As New Common
    ''' <summary>
    ''' Used only for error logging; each Catch block writes the method name and exception message
    ''' through AddLog.
    ''' </summary>
    Private AdminCustom As New AdminCustom


    'Summary:
    '       Get all CustomerService
    Function ListSupportCases(ByVal strFilter As String, ByVal intSupportFolderID As Integer) As System.Data.DataSet Implements WelraNex.CustomerService.ListSupportCases
        ' Any case whose deleted flag is not 0 is left out in every branch below, so soft-deleted
        ' cases never appear. A folder ID of 0 or less skips folder criteria entirely.
        Dim rsListObject As New ADODB.Recordset
        '   DataAccessObject
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        ServerConnection.CheckConnection()
        Dim sqlQuery As String
        Try
            If intSupportFolderID > 0 Then
                ' The folder text comes back padded with spaces, for example " statusid=2 AND
                ' assignedto=5 ", which is why it can be glued directly between "and" and "and"
                ' below.
                sqlQuery = GetSupportCaseFolderQuery(intSupportFolderID)
                If sqlQuery > "" Then
                    ' Folder criteria containing OR are kept apart from the deleted test, because
                    ' AND binds tighter than OR. With a caller filter, the criteria are wrapped in
                    ' parentheses. Without one, deleted=0 is repeated at both ends of the
                    ' criteria.
                    If sqlQuery.Contains("OR") Then
                        If strFilter > "" Then
                            strFilter = "where supportcases.deleted=0 and (" + strFilter + ") and (" + sqlQuery + ") and supportcases.deleted=0"
                        Else
                            strFilter = "where supportcases.deleted=0 and" + sqlQuery + "and supportcases.deleted=0"
                        End If
                    Else
                        ' Without OR, the criteria are plain AND terms, so plain concatenation
                        ' keeps every term bound to the deleted test.
                        If strFilter > "" Then
                            strFilter = "where " + strFilter + " and " + sqlQuery + " and supportcases.deleted=0"
                        Else
                            strFilter = "where" + sqlQuery + "and supportcases.deleted=0"
                        End If
                    End If
                Else
                    ' The folder yielded no criteria, so only the deleted test applies and the
                    ' caller's filter is dropped.
                    strFilter = "where supportcases.deleted=0"
                End If
            Else
                If strFilter > "" Then
                    ' Case filters arrive without a leading "where". Prefixing the deleted test
                    ' makes it "where supportcases.deleted=0 and <filter>".
                    strFilter = "where supportcases.deleted=0 and " + strFilter
                Else
                    strFilter = "where supportcases.deleted=0"
                End If
            End If
            ' Binary remoting format makes the DataSet smaller when it is returned across the
            ' remoting boundary.
            ds.RemotingFormat = System.Data.SerializationFormat.Binary
            ' The inner joins also drop any case whose status, assigned user or product row is
            ' missing. The WHERE clause built above is appended after the joins.
            rsListObject = ServerConnection.cn.Execute("select supportcases.id, supportcases.statusid, supportcases.description, supportcase_status.statusname, supportcases.new, supportcases.casenumber, supportcases.summary, supportcases.workaround, supportcases.steptoreproduce, supportcases.datecreated, supportcases.createdby, supportcases.foundby, supportcases.assignedto, users.usernames, supportcases.deleted, supportcases.productid, supportcases.assignedto, products.name FROM ((supportcases INNER JOIN supportcase_status ON supportcases.statusid = supportcase_status.id) INNER JOIN users ON supportcases.assignedto = users.id) INNER JOIN products ON supportcases.productid = products.id " & strFilter)
            ' Copies the ADO recordset rows into a DataTable named "supportcases", which callers
            ' read by that name.
            da.Fill(ds, rsListObject, "supportcases")
            Return ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListSupportCases: " & ex.Message, 0, "")
            ' On error the DataSet is still returned, possibly empty or half filled, so callers
            ' cannot tell failure from no rows.
            If rsListObject.State <> ADODB.ObjectStateEnum.adStateClosed Then rsListObject.Close()
            rsListObject = Nothing
            Return ds
        End Try
    End Function

    Function AddSupportCase(ByVal intParentID As Integer, ByVal intStatusID As Integer, ByVal strResolution As String, ByVal strCaseNumber As String, ByVal strSummary As String, ByVal strDescription As String, ByVal strWorkaround As String, ByVal strStepstoReproduce As String, ByVal intEnteredBy As Integer, ByVal intFoundBy As Integer, ByVal intAssignedTo As Integer, ByVal intProductID As Integer, ByVal intDeleted As Integer) As Integer Implements WelraNex.CustomerService.AddSupportCase
        Dim rsObject As New ADODB.Recordset
        Dim strDateCreated As String
        Dim strNewID As String
        ServerConnection.CheckConnection()
        Try
            strDateCreated = System.DateTime.Now.Day & "/" & System.DateTime.Now.Month & "/" & System.DateTime.Now.Year
            ' Opening a dynamic, optimistic cursor gives an updatable recordset. The WHERE clause
            ' only limits which existing rows are loaded before AddNew appends a new one.
            rsObject.Open("Select * From supportcases Where deleted=" & intDeleted, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsObject.AddNew()
            rsObject.Fields("parentid").Value = intParentID
            rsObject.Fields("statusid").Value = intStatusID
            ' Marks the case as new; UpdateSupportCase later clears this flag to 0.
            rsObject.Fields("new").Value = 1
            rsObject.Fields("resolution").Value = strResolution
            rsObject.Fields("casenumber").Value = strCaseNumber
            rsObject.Fields("summary").Value = strSummary
            rsObject.Fields("description").Value = strDescription
            rsObject.Fields("workaround").Value = strWorkaround
            rsObject.Fields("steptoreproduce").Value = strStepstoReproduce
            rsObject.Fields("createdby").Value = intEnteredBy
            rsObject.Fields("foundby").Value = intFoundBy
            rsObject.Fields("assignedto").Value = intAssignedTo
            rsObject.Fields("productid").Value = intProductID
            ' The date is stored as unpadded day/month/year text, so day 5 of month 3 gives "5/3/"
            ' followed by the year.
            rsObject.Fields("datecreated").Value = strDateCreated
            rsObject.Fields("deleted").Value = intDeleted
            rsObject.Update()
            rsObject.Close()

            ' @@IDENTITY is read on the same connection right after Update, so it returns the key
            ' just generated for this insert.
            rsObject = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            strNewID = rsObject.Fields(0).Value
            rsObject = Nothing
            strDateCreated = Nothing
            ' The new case ID is returned, while any failure returns 0, so 0 is the caller's
            ' failure signal.
            Return CInt(strNewID)
        Catch ex As Exception
            AdminCustom.AddLog(0, "AddSupportCase: " & ex.Message, 0, "")
            If rsObject IsNot Nothing AndAlso (rsObject.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsObject.Close()
            rsObject = Nothing
            strDateCreated = Nothing
            Return 0
        End Try
    End Function

    Function UpdateSupportCase(ByVal intSupportCaseID As Integer, ByVal intParentID As Integer, ByVal intStatusID As Integer, ByVal strResolution As String, ByVal strCaseNumber As String, ByVal strSummary As String, ByVal strDescription As String, ByVal strWorkaround As String, ByVal strStepstoReproduce As String, ByVal intEnteredBy As Integer, ByVal intFoundBy As Integer, ByVal intAssignedTo As Integer, ByVal intProductID As Integer, ByVal intDeleted As Integer, ByVal strCustomFieldsQuery As String) As Integer Implements WelraNex.CustomerService.UpdateSupportCase
        Dim rsObject As New ADODB.Recordset
        Dim strDescriptionHistory As String
        ServerConnection.CheckConnection()
        Try
            ' Loads only the target row through an updatable cursor so its fields can be
            ' overwritten in place.
            rsObject.Open("Select * From supportcases Where id=" & intSupportCaseID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' If no row has this ID, the method returns 0 without writing history or custom
            ' fields.
            If rsObject.BOF Or rsObject.EOF Then
                rsObject.Close()
                rsObject = Nothing
                Return 0
            End If
            rsObject.Fields("parentid").Value = intParentID
            rsObject.Fields("statusid").Value = intStatusID
            ' Clearing "new" marks the case as edited. The datecreated column is not touched, so
            ' the original creation date survives.
            rsObject.Fields("new").Value = 0
            rsObject.Fields("resolution").Value = strResolution
            rsObject.Fields("casenumber").Value = strCaseNumber
            rsObject.Fields("summary").Value = strSummary
            rsObject.Fields("description").Value = strDescription
            rsObject.Fields("workaround").Value = strWorkaround
            rsObject.Fields("steptoreproduce").Value = strStepstoReproduce
            rsObject.Fields("createdby").Value = intEnteredBy
            rsObject.Fields("foundby").Value = intFoundBy
            rsObject.Fields("assignedto").Value = intAssignedTo
            rsObject.Fields("productid").Value = intProductID
            rsObject.Fields("deleted").Value = intDeleted
            rsObject.Update()
            rsObject.Close()
            rsObject = Nothing
            ' History is written only after the case row is saved. Both helper calls catch and log
            ' their own errors, so a failure there still returns the case ID.
            strDescriptionHistory = "Update Case " & strSummary
            UpdateSupportCaseHistory(intSupportCaseID, strDescriptionHistory, intEnteredBy)
            ' Runs the caller-built custom-field statements after the core fields are saved. An
            ' empty string is a no-op.
            UpdateSupportCaseCustomFields(strCustomFieldsQuery)

            Return intSupportCaseID
        Catch ex As Exception
            AdminCustom.AddLog(0, "UpdateSupportCase: " & ex.Message, 0, "")
            If rsObject IsNot Nothing AndAlso (rsObject.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsObject.Close()
            rsObject = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Appends one change row to supportcase_changed with the current date in unpadded
    ''' day/month/year form. It returns 0 both on success and on failure, so callers cannot tell the
    ''' two apart.
    ''' </summary>
    Private Function UpdateSupportCaseHistory(ByVal intSupportCaseID As Integer, ByVal strDescription As String, ByVal intUserID As Integer) As Integer
        Dim rsObject As New ADODB.Recordset
        Dim strDate As String
        ServerConnection.CheckConnection()
        Try
            strDate = Date.Now.Day & "/" & Date.Now.Month & "/" & Date.Now.Year
            ' The caseid filter just limits which rows the updatable cursor loads before AddNew.
            rsObject.Open("select * from supportcase_changed Where caseid=" & intSupportCaseID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsObject.AddNew()
            rsObject.Fields("caseid").Value = intSupportCaseID
            rsObject.Fields("description").Value = strDescription
            rsObject.Fields("datechanged").Value = strDate
            rsObject.Fields("changedby").Value = intUserID
            rsObject.Update()
            rsObject.Close()
            rsObject = Nothing
            Return 0
        Catch ex As Exception
            AdminCustom.AddLog(0, "UpdateSupportCaseHistory: " & ex.Message, 0, "")
            If rsObject IsNot Nothing AndAlso (rsObject.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsObject.Close()
            rsObject = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Cases are soft-deleted by setting deleted=1, so rows stay in the table and the listing
    ''' queries hide them. A nonzero case ID deletes that single case. Zero switches to the
    ''' comma-separated list.
    ''' </summary>
    Function DeleteSupportCase(ByVal intSupportCaseID As Integer, ByVal strSupportCaseListID As String) As Integer Implements WelraNex.CustomerService.DeleteSupportCase
        Dim strRecordset() As String
        Dim i, intCount As Integer
        ServerConnection.CheckConnection()
        Try
            If intSupportCaseID = 0 Then
                ' For the list "3,,x,7", the empty entry and "x" are skipped by the checks below,
                ' so only cases 3 and 7 are marked deleted.
                strRecordset = Split(strSupportCaseListID, ",")
                intCount = strRecordset.GetLength(0)
                For i = 0 To intCount - 1
                    If strRecordset(i) > "" Then
                        Dim intListID As Integer
                        If Integer.TryParse(strRecordset(i), intListID) Then
                            ServerConnection.cn.Execute("Update supportcases Set deleted=1 Where id=" & intListID)
                        End If
                    End If
                Next
                ' Returns 1 even if no IDs matched a row. Only an exception yields 0.
                Return 1
            Else
                ServerConnection.cn.Execute("Update supportcases Set deleted=1 Where id=" & intSupportCaseID)
                Return 1
            End If
        Catch ex As Exception
            AdminCustom.AddLog(0, "DeleteSupportCase: " & ex.Message, 0, "")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns the full supportcases row, including deleted ones, in a table named "supportcase".
    ''' On error the empty DataSet is returned.
    ''' </summary>
    Function GetSupportCaseForEdit(ByVal intSupportCaseID As Integer) As System.Data.DataSet Implements WelraNex.CustomerService.GetSupportCaseForEdit
        Dim rsSupportCase As New ADODB.Recordset
        '   DataAccessObject
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        ServerConnection.CheckConnection()
        Try
            '   Open the Recordset with the SQL statement
            ds.RemotingFormat = System.Data.SerializationFormat.Binary
            rsSupportCase = ServerConnection.cn.Execute("select * from supportcases where id=" & intSupportCaseID)
            '   Fill the DataAdapter with the RecordSet
            da.Fill(ds, rsSupportCase, "supportcase")
            Return ds

        Catch ex As Exception
            AdminCustom.AddLog(0, "GetSupportCaseForEdit: " & ex.Message, 0, "")
            If rsSupportCase IsNot Nothing AndAlso (rsSupportCase.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsSupportCase.Close()
            rsSupportCase = Nothing
            Return ds
        End Try
    End Function

    Function ListSupportCaseHistory(ByVal intCaseID As Integer, ByVal strFilter As String) As System.Data.DataSet Implements WelraNex.CustomerService.ListSupportCaseHistory
        Dim rsListObject As New ADODB.Recordset
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        ServerConnection.CheckConnection()
        Try
            ds.RemotingFormat = System.Data.SerializationFormat.Binary
            ' History rows are sorted by the datechanged column value. Rows come back in a table
            ' named "supportcasehistory".
            rsListObject = ServerConnection.cn.Execute("select * from supportcase_changed where caseid= " & intCaseID & " order by datechanged")
            da.Fill(ds, rsListObject, "supportcasehistory")
            Return ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListSupportCaseHistory: " & ex.Message, 0, "")
            If rsListObject IsNot Nothing AndAlso (rsListObject.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsListObject.Close()
            rsListObject = Nothing
            Return ds
        End Try
    End Function

    ''' <summary>
    ''' Same query as GetSupportCaseForEdit, but the table is named "supportcasepreview", so callers
    ''' must use that name.
    ''' </summary>
    Function GetSupportCasePreview(ByVal intSupportCaseID As Integer) As System.Data.DataSet Implements WelraNex.CustomerService.GetSupportCasePreview
        Dim rsSupportCase As New ADODB.Recordset
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        ServerConnection.CheckConnection()
        Try
            ds.RemotingFormat = System.Data.SerializationFormat.Binary
            rsSupportCase = ServerConnection.cn.Execute("select * from supportcases where id=" & intSupportCaseID)
            da.Fill(ds, rsSupportCase, "supportcasepreview")
            Return ds

        Catch ex As Exception
            AdminCustom.AddLog(0, "GetSupportCasePreview: " & ex.Message, 0, "")
            If rsSupportCase IsNot Nothing AndAlso (rsSupportCase.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsSupportCase.Close()
            rsSupportCase = Nothing
            Return ds
        End Try
    End Function

    ''' <summary>
    ''' strFilter is inserted between the table name and ORDER BY, so it must be a complete "where
    ''' ..." clause or an empty string.
    ''' </summary>
    Function ListSupportCasesStatus(ByVal strFilter As String) As System.Data.DataSet Implements WelraNex.CustomerService.ListSupportCasesStatus
        Dim rsListObject As New ADODB.Recordset
        '   DataAccessObject
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        ServerConnection.CheckConnection()
        Try
            ds.RemotingFormat = System.Data.SerializationFormat.Binary
            rsListObject = ServerConnection.cn.Execute("select id, statusname, ordervalue from supportcase_status " & strFilter & " order by ordervalue")
            ' Statuses come back sorted by ordervalue in a table named "scstatus".
            da.Fill(ds, rsListObject, "scstatus")
            Return ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListSupportCasesStatus: " & ex.Message, 0, "")
            If rsListObject IsNot Nothing AndAlso (rsListObject.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsListObject.Close()
            rsListObject = Nothing
            Return ds
        End Try
    End Function

    Function ListSupportCasesFolders(ByVal intUserID As Integer) As System.Data.DataSet Implements WelraNex.CustomerService.ListSupportCasesFolders
        Dim rsFolders As New ADODB.Recordset
        '   DataAccessObject
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        ServerConnection.CheckConnection()
        Try
            ds.RemotingFormat = System.Data.SerializationFormat.Binary
            '   Open the Recordset with the SQL statement
            rsFolders = ServerConnection.cn.Execute("Select * From supportcase_folders Where userid=0 or userid=" & intUserID & " Order By ordervalue")
            '   Fill the DataAdapter with the RecordSet
            da.Fill(ds, rsFolders, "supportcasefolders")
            Return ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListSupportCasesFolders: " & ex.Message, 0, "")
            If rsFolders IsNot Nothing AndAlso (rsFolders.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsFolders.Close()
            rsFolders = Nothing
            Return ds
        End Try
    End Function

    '   Getting the query based on the foldder queries
    Public Function GetSupportCaseFolderQuery(ByVal intSupportFolderID As Integer) As String Implements WelraNex.CustomerService.GetSupportCaseFolderQuery
        ' Builds the SQL condition text for a folder, with no leading "where". The result is an
        ' empty string when the folder or its criteria rows are missing, and a single space on
        ' error.
        Dim rsFolders As New ADODB.Recordset
        Dim Retvalue As String = ""
        ServerConnection.CheckConnection()
        Dim strFields As String
        Dim strAndOr As String
        Dim strValue As String
        Try
            '   Firt check whether this is using custom query
            rsFolders = ServerConnection.cn.Execute("select * from supportcase_folders where id=" & intSupportFolderID)
            ' An unknown folder ID returns an empty string, which ListSupportCases treats as no
            ' folder criteria.
            If rsFolders.BOF Or rsFolders.EOF Then
                rsFolders.Close()
                rsFolders = Nothing
                Return Retvalue
            End If
            ' A null usecustomquery is treated like "not custom" and falls through to the criteria
            ' rows.
            If Not IsDBNull(rsFolders.Fields("usecustomquery").Value) Then
                If rsFolders.Fields("usecustomquery").Value = 1 Then
                    ' The stored query text is used verbatim, padded with a space on each side so
                    ' callers can concatenate it between keywords.
                    Retvalue = " " & rsFolders.Fields("query").Value & " "
                    rsFolders.Close()
                    rsFolders = Nothing
                    Return Retvalue
                End If
            End If

            rsFolders.Close()
            '   If query is not set to custom than get the criterias on the supportcase_folders_rest
            rsFolders = ServerConnection.cn.Execute("Select * From supportcase_folders_rest Where folderid=" & intSupportFolderID)
            If rsFolders.BOF Or rsFolders.EOF Then
                Retvalue = ""
                rsFolders.Close()
                rsFolders = Nothing
                Return Retvalue
            End If
            Do While rsFolders.EOF = False Or rsFolders.BOF
                strValue = rsFolders.Fields("restvalue").Value
                ' Numeric values go in bare. Text is quoted with embedded quotes doubled, so
                ' O'Brien becomes 'O''Brien'.
                If IsNumeric(strValue) Then
                    strFields = strValue
                Else
                    strFields = "'" & Replace(strValue, "'", "''") & "'"
                End If
                ' For the rows (statusid,=,2,AND) and (assignedto,=,5,AND), the text builds up to
                ' " statusid=2 AND assignedto=5 AND".
                Retvalue = Retvalue & " " & rsFolders.Fields("fieldname").Value & rsFolders.Fields("operatortype").Value & strFields & " " & rsFolders.Fields("andorvalue").Value
                rsFolders.MoveNext()
            Loop
            '   Check if the last value ends with an "OR" or "AND" - If so than make it safe by deleting the last value, AND/OR 
            strAndOr = Right(Retvalue, 3)
            If strAndOr = "AND" Or strAndOr = "and" Then
                Retvalue = Left(Retvalue, Retvalue.Length - 3)
            End If
            If strAndOr = " OR" Or strAndOr = " or" Then
                Retvalue = Left(Retvalue, Retvalue.Length - 2)
            End If

            Return Retvalue
        Catch ex As Exception
            AdminCustom.AddLog(0, "GetSupportCaseFolderQuery: " & ex.Message, 0, "")
            If rsFolders IsNot Nothing AndAlso (rsFolders.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsFolders.Close()
            rsFolders = Nothing
            ' Errors return a single space rather than an empty string.
            Return " "
        End Try
    End Function


    ''' <summary>
    ''' If user setup the custom field in the contact window, we must add the control fields query while update the contact data
    ''' </summary>
    Public Function UpdateSupportCaseCustomFields(ByVal strUpdateQuery As String) As Integer Implements WelraNex.CustomerService.UpdateSupportCaseCustomFields
        ' Executes each statement in a caller-built batch. It returns 1 on success, 0 for an empty
        ' batch, and 0 on the first failure, with earlier statements left applied.
        ServerConnection.CheckConnection()
        Dim strRecordset() As String
        Dim i, intCount As Integer
        Dim rsExecute As New ADODB.Recordset
        Try
            If strUpdateQuery = "" Then
                Return 0
            End If
            '   First Split the queries and put them to the array, only at the semicolons outside
            '   quoted values: a value may hold one
            strRecordset = System.Text.RegularExpressions.Regex.Split(strUpdateQuery, ";(?=(?:[^']*'[^']*')*[^']*$)")
            intCount = strRecordset.GetLength(0)
            For i = 0 To intCount - 1
                ' Empty pieces, such as the one after a trailing semicolon, are skipped.
                If strRecordset(i) > "" Then
                    rsExecute = ServerConnection.cn.Execute(strRecordset(i))
                End If
            Next
            Return 1
        Catch ex As Exception
            AdminCustom.AddLog(0, "UpdateSupportCaseCustomFields: " & ex.Message, 0, "")
            rsExecute = Nothing
            Return 0
        End Try
    End Function


    ''' <summary>
    ''' Linking Support Case
    ''' </summary>
    Function LinkSupportCase(ByVal intCaseID As Integer, ByVal intAccountID As Integer, ByVal intContactID As Integer, ByVal intKBID As Integer) As Integer Implements WelraNex.CustomerService.LinkSupportCase

        Dim rsObject As New ADODB.Recordset
        Dim strDateCreated As String
        Dim strSelect As String = ""
        Dim strNewID As String
        ServerConnection.CheckConnection()

        ' A zero case ID is rejected before any query runs.
        If intCaseID = 0 Then
            Return 0
        End If

        Try
            ' Only one link key decides the duplicate check. Later tests overwrite strSelect, so a
            ' contact ID beats an account ID, which beats a KB ID.
            If intKBID > 0 Then
                strSelect = "Select * From supportcases_linked Where kbid=" & intKBID & " And caseid = " & intCaseID
            End If
            If intAccountID > 0 Then
                strSelect = "Select * From supportcases_linked Where customerid=" & intAccountID & " And caseid = " & intCaseID
            End If
            If intContactID > 0 Then
                strSelect = "Select * From supportcases_linked Where contactid=" & intContactID & " And caseid = " & intCaseID
            End If

            ' With no positive link key there is nothing to link, so the method returns 0.
            If strSelect = "" Then
                Return 0
            End If
            rsObject.Open(strSelect, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' If a link with this key already exists, Exit Function returns the Integer default 0
            ' without inserting a duplicate.
            If rsObject.BOF Or rsObject.EOF Then
            Else
                rsObject.Close()
                Exit Function
            End If
            rsObject.Close()
            strDateCreated = System.DateTime.Now.Day & "/" & System.DateTime.Now.Month & "/" & System.DateTime.Now.Year
            ' Reopened as an updatable cursor so AddNew can append the link row.
            rsObject.Open("Select * From supportcases_linked where caseid=" & intCaseID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsObject.AddNew()
            rsObject.Fields("caseid").Value = intCaseID
            ' All four IDs are stored as passed, so the zero ones stay 0 in the row even though
            ' only the highest-priority key was checked for duplicates.
            rsObject.Fields("kbid").Value = intKBID
            rsObject.Fields("customerid").Value = intAccountID
            rsObject.Fields("contactid").Value = intContactID
            rsObject.Fields("datecreated").Value = strDateCreated
            rsObject.Update()
            rsObject.Close()

            ' Returns the new link row's identity from the same connection; failures return 0.
            rsObject = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            strNewID = rsObject.Fields(0).Value
            rsObject = Nothing
            strDateCreated = Nothing
            Return CInt(strNewID)
        Catch ex As Exception
            AdminCustom.AddLog(0, "LinkSupportCase: " & ex.Message, 0, "")
            If rsObject IsNot Nothing AndAlso (rsObject.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsObject.Close()
            rsObject = Nothing
            strDateCreated = Nothing
            Return 0
        End Try

    End Function

    '   Delete the linked from kbs linked
    Function DeleteSupportCaseLink(ByVal intCaseID As Integer, ByVal intAccountID As Integer, ByVal intContactID As Integer, ByVal intKBID As Integer) As Integer Implements WelraNex.CustomerService.DeleteSupportCaseLink
        Dim strUpdate As String = ""
        ServerConnection.CheckConnection()
        Try
            ' The same priority as LinkSupportCase applies: contact over account over KB. Only the
            ' rows matching the chosen key are deleted.
            If intKBID > 0 Then
                strUpdate = "Delete From supportcases_linked Where caseid=" & intCaseID & " AND kbid=" & intKBID
            End If
            If intAccountID > 0 Then
                strUpdate = "Delete From supportcases_linked Where caseid=" & intCaseID & " And customerid =" & intAccountID
            End If
            If intContactID > 0 Then
                strUpdate = "Delete From supportcases_linked Where caseid=" & intCaseID & " And contactid =" & intContactID
            End If
            If strUpdate = "" Then
                Return 0
            End If
            ' Returns 1 even when no row matched. Only an exception returns 0.
            ServerConnection.cn.Execute(strUpdate)
            Return 1
        Catch ex As Exception
            AdminCustom.AddLog(0, "DeleteSupportCaseLink: " & ex.Message, 0, "")
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Listing SupportCase Contact
    ''' </summary>
    Function ListContactsForCase(ByVal intCaseID As Integer) As System.Data.DataSet Implements WelraNex.CustomerService.ListContactsForCase
        Dim rsListObject As New ADODB.Recordset
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        ServerConnection.CheckConnection()
        Try
            ds.RemotingFormat = System.Data.SerializationFormat.Binary
            ' The inner join returns only contacts linked to this case, and deleted contacts are
            ' excluded. Results go in a table named "contacts".
            rsListObject = ServerConnection.cn.Execute("SELECT contacts.id, contacts.userid, contacts.customerid, contacts.firstname, contacts.lastname, contacts.phone, contacts.mobile, contacts.fax, contacts.email, contacts.company, contacts.address, contacts.notes, contacts.datecreated, contacts.contacttitle, contacts.isactive, supportcases_linked.caseid, supportcases_linked.contactid FROM contacts INNER JOIN supportcases_linked ON contacts.id = supportcases_linked.contactid Where contacts.deleted=0 And supportcases_linked.caseid=" & intCaseID)
            da.Fill(ds, rsListObject, "contacts")
            Return ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListContactsForCase: " & ex.Message, 0, "")
            If rsListObject IsNot Nothing AndAlso (rsListObject.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsListObject.Close()
            rsListObject = Nothing
            Return ds
        End Try
    End Function

    Function ListAccountsForCase(ByVal intCaseID As Integer) As System.Data.DataSet Implements WelraNex.CustomerService.ListAccountsForCase
        Dim rsListObject As New ADODB.Recordset
        '   DataAccessObject
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        ServerConnection.CheckConnection()
        Try
            ds.RemotingFormat = System.Data.SerializationFormat.Binary
            ' Although the join is a LEFT OUTER JOIN, the WHERE test on supportcases_linked.caseid
            ' rejects unmatched rows, so only accounts linked to this case come back, sorted by
            ' name.
            rsListObject = ServerConnection.cn.Execute("SELECT customers.id, customers.customernumber, customers.customername, customers.address, customers.shipment_address, " & _
                                                    " customers.town, customers.country, customers.phone, customers.mobile, customers.fax, customers.email," & _
                                                    " customers.business_area, customers.business_size, customers.datecreated, customers.isactive, customers.ispartner, supportcases_linked.customerid, supportcases_linked.contactid" & _
                                                    " FROM customers LEFT OUTER JOIN supportcases_linked ON customers.id = supportcases_linked.customerid Where customers.deleted=0 And supportcases_linked.caseid =" & intCaseID & " Order By customername")
            da.Fill(ds, rsListObject, "accounts")
            Return ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListAccountsForCase: " & ex.Message, 0, "")
            If rsListObject IsNot Nothing AndAlso (rsListObject.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsListObject.Close()
            rsListObject = Nothing
            Return ds
        End Try
    End Function

    ''' <summary>
    ''' Listing KB for Case
    ''' </summary>
    Function ListKBsForCase(ByVal intCaseID As Integer) As System.Data.DataSet Implements WelraNex.CustomerService.ListKBsForCase
        Dim rsListObject As New ADODB.Recordset
        '   DataAccessObject
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        ServerConnection.CheckConnection()
        Try
            ds.RemotingFormat = System.Data.SerializationFormat.Binary
            ' A KB article appears only if it is linked to the case, not deleted, and has a
            ' matching products row, because of the two inner joins.
            rsListObject = ServerConnection.cn.Execute("SELECT kb.id, kb.productid, kb.kb_num, kb.title, kb.article, kb.url, kb.datecreated, kb.createdby, kb.deleted, products.name FROM (kb INNER JOIN supportcases_linked ON kb.id = supportcases_linked.kbid) INNER JOIN products ON kb.productid = products.id where kb.deleted=0 And supportcases_linked.caseid=" & intCaseID)
            da.Fill(ds, rsListObject, "kb")
            Return ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListKBsForCase: " & ex.Message, 0, "")
            If rsListObject IsNot Nothing AndAlso (rsListObject.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsListObject.Close()
            rsListObject = Nothing
            Return ds
        End Try
    End Function

    '   Checking whether this field exists
    Function CheckCasesDuplicateData(ByVal strSummary As String) As String Implements WelraNex.CustomerService.CheckCasesDuplicateData
        Dim rsCheckFields As New ADODB.Recordset
        Dim rsCheckDuplicate As New ADODB.Recordset
        Dim Retvalue As String = ""
        ServerConnection.CheckConnection()
        Try
            ' Duplicate checks are configured in dupfields_check. With no active rows for
            ' supportcases, the method returns an empty string at once.
            rsCheckFields = ServerConnection.cn.Execute("Select * From dupfields_check where tablename='supportcases' and ischeck=1")
            If rsCheckFields.BOF Or rsCheckFields.EOF Then
                rsCheckFields.Close()
                rsCheckFields = Nothing
                Return ""
            End If
            Do While rsCheckFields.EOF = False
                ' Only the "supportcases.summary" entry triggers a check; other configured field
                ' names are passed over.
                If rsCheckFields.Fields("fieldname").Value = "supportcases.summary" Then
                    If strSummary > "" Then
                        ' LIKE with no wildcards acts as an exact match. Any % or _ inside the
                        ' summary still works as a wildcard. Quotes are doubled to keep the
                        ' literal intact.
                        rsCheckDuplicate = ServerConnection.cn.Execute("select * from supportcases where supportcases.summary LIKE '" & Replace(strSummary, "'", "''") & "' And supportcases.deleted=0")
                        If rsCheckDuplicate.BOF Or rsCheckDuplicate.EOF Then
                        Else
                            ' Each matching config row appends "Summary Field; ", so the result
                            ' lists the fields that already hold a non-deleted duplicate.
                            Retvalue = Retvalue & "Summary Field; "
                        End If
                    End If
                End If
                ' Closes the duplicate recordset before the next config row reuses the variable. A
                ' recordset that was never opened stays closed and is skipped.
                If rsCheckDuplicate.State <> ADODB.ObjectStateEnum.adStateClosed Then rsCheckDuplicate.Close()
                rsCheckFields.MoveNext()
            Loop
            If rsCheckDuplicate.State <> ADODB.ObjectStateEnum.adStateClosed Then rsCheckDuplicate.Close()
            rsCheckDuplicate = Nothing
            rsCheckFields.Close()
            rsCheckFields = Nothing
            '   This is checking whether there duplicated value on the record
            If Retvalue > "" Then
                Return Retvalue
            Else
                Return ""
            End If
        Catch ex As Exception
            AdminCustom.AddLog(0, "CheckCasesDuplicateData: " & ex.Message, 0, "")
            rsCheckFields = Nothing
            rsCheckDuplicate = Nothing
            Return ""
        End Try
    End Function
End Class
