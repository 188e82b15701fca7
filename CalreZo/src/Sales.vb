Imports WelraNex

''' <summary>
''' Server-side sales service for leads and opportunities. Every public method implements a member
''' of the WelraNex.Sales interface, and deriving from MarshalByRefObject lets remoting clients call
''' it by reference. All SQL runs through the one connection ServerConnection.cn, and each method
''' calls CheckConnection before using it. Errors inside each method's Try block are logged with
''' AddLog under the method's name and turned into a neutral result: 0, an empty string, a DataSet
''' as filled so far, or a message string from the promote methods. Records are retired through the
''' deleted and isactive flags rather than removed, except the link-table rows that the DeleteLink
''' methods remove.
''' </summary>
Public Class Sales
    Inherits System.MarshalByRefObject
    Implements WelraNex.Sales

    ''' <summary>
    ''' Private event that satisfies the interface's LibSalesCalled member. Because it is Private,
    ''' code can reach it only through a WelraNex.Sales reference.
    ''' </summary>
    Private Event LibCalled As WelraNex.Sales.LibSalesCalledEventHandler Implements WelraNex.Sales.LibSalesCalled

    Dim ServerConnection As New CalreZo.Common
    ''' <summary>
    ''' Error sink. Every catch block passes it the method name followed by the exception message.
    ''' </summary>
    Dim AdminCustom As New CalreZo.AdminCustom
    ''' <summary>
    ''' Used only by PromoteOppToAcc, to create the customer record when an opportunity is promoted.
    ''' </summary>
    Dim Accounts As New Accounts

#Region "Leads"
    ''' <summary>
    ''' Returns non-deleted leads, each joined to the assigned user's usernames, in a table named
    ''' "leads". strFilter is a bare condition without the word where, such as "leads.isactive=1". A
    ''' positive intLeadFolderID adds that folder's saved condition from GetLeadsFolderQuery. Every
    ''' branch below builds a where clause that contains leads.deleted=0, so deleted leads are
    ''' excluded whichever inputs are empty. On error the DataSet is returned as it stood, normally
    ''' with no tables.
    ''' </summary>
    Public Function ListLeads(ByVal strFilter As String, ByVal intLeadFolderID As Integer) As DataSet Implements WelraNex.Sales.ListLeads
        Dim dsLeads As New DataSet
        Dim dpLeads As New OleDb.OleDbDataAdapter
        Dim rsLeads As New ADODB.Recordset
        Dim strCustomSearch As String

        ' Called outside the Try, so a failure here reaches the caller instead of being logged.
        ServerConnection.CheckConnection()

        Try
            If intLeadFolderID > 0 Then
                ' Folder conditions come back padded with a leading and a trailing space (see
                ' GetLeadsFolderQuery). The unbracketed branches below rely on that padding to
                ' separate the clause from the neighbouring "and" words.
                strCustomSearch = GetLeadsFolderQuery(intLeadFolderID)
                ' Contains is case-sensitive. Only an uppercase OR in the folder clause takes the
                ' bracketed path; a clause joined with lowercase or goes to the unbracketed path.
                If strCustomSearch > "" Then
                    'append the where clause
                    If strCustomSearch.Contains("OR") Then
                        'this is a problem, the OR puts the query 
                        'out of scope, so put the other query in brackets
                        If strFilter > "" Then
                            ' Example: filter "leads.isactive=1" and folder clause " a=1 OR b=2 "
                            ' give "where leads.deleted=0 and leads.isactive=1 and ( a=1 OR b=2 )
                            ' and leads.deleted=0". The brackets stop the OR from splitting off
                            ' the other conditions.
                            strFilter = "where leads.deleted=0 and " & strFilter & " and (" & strCustomSearch & ") and leads.deleted=0"
                        Else
                            ' No caller filter, so only the bracketed folder clause sits between
                            ' the two deleted checks.
                            strFilter = "where leads.deleted=0 and (" & strCustomSearch & ") and leads.deleted=0"
                        End If
                    Else
                        If strFilter > "" Then
                            ' Example: filter "leads.isactive=1" and clause " leads.country='UK' "
                            ' give "where leads.isactive=1 and leads.country='UK' and
                            ' leads.deleted=0". The only spaces around the clause come from its
                            ' own padding.
                            strFilter = "where " & strFilter & " and" & strCustomSearch & "and leads.deleted=0"
                        Else
                            ' Same as above without a caller filter, giving for instance "where
                            ' leads.country='UK' and leads.deleted=0".
                            strFilter = "where" & strCustomSearch & "and leads.deleted=0"
                        End If
                    End If
                ElseIf strFilter > "" Then
                    ' The folder has no saved conditions (empty clause), so only the caller's
                    ' filter and the deleted check apply.
                    strFilter = "where leads.deleted=0 and " & strFilter
                Else
                    strFilter = "where leads.deleted=0"
                End If
            Else
                ' No folder was selected; this takes the same shape as the empty-folder case
                ' above.
                If strFilter > "" Then
                    strFilter = "where leads.deleted=0 and " & strFilter
                Else
                    strFilter = "where leads.deleted=0"
                End If

            End If

            ' Binary remoting format makes the DataSet serialize compactly when it is returned
            ' across the remoting boundary.
            dsLeads.RemotingFormat = SerializationFormat.Binary

            Dim objCount As Object
            ' objCount receives the record count reported by Execute and is not used afterwards.
            ' The INNER JOIN drops any lead whose assignedto matches no users row.
            rsLeads = ServerConnection.cn.Execute("SELECT leads.*, users.usernames FROM leads INNER JOIN users ON leads.assignedto = users.id " & strFilter, objCount)
            ' OleDbDataAdapter.Fill accepts an ADO Recordset and copies its rows into a DataTable
            ' named "leads". Callers look the table up by that name.
            dpLeads.Fill(dsLeads, rsLeads, "leads")

            Return dsLeads

        Catch ex As Exception
            ' Any failure, including an invalid where clause assembled above, is logged here, and
            ' the caller receives a DataSet with no rows instead of an exception.
            AdminCustom.AddLog(0, "ListLeads: " & ex.Message, 0, "")
            rsLeads = Nothing
            Return dsLeads
        End Try
    End Function

    ''' <summary>
    ''' Inserts one lead row and returns its new id, or 0 on any failure. The status flags
    ''' intActive, intWon, intLost and intSusp are stored as given, with no check on how they
    ''' combine. After the insert, a positive intLinkOppID also links the new lead to that
    ''' opportunity through LinkOpportunity.
    ''' </summary>
    Public Function AddLead(ByVal intAssignedTo As Integer, ByVal strName As String, ByVal strAddress As String, ByVal strCountry As String, ByVal strPhone As String, ByVal strFax As String, ByVal strMobile As String, ByVal strContactName As String, ByVal strEMail As String, ByVal strRequirments As String, ByVal strNotes As String, ByVal intActive As Integer, ByVal intWon As Integer, ByVal intLost As Integer, ByVal intSusp As Integer, ByVal strstdate As String, ByVal strstreason As String, ByVal intCreatedBy As Integer, ByVal intDeleted As Integer, ByVal intLinkOppID As Integer, ByVal strzipcode As String, ByVal strState As String) As Integer Implements WelraNex.Sales.AddLead
        Dim rsLeads As New ADODB.Recordset
        Dim strDateCreated, strLeadID As String

        ServerConnection.CheckConnection()

        Try
            ' The creation date is built as day/month/year text with no zero padding. For example,
            ' day 9 of month 2 starts "9/2/", followed by the four-digit year.
            strDateCreated = CStr(Date.Now.Day) & "/" & CStr(Date.Now.Month) & "/" & CStr(Date.Now.Year)

            ' The select only opens an updatable dynamic cursor with optimistic locking, giving
            ' AddNew a table to append to. Its Where clause has no effect on the row inserted.
            rsLeads.Open("Select * From leads Where deleted=" & intDeleted, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsLeads.AddNew()
            rsLeads.Fields.Item("assignedto").Value = intAssignedTo
            rsLeads.Fields.Item("name").Value = strName
            rsLeads.Fields.Item("address").Value = strAddress
            rsLeads.Fields.Item("zipcode").Value = strzipcode
            rsLeads.Fields.Item("state").Value = strState
            rsLeads.Fields.Item("country").Value = strCountry
            rsLeads.Fields.Item("phone").Value = strPhone
            rsLeads.Fields.Item("fax").Value = strFax
            rsLeads.Fields.Item("mobile").Value = strMobile
            rsLeads.Fields.Item("contact_name").Value = strContactName
            rsLeads.Fields.Item("email").Value = strEMail
            rsLeads.Fields.Item("requirments").Value = strRequirments
            rsLeads.Fields.Item("notes").Value = strNotes
            rsLeads.Fields.Item("isactive").Value = intActive
            rsLeads.Fields.Item("stwon").Value = intWon
            rsLeads.Fields.Item("stlost").Value = intLost
            rsLeads.Fields.Item("stsusp").Value = intSusp
            rsLeads.Fields.Item("datecreated").Value = strDateCreated
            rsLeads.Fields.Item("createdby").Value = intCreatedBy
            rsLeads.Fields.Item("deleted").Value = intDeleted
            ' stdate is written only when non-empty, so an empty string is never assigned to that
            ' column.
            If strstdate > "" Then
                rsLeads.Fields.Item("stdate").Value = strstdate
            End If
            rsLeads.Fields.Item("streason").Value = strstreason
            rsLeads.Update()
            rsLeads.Close()

            ' Read immediately after Update, with no other statement on this connection in
            ' between, so the value comes from this insert.
            rsLeads = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            strLeadID = rsLeads.Fields.Item(0).Value
            rsLeads = Nothing
            strDateCreated = Nothing
            'Check if the call was linked to an oppID, if so link the call
            If intLinkOppID > 0 Then
                ' The link is made only once the new id is known. LinkOpportunity logs its own
                ' failures and returns 0, which does not change the id returned here.
                LinkOpportunity(intLinkOppID, CInt(strLeadID), 0, 0)
            End If

            ' strLeadID holds the identity value as text; CInt converts it back for the return.
            Return CInt(strLeadID)
        Catch ex As Exception
            AdminCustom.AddLog(0, "AddLead: " & ex.Message, 0, "")
            ' Close is called only when the cursor is not already closed. Closing a closed ADO
            ' Recordset raises another error, and that error would escape this catch block.
            If rsLeads IsNot Nothing AndAlso rsLeads.State <> ADODB.ObjectStateEnum.adStateClosed Then rsLeads.Close()
            rsLeads = Nothing
            strDateCreated = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Overwrites every editable column of lead intLeadID and returns that id. It returns 0 when no
    ''' row has that id or when an error occurs. datecreated and createdby keep their stored values.
    ''' An empty strstdate leaves the stored stdate unchanged.
    ''' </summary>
    Public Function UpdateLead(ByVal intLeadID As Integer, ByVal intAssignedTo As Integer, ByVal strName As String, ByVal strAddress As String, ByVal strCountry As String, ByVal strPhone As String, ByVal strFax As String, ByVal strMobile As String, ByVal strContactName As String, ByVal strEMail As String, ByVal strRequirments As String, ByVal strNotes As String, ByVal intActive As Integer, ByVal intWon As Integer, ByVal intLost As Integer, ByVal intSusp As Integer, ByVal strstdate As String, ByVal strstreason As String, ByVal intCreatedBy As Integer, ByVal intDeleted As Integer, ByVal strzipcode As String, ByVal strState As String) As Integer Implements WelraNex.Sales.UpdateLead
        Dim rsLeads As New ADODB.Recordset

        ServerConnection.CheckConnection()
        Try
            rsLeads.Open("Select * From leads Where id=" & intLeadID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' Either flag being set means the id matched no row. Returning 0 lets callers tell a
            ' missing lead apart from a successful update, which returns the id.
            If rsLeads.BOF Or rsLeads.EOF Then
                rsLeads.Close()
                rsLeads = Nothing
                Return 0
            End If
            rsLeads.Fields.Item("assignedTo").Value = intAssignedTo
            rsLeads.Fields.Item("name").Value = strName
            rsLeads.Fields.Item("address").Value = strAddress
            rsLeads.Fields.Item("zipcode").Value = strzipcode
            rsLeads.Fields.Item("state").Value = strState
            rsLeads.Fields.Item("country").Value = strCountry
            rsLeads.Fields.Item("phone").Value = strPhone
            rsLeads.Fields.Item("fax").Value = strFax
            rsLeads.Fields.Item("mobile").Value = strMobile
            rsLeads.Fields.Item("contact_name").Value = strContactName
            rsLeads.Fields.Item("email").Value = strEMail
            rsLeads.Fields.Item("requirments").Value = strRequirments
            rsLeads.Fields.Item("notes").Value = strNotes
            rsLeads.Fields.Item("isactive").Value = intActive
            rsLeads.Fields.Item("stwon").Value = intWon
            rsLeads.Fields.Item("stlost").Value = intLost
            rsLeads.Fields.Item("stsusp").Value = intSusp
            If strstdate > "" Then
                rsLeads.Fields.Item("stdate").Value = strstdate
            End If
            rsLeads.Fields.Item("streason").Value = strstreason
            rsLeads.Fields.Item("deleted").Value = intDeleted
            rsLeads.Update()
            rsLeads.Close()
            rsLeads = Nothing

            ' Success is reported by echoing the id rather than by returning 1.
            Return intLeadID
        Catch ex As Exception
            AdminCustom.AddLog(0, "UpdateLead: " & ex.Message, 0, "")
            ' State is a bit field, so the test uses And against adStateOpen. This finds an open
            ' cursor even when other state bits are also set.
            If rsLeads IsNot Nothing AndAlso (rsLeads.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsLeads.Close()
            rsLeads = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Soft-deletes leads by setting deleted=1. A nonzero intLeadID deletes that one lead and
    ''' ignores the list. With intLeadID 0, the comma-separated strLeadListID is used instead.
    ''' Returns 1 when the statements complete, or 0 after a logged error.
    ''' </summary>
    Public Function DeleteLead(ByVal intLeadID As Integer, ByVal strLeadListID As String) As Integer Implements WelraNex.Sales.DeleteLead
        Dim arrLeadID, strLeads() As String
        Dim intLeadCount, intCounter As Integer

        ServerConnection.CheckConnection()
        Try
            If intLeadID = 0 Then
                'need to mark leads as deleted from list
                strLeads = Split(strLeadListID, ",")
                intLeadCount = strLeads.GetLength(0)
                For intCounter = 0 To intLeadCount - 1
                    ' Example: "12,15," splits into "12", "15" and "", so two updates run and the
                    ' empty item is skipped. A non-numeric item makes CInt throw: items before it
                    ' stay deleted, later items are not processed, and the method returns 0.
                    If strLeads(intCounter) > "" Then
                        ServerConnection.cn.Execute("Update leads Set deleted=1 Where id=" & CInt(strLeads(intCounter)))
                    End If
                Next

                ' Returns 1 even when none of the ids matched a row, because the affected-row
                ' count from Execute is not read.
                Return 1
            Else
                'the current lead needs to be marked as arement.deleted =1
                ServerConnection.cn.Execute("Update leads Set deleted=1 Where id=" & intLeadID)

                Return 1
            End If

        Catch ex As Exception
            AdminCustom.AddLog(0, "DeleteLead: " & ex.Message, 0, "")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Same shape as DeleteLead, but clears isactive instead of setting deleted. A deactivated lead
    ''' still passes ListLeads unless a filter excludes inactive rows. PromoteLeadToOpp passes the
    ''' integer 0 as the list, which becomes the text "0" and is ignored whenever the lead id is
    ''' nonzero.
    ''' </summary>
    Public Function DeactivateLead(ByVal intLeadID As Integer, ByVal strLeadListID As String) As Integer Implements WelraNex.Sales.DeactivateLead
        Dim arrLeadID, strLeads() As String
        Dim intLeadCount, intCounter As Integer

        ServerConnection.CheckConnection()

        Try
            If intLeadID = 0 Then
                'need to mark leads as inactive from list
                strLeads = Split(strLeadListID, ",")
                intLeadCount = strLeads.GetLength(0)
                For intCounter = 0 To intLeadCount - 1
                    ' Same list rules as DeleteLead: empty items are skipped, and the first
                    ' non-numeric item stops the loop with a 0 result.
                    If strLeads(intCounter) > "" Then
                        ServerConnection.cn.Execute("Update leads Set isactive=0 Where id=" & CInt(strLeads(intCounter)))
                    End If
                Next

                Return 1
            Else
                'the current lead needs to be marked as isactive=0
                ServerConnection.cn.Execute("Update leads Set isactive=0 Where id=" & intLeadID)

                Return 1
            End If

        Catch ex As Exception
            AdminCustom.AddLog(0, "DeactivateLead: " & ex.Message, 0, "")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Loads one lead row into a table named "leadpreview". An unknown id gives an empty table, not
    ''' an error.
    ''' </summary>
    Public Function GetLeadPreview(ByVal intLeadID As Integer) As DataSet Implements WelraNex.Sales.GetLeadPreview
        Dim dsLeads As New DataSet
        Dim dpLeads As New OleDb.OleDbDataAdapter
        Dim rsLeads As New ADODB.Recordset

        ServerConnection.CheckConnection()

        Try
            dsLeads.RemotingFormat = SerializationFormat.Binary

            Dim objCount As Object
            ' The id is an Integer, so only a number can reach the SQL text here.
            rsLeads = ServerConnection.cn.Execute("select * from leads where id=" & intLeadID, objCount)
            dpLeads.Fill(dsLeads, rsLeads, "leadpreview")

            Return dsLeads
        Catch ex As Exception
            AdminCustom.AddLog(0, "GetLeadPreview: " & ex.Message, 0, "")
            If rsLeads IsNot Nothing AndAlso (rsLeads.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsLeads.Close()
            rsLeads = Nothing
            Return dsLeads
        End Try
    End Function

    ''' <summary>
    ''' Runs the same query as GetLeadPreview, but names the table "lead". Callers locate the table
    ''' by name, so the two methods cannot be swapped.
    ''' </summary>
    Public Function GetLeadForEdit(ByVal intLeadID As Integer) As DataSet Implements WelraNex.Sales.GetLeadForEdit
        Dim dsLeads As New DataSet
        Dim dpLeads As New OleDb.OleDbDataAdapter
        Dim rsLeads As New ADODB.Recordset

        ServerConnection.CheckConnection()

        Try
            dsLeads.RemotingFormat = SerializationFormat.Binary

            Dim objCount As Object
            rsLeads = ServerConnection.cn.Execute("select * from leads where id=" & intLeadID, objCount)
            dpLeads.Fill(dsLeads, rsLeads, "lead")

            Return dsLeads
        Catch ex As Exception
            AdminCustom.AddLog(0, "GetLeadForEdit: " & ex.Message, 0, "")
            If rsLeads IsNot Nothing AndAlso (rsLeads.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsLeads.Close()
            rsLeads = Nothing
            Return dsLeads
        End Try
    End Function

    ''' <summary>
    ''' Lists non-deleted activities linked to a lead, earliest due date first, with the type name
    ''' and the owner's usernames. The Where condition on activities_linked.leadid discards rows
    ''' that have no link, so the LEFT JOIN behaves like an inner one. An activity linked twice to
    ''' the same lead appears twice.
    ''' </summary>
    Public Function ListActivitiesForLead(ByVal intLeadID As Integer) As DataSet Implements WelraNex.Sales.ListActivitiesForLead
        Dim dsActivities As New DataSet
        Dim dpActivities As New OleDb.OleDbDataAdapter
        Dim rsActivities As New ADODB.Recordset

        ServerConnection.CheckConnection()

        Try
            dsActivities.RemotingFormat = SerializationFormat.Binary

            Dim objCount As Object
            ' Activities with no matching activities_types or users row are dropped by the two
            ' INNER JOINs before the link filter applies.
            rsActivities = ServerConnection.cn.Execute("SELECT activities.id, activities.reference,activities.description, activities.datedue, activities.timedue, activities.duration, activities.isprivate, activities.completed, activities.deleted, activities.datecreated, activities_types.typename, users.usernames, activities_linked.leadid, activities_linked.oppertunityid, activities_linked.contactid, activities_linked.customerid FROM ((activities INNER JOIN activities_types ON activities.typeid = activities_types.id) INNER JOIN users ON activities.userid = users.id) LEFT JOIN activities_linked ON activities.id = activities_linked.activityid Where activities.deleted=0 And activities_linked.leadid=" & intLeadID & " order by activities.datedue", objCount)
            dpActivities.Fill(dsActivities, rsActivities, "activities")

            Return dsActivities
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListActivitiesForLead: " & ex.Message, 0, "")
            If rsActivities IsNot Nothing AndAlso (rsActivities.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsActivities.Close()
            rsActivities = Nothing

            Return dsActivities
        End Try
    End Function

    ''' <summary>
    ''' Rows with userid 0 are shared folders returned for every user. They come back together with
    ''' the folders owned by intUserID, sorted by ordervalue.
    ''' </summary>
    Public Function ListLeadsFolders(ByVal intUserID As Integer) As DataSet Implements WelraNex.Sales.ListLeadsFolders
        Dim dsLeadsFolders As New DataSet
        Dim dpLeadsFolders As New OleDb.OleDbDataAdapter
        Dim rsLeadsFolders As New ADODB.Recordset

        ServerConnection.CheckConnection()

        Try
            dsLeadsFolders.RemotingFormat = SerializationFormat.Binary

            Dim objCount As Object
            rsLeadsFolders = ServerConnection.cn.Execute("Select * From leads_folders Where userid=0 or userid=" & intUserID & " Order By ordervalue", objCount)
            dpLeadsFolders.Fill(dsLeadsFolders, rsLeadsFolders, "leadsfolders")

            Return dsLeadsFolders
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListLeadsFolders: " & ex.Message, 0, "")
            If rsLeadsFolders IsNot Nothing AndAlso (rsLeadsFolders.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsLeadsFolders.Close()
            rsLeadsFolders = Nothing

            Return dsLeadsFolders
        End Try
    End Function

    ''' <summary>
    ''' Builds the condition text for a lead folder; ListLeads consumes it. If the folder row has
    ''' usecustomquery=1, its stored query is returned verbatim with one space on each side.
    ''' Otherwise the folder's leads_folders_rest rows are concatenated as fieldname, operatortype,
    ''' value and andorvalue. A folder with no rules gives "", which ListLeads treats as no folder
    ''' condition. Any failure is logged and returns a single space.
    ''' </summary>
    Public Function GetLeadsFolderQuery(ByVal intLeadsFolderID As Integer) As String Implements WelraNex.Sales.GetLeadsFolderQuery
        Dim rsLeadsSearch As New ADODB.Recordset, strWhere As String = ""
        Dim strFieldValue, strJoinValue As String
        Dim strFieldType, objCount As Object
        Dim strOperatorValue As String

        ServerConnection.CheckConnection()

        Try
            'LEADS_FOLDER BASED QUERIES ARE NOW BEING RETRIVED FROM leads_folders
            rsLeadsSearch = ServerConnection.cn.Execute("select * from leads_folders where id=" & intLeadsFolderID)
            ' A NULL usecustomquery, or any value other than 1, falls through to the rule rows.
            If Not IsDBNull(rsLeadsSearch.Fields("usecustomquery").Value) Then
                If rsLeadsSearch.Fields("usecustomquery").Value = 1 Then
                    ' The padding lets ListLeads place this text directly between "where" or "and"
                    ' words.
                    strWhere = " " & rsLeadsSearch.Fields("query").Value & " "
                    rsLeadsSearch.Close()
                    rsLeadsSearch = Nothing
                    Return strWhere
                End If
            End If

            rsLeadsSearch.Close()
            ' The earlier Close releases the folder row before the same variable is reassigned to
            ' the rules query.
            rsLeadsSearch = ServerConnection.cn.Execute("Select * From leads_folders_rest Where folderid=" & intLeadsFolderID, objCount)

            ' An empty rule set produces an empty clause, not an error.
            If rsLeadsSearch.BOF Or rsLeadsSearch.EOF Then
                strWhere = ""
            Else
                While Not rsLeadsSearch.EOF Or rsLeadsSearch.BOF
                    'Check if we need to put brackets around the fieldvalue, if the value is numeric
                    'the query will fail as numeric values are not bracketed
                    strFieldValue = rsLeadsSearch.Fields("restvalue").Value
                    ' IsNumeric decides the quoting. A value of 42 goes in bare, so numeric
                    ' columns compare as numbers.
                    If IsNumeric(strFieldValue) Then
                        strOperatorValue = strFieldValue
                    Else
                        ' A text value is quoted, with each apostrophe doubled, so O'Neil becomes
                        ' 'O''Neil' and stays inside the literal.
                        strOperatorValue = "'" & Replace(strFieldValue, "'", "''") & "'"
                    End If
                    ' Example with rules (leads.country, =, UK, AND) and (leads.isactive, =, 1,
                    ' AND): strWhere becomes " leads.country='UK' AND leads.isactive=1 AND". Each
                    ' row's connector joins it to the next row, and the last connector is trimmed
                    ' below.
                    strWhere = strWhere & " " & rsLeadsSearch.Fields("fieldname").Value & rsLeadsSearch.Fields("operatortype").Value & strOperatorValue & " " & rsLeadsSearch.Fields("andorvalue").Value
                    rsLeadsSearch.MoveNext()
                End While

                'first check if we need to remove the last " and "
                strJoinValue = Microsoft.VisualBasic.Right(strWhere, 3)
                ' Continuing the example, the final AND is cut, leaving " leads.country='UK' AND
                ' leads.isactive=1 " with its trailing space. Only an all-upper or all-lower AND
                ' is recognised; a mixed-case And stays in place.
                If strJoinValue = "AND" Or strJoinValue = "and" Then
                    strWhere = Microsoft.VisualBasic.Left(strWhere, strWhere.Length - 3)
                End If

                ' For " OR" or " or", only the two letters are cut and the space before them
                ' stays, so the clause still ends in a space. Both tests use strJoinValue as it
                ' was before any trimming, so at most one of them applies.
                If strJoinValue = " OR" Or strJoinValue = " or" Then
                    strWhere = Microsoft.VisualBasic.Left(strWhere, strWhere.Length - 2)
                End If
            End If

            rsLeadsSearch.Close()
            rsLeadsSearch = Nothing
            ' The rules recordset is released before the clause is returned.
            Return strWhere
        Catch ex As Exception
            AdminCustom.AddLog(0, "GetLeadsFolderQuery: " & ex.Message, 0, "")
            If rsLeadsSearch IsNot Nothing AndAlso (rsLeadsSearch.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsLeadsSearch.Close()
            rsLeadsSearch = Nothing
            Return " "
        End Try
    End Function

    ''' <summary>
    ''' Turns a lead into an opportunity. If an active, non-deleted opportunity already has the name
    ''' strLeadName, the lead is linked to it and deactivated, and a message is returned. Otherwise
    ''' the lead's row supplies the data and AddOpp creates the opportunity, which also writes the
    ''' lead link. Key contacts, linked activities and linked contacts are then copied across, and
    ''' the lead is deactivated. Returns "" on success, a message if the lead is missing, or "Error
    ''' Promoting Lead:" plus the exception text.
    ''' </summary>
    Public Function PromoteLeadToOpp(ByVal intLeadID As Integer, ByVal strLeadName As String, ByVal intAssignedTo As Integer) As String Implements WelraNex.Sales.PromoteLeadToOpp
        Dim rsLeads As New ADODB.Recordset, rsOpp As ADODB.Recordset
        Dim intNewOppID, intContactMan, intEcoContactID, intTechContact, intUserContact, intCoAContact As Integer
        Dim strName, strAddress, strZipCode, strCountry, strContactName, strEMail, strPhone, strFax, strMobile, strDate, strRequirments, strNotes, strState As String

        ServerConnection.CheckConnection()

        Try
            strDate = CStr(Date.Now.Day) & "/" & CStr(Date.Now.Month) & "/" & CStr(Date.Now.Year)

            'check if there is already an opp with the same name
            rsLeads.Open("Select * From oppertunities Where name='" & Replace(strLeadName, "'", "''") & "' And isactive=1 And deleted=0", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' The empty Then branch means no opportunity has that name, so control continues to
            ' the promotion below.
            If rsLeads.BOF Or rsLeads.EOF Then
            Else
                'an opportunity with this name already exists
                'Link the lead to the opportunity
                LinkOpportunity(CInt(rsLeads.Fields("id").Value), intLeadID, 0, 0)
                'Deactivate the lead
                DeactivateLead(intLeadID, 0)
                ' The existing opportunity's own fields stay as they are; only a link row and the
                ' lead's isactive flag change.
                rsLeads.Close()
                rsLeads = Nothing
                ' A non-empty return tells the caller that no new opportunity was created.
                Return "Opportunity already exists. The Lead has been linked to the existing Opportunity."
            End If

            'Get the record to promote the lead
            rsLeads.Close()
            ' Reopens the same Recordset object on the lead. The Close just before it is required
            ' because an open ADO Recordset cannot be opened again.
            rsLeads.Open("Select * From leads Where id=" & intLeadID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rsLeads.BOF Or rsLeads.EOF Then
                rsLeads.Close()
                rsLeads = Nothing
                ' The lead may have been deleted by someone else since the caller's list was
                ' loaded; this message covers that case without throwing.
                Return "Unable to promote lead. The specified lead was not found, please refresh your lead view."
            End If

            'get all the values from the lead
            strName = rsLeads.Fields("name").Value
            strAddress = rsLeads.Fields("address").Value
            strZipCode = rsLeads.Fields("zipcode").Value
            strCountry = rsLeads.Fields("country").Value
            strPhone = rsLeads.Fields("phone").Value
            strFax = rsLeads.Fields("fax").Value
            strMobile = rsLeads.Fields("mobile").Value
            strContactName = rsLeads.Fields("contact_name").Value
            strEMail = rsLeads.Fields("email").Value
            strRequirments = rsLeads.Fields("requirments").Value
            strNotes = rsLeads.Fields("notes").Value
            strState = rsLeads.Fields("state").Value

            'CONTACT NUMBERS
            If rsLeads.Fields("pricontactid").Value.ToString = "" Then
                ' DBNull.ToString returns "", so a NULL contact column maps to 0. The same test
                ' repeats for each of the five key-contact roles.
                intContactMan = 0
            Else
                intContactMan = rsLeads.Fields("pricontactid").Value
            End If
            If rsLeads.Fields("ecocontactid").Value.ToString = "" Then
                intEcoContactID = 0
            Else
                intEcoContactID = rsLeads.Fields("ecocontactid").Value
            End If
            If rsLeads.Fields("techcontactid").Value.ToString = "" Then
                intTechContact = 0
            Else
                intTechContact = rsLeads.Fields("techcontactid").Value
            End If
            If rsLeads.Fields("usercontactid").Value.ToString = "" Then
                intUserContact = 0
            Else
                intUserContact = rsLeads.Fields("usercontactid").Value
            End If
            If rsLeads.Fields("coacontactid").Value.ToString = "" Then
                intCoAContact = 0
            Else
                intCoAContact = rsLeads.Fields("coacontactid").Value
            End If

            ' The lead cursor is released here; nothing below reads the lead row again.
            rsLeads.Close()
            rsLeads = Nothing

            'Add the Opp
            intNewOppID = AddOpp(intAssignedTo, strName, strAddress, strCountry, strPhone, strFax, strMobile, strContactName, strEMail, strRequirments, strNotes, 1, 0, 0, 0, "", "", intAssignedTo, intAssignedTo, 1, 1, 0, 0, "0", "", "", 0, intLeadID, 0, 0, strZipCode, strState)
            ' AddOpp was called with: active 1; won, lost and suspended 0; intAssignedTo as owner,
            ' creator and qualifier; qualified 1; status 1; percent and ranking 0; deal value "0";
            ' no close date; and intLeadID as the link lead. If it returns 0, this block is
            ' skipped, the lead stays active, and the method still returns "".
            If intNewOppID > 0 Then
                'link the key contacts
                LinkKeyContacts(0, intNewOppID, 0, intContactMan, intEcoContactID, intTechContact, intUserContact, intCoAContact)

                'Get all the linked activities
                rsOpp = New ADODB.Recordset
                ' Activity links are copied, not moved. Each activity gets a second
                ' activities_linked row pointing at the new opportunity, and the lead's rows stay
                ' in place.
                rsOpp.Open("Select * From activities_linked Where leadid= " & intLeadID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                While Not rsOpp.EOF
                    ' The helper skips any activity already linked to the new opportunity, so
                    ' several lead rows for one activity produce a single opportunity link.
                    PromoteLeadToOppLinkActivity(rsOpp.Fields("activityid").Value, intNewOppID)
                    rsOpp.MoveNext()
                End While
                rsOpp.Close()
                rsOpp = Nothing

                'Get all the linked Contacts
                rsOpp = New ADODB.Recordset
                ' Contacts linked to the lead through leads_linked are added to
                ' oppertunities_linked for the new opportunity. Rows whose contactid is 0, such as
                ' account-only links, make the helper exit without writing.
                rsOpp.Open("Select * From leads_linked Where leadid= " & intLeadID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                While Not rsOpp.EOF
                    PromoteLeadToOppLinkContact(rsOpp.Fields("contactid").Value, intNewOppID)
                    rsOpp.MoveNext()
                End While
                rsOpp.Close()
                rsOpp = Nothing

                'in-activate the lead
                DeactivateLead(intLeadID, 0)
            End If
            strDate = Nothing

            ' Success is signalled by an empty string; every other return is a message for the
            ' user.
            Return ""
        Catch ex As Exception
            AdminCustom.AddLog(0, "PromoteLeadToOpp: " & ex.Message, 0, "")
            strDate = Nothing
            ' Unlike the other methods, the exception text goes back to the caller as well as to
            ' the log.
            Return "Error Promoting Lead: " & ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Adds one activities_linked row tying an activity to an opportunity, with leadid, customerid
    ''' and contactid set to 0, unless that pair is already linked. Returns the new link id. Returns
    ''' 0 when the activity id is 0 (Exit Function leaves the default), when the opportunity id is
    ''' not positive, when the link exists, or on error. PromoteLeadToOpp ignores the result.
    ''' </summary>
    Private Function PromoteLeadToOppLinkActivity(ByVal intActivityID As Integer, ByVal intOppID As Integer) As Integer
        Dim rsLeadsLink As New ADODB.Recordset, strWhere As String = ""
        Dim strDate, strLinkID As String

        ServerConnection.CheckConnection()
        'a new call is being made
        If intActivityID = 0 Then Exit Function

        Try
            If intOppID > 0 Then
                strWhere = "Select * From activities_linked Where oppertunityid=" & intOppID & " And activityid=" & intActivityID
            End If

            If strWhere = "" Then
                Return 0
            End If

            ' Any row already linking this activity to this opportunity ends the method with 0.
            rsLeadsLink.Open(strWhere, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rsLeadsLink.BOF Or rsLeadsLink.EOF Then
                'nothing exists, so link the call to the account/contact
            Else
                rsLeadsLink.Close()
                Return 0
            End If

            'need to add the call
            rsLeadsLink.Close()

            strDate = CStr(Date.Now.Day) & "/" & CStr(Date.Now.Month) & "/" & CStr(Date.Now.Year)


            ' The Where clause only selects the cursor to append to. AddNew creates a fresh row
            ' whatever that cursor contains.
            rsLeadsLink.Open("Select * From activities_linked where activityid=" & intActivityID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsLeadsLink.AddNew()
            rsLeadsLink.Fields.Item("activityid").Value = intActivityID
            rsLeadsLink.Fields.Item("leadid").Value = 0
            rsLeadsLink.Fields.Item("oppertunityid").Value = intOppID
            rsLeadsLink.Fields.Item("datecreated").Value = strDate
            rsLeadsLink.Fields.Item("customerid").Value = 0
            rsLeadsLink.Fields.Item("contactid").Value = 0
            rsLeadsLink.Update()
            rsLeadsLink.Close()

            ' A failed identity read is not logged. The link row is already written, and the
            ' method reports 0 for it.
            Try
                rsLeadsLink = ServerConnection.cn.Execute("SELECT @@IDENTITY")
                strLinkID = rsLeadsLink.Fields.Item(0).Value
            Catch ex As Exception
                strLinkID = 0
            End Try
            rsLeadsLink = Nothing
            strDate = Nothing

            ' strLinkID holds the identity as text, or 0 when the read failed; CInt turns either
            ' into the returned Integer.
            Return CInt(strLinkID)
        Catch ex As Exception
            AdminCustom.AddLog(0, "PromoteLeadToOppLinkActivity: " & ex.Message, 0, "")
            If rsLeadsLink IsNot Nothing AndAlso (rsLeadsLink.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsLeadsLink.Close()
            rsLeadsLink = Nothing
            strDate = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Same pattern as PromoteLeadToOppLinkActivity, applied to contacts. It adds an
    ''' oppertunities_linked row holding the contact and the opportunity, with leadid and customerid
    ''' 0, unless the pair already exists. A contact id of 0 exits at once with the default 0.
    ''' </summary>
    Private Function PromoteLeadToOppLinkContact(ByVal intContactID As Integer, ByVal intOppID As Integer) As Integer
        Dim rsLeadsLink As New ADODB.Recordset, strWhere As String = ""
        Dim strDate, strLinkID As String

        ServerConnection.CheckConnection()
        'a new contact is being made

        If intContactID = 0 Then Exit Function

        Try
            If intOppID > 0 Then
                strWhere = "Select * From oppertunities_linked Where oppertunityid=" & intOppID & " And contactid=" & intContactID
            End If

            If strWhere = "" Then
                Return 0
            End If

            rsLeadsLink.Open(strWhere, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rsLeadsLink.BOF Or rsLeadsLink.EOF Then
                'nothing exists, so link the call to the account/contact
            Else
                rsLeadsLink.Close()
                ' An existing contact-to-opportunity link is left alone and reported as 0.
                Return 0
            End If

            'need to add the call
            rsLeadsLink.Close()

            strDate = CStr(Date.Now.Day) & "/" & CStr(Date.Now.Month) & "/" & CStr(Date.Now.Year)

            ' As above, the select only supplies an updatable cursor for AddNew.
            rsLeadsLink.Open("Select * From oppertunities_linked where contactid=" & intContactID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsLeadsLink.AddNew()
            rsLeadsLink.Fields.Item("leadid").Value = 0
            rsLeadsLink.Fields.Item("oppertunityid").Value = intOppID
            rsLeadsLink.Fields.Item("datecreated").Value = strDate
            rsLeadsLink.Fields.Item("customerid").Value = 0
            rsLeadsLink.Fields.Item("contactid").Value = intContactID
            rsLeadsLink.Update()
            rsLeadsLink.Close()
            Try
                rsLeadsLink = ServerConnection.cn.Execute("SELECT @@IDENTITY")
                strLinkID = rsLeadsLink.Fields.Item(0).Value
            Catch ex As Exception
                strLinkID = 0
            End Try
            rsLeadsLink = Nothing
            strDate = Nothing

            ' The id of the new link row, or 0 if the identity read failed.
            Return CInt(strLinkID)
        Catch ex As Exception
            AdminCustom.AddLog(0, "PromoteLeadToOppLinkContact: " & ex.Message, 0, "")
            If rsLeadsLink IsNot Nothing AndAlso (rsLeadsLink.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsLeadsLink.Close()
            rsLeadsLink = Nothing
            strDate = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Lists non-deleted contacts linked to a lead through leads_linked. The link's contactid is
    ''' returned next to contacts.id.
    ''' </summary>
    Public Function ListContactsForLead(ByVal intLeadID As Integer) As DataSet Implements WelraNex.Sales.ListContactsForLead
        Dim dsContacts As New DataSet
        Dim dpContacts As New OleDb.OleDbDataAdapter
        Dim rsContacts As New ADODB.Recordset

        ServerConnection.CheckConnection()

        Try
            dsContacts.RemotingFormat = SerializationFormat.Binary

            Dim objCount As Object
            ' A contact linked twice to the same lead appears twice, because nothing de-duplicates
            ' link rows here.
            rsContacts = ServerConnection.cn.Execute("SELECT contacts.id, contacts.userid, contacts.customerid, contacts.firstname, contacts.lastname, contacts.phone, contacts.mobile, contacts.fax, contacts.email, contacts.company, contacts.address, contacts.notes, contacts.datecreated, contacts.contacttitle, contacts.isactive, leads_linked.contactid FROM contacts INNER JOIN leads_linked ON contacts.id = leads_linked.contactid Where contacts.deleted=0 And leads_linked.leadid=" & intLeadID, objCount)
            dpContacts.Fill(dsContacts, rsContacts, "contacts")

            Return dsContacts
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListContactsForLead: " & ex.Message, 0, "")
            If rsContacts IsNot Nothing AndAlso (rsContacts.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsContacts.Close()
            rsContacts = Nothing

            Return dsContacts
        End Try
    End Function

    ''' <summary>
    ''' Links a lead to an account or a contact in leads_linked and returns the new link id. Returns
    ''' 0 when the lead id is 0, neither id is positive, the link exists, or an error occurs. When
    ''' both ids are positive, the contact query replaces the account query, so the duplicate check
    ''' uses only the contact, while the inserted row stores both ids.
    ''' </summary>
    Public Function LinkLead(ByVal intLeadID As Integer, ByVal intAccountID As Integer, ByVal intContactID As Integer) As Integer Implements WelraNex.Sales.LinkLead
        Dim rsLeadsLink As New ADODB.Recordset, strWhere As String = ""
        Dim strDate, strLinkID As String

        ServerConnection.CheckConnection()

        'a new lead is being made
        If intLeadID = 0 Then Exit Function

        Try
            If intAccountID > 0 Then
                strWhere = "Select * From leads_linked Where customerid=" & intAccountID & " And leadid = " & intLeadID
            End If

            If intContactID > 0 Then
                strWhere = "Select * From leads_linked Where contactid=" & intContactID & " And leadid = " & intLeadID
            End If

            If strWhere = "" Then
                Return 0
            End If

            ' An existing matching row means the link is already there, so nothing is inserted and
            ' 0 is returned.
            rsLeadsLink.Open(strWhere, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rsLeadsLink.BOF Or rsLeadsLink.EOF Then
                'nothing exists, so link the call to the account/contact
            Else
                rsLeadsLink.Close()
                Return 0
            End If

            'need to add the call
            rsLeadsLink.Close()

            strDate = CStr(Date.Now.Day) & "/" & CStr(Date.Now.Month) & "/" & CStr(Date.Now.Year)


            ' Cursor for AddNew only. The new row records both ids as passed, including 0 for the
            ' one not given.
            rsLeadsLink.Open("Select * From leads_linked where leadid=" & intLeadID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsLeadsLink.AddNew()
            rsLeadsLink.Fields.Item("leadid").Value = intLeadID
            rsLeadsLink.Fields.Item("customerid").Value = intAccountID
            rsLeadsLink.Fields.Item("contactid").Value = intContactID
            rsLeadsLink.Fields.Item("datecreated").Value = strDate
            rsLeadsLink.Update()
            rsLeadsLink.Close()

            rsLeadsLink = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            strLinkID = rsLeadsLink.Fields.Item(0).Value
            rsLeadsLink = Nothing
            strDate = Nothing

            ' The identity read just before this is not wrapped in its own Try, so a failure there
            ' goes to the outer catch and returns 0.
            Return CInt(strLinkID)
        Catch ex As Exception
            AdminCustom.AddLog(0, "LinkLead: " & ex.Message, 0, "")
            If rsLeadsLink IsNot Nothing AndAlso (rsLeadsLink.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsLeadsLink.Close()
            rsLeadsLink = Nothing
            strDate = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Hard-deletes matching leads_linked rows and returns 1, or 0 when neither id is positive or
    ''' on error. When both ids are positive, the contact query replaces the account query, so only
    ''' the contact link is removed.
    ''' </summary>
    Public Function DeleteLeadLink(ByVal intLeadID As Integer, ByVal intAccountID As Integer, ByVal intContactID As Integer) As Integer Implements WelraNex.Sales.DeleteLeadLink
        Dim strWhere As String = ""

        ServerConnection.CheckConnection()

        Try
            If intAccountID > 0 Then
                strWhere = "Delete From leads_linked Where leadid=" & intLeadID & " And customerid =" & intAccountID
            End If

            If intContactID > 0 Then
                strWhere = "Delete From leads_linked Where leadid=" & intLeadID & " And contactid =" & intContactID
            End If

            If strWhere = "" Then
                Return 0
            End If

            ' Returns 1 whether or not any row matched.
            ServerConnection.cn.Execute(strWhere)
            Return 1
        Catch ex As Exception
            AdminCustom.AddLog(0, "DeleteLeadLink: " & ex.Message, 0, "")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Reports which configured lead fields already hold the given values in some non-deleted lead.
    ''' Rows of dupfields_check for table 'leads' with ischeck=1 choose the fields, and an empty
    ''' argument skips its field. Each match appends a label and "; ", so a name match plus an
    ''' e-mail match gives "Lead Name Field; E-Mail Field; ". Returns "" when nothing is configured,
    ''' nothing matches, or an error occurs.
    ''' </summary>
    Public Function CheckLeadsDuplicateData(ByVal strName As String, ByVal strEMail As String, ByVal strPhone As String, ByVal strFax As String, ByVal strMobile As String, ByVal strReq As String, ByVal strContactName As String) As String Implements WelraNex.Sales.CheckLeadsDuplicateData
        Dim rsChecks, rsData As New ADODB.Recordset, strResults As String = ""

        ServerConnection.CheckConnection()

        Try
            'get all the fields that we need to check by
            rsChecks = ServerConnection.cn.Execute("Select * From dupfields_check where tablename='leads' and ischeck=1")
            If rsChecks.BOF Or rsChecks.EOF Then
                rsChecks.Close()
                rsChecks = Nothing
                Return ""
            End If

            ' Each configuration row is compared with the seven known field names. A fieldname
            ' matching none of them adds nothing, and a field listed twice adds its label twice.
            While Not rsChecks.EOF
                If rsChecks.Fields("fieldname").Value = "leads.name" Then
                    If strName > "" Then
                        'check the name of the lead, if the same then exit
                        rsData = ServerConnection.cn.Execute("select * from leads where leads.name LIKE '" & Replace(strName, "'", "''") & "' And leads.deleted=0")
                        ' Any returned row counts as a duplicate; the number of matches is not
                        ' reported.
                        If Not rsData.BOF And Not rsData.EOF Then
                            strResults = strResults & "Lead Name Field; "
                        End If
                    End If
                End If

                If rsChecks.Fields("fieldname").Value = "leads.requirments" Then
                    If strReq > "" Then
                        'check the req field, if the same then exit
                        rsData = ServerConnection.cn.Execute("select * from leads where leads.requirments LIKE '" & Replace(strReq, "'", "''") & "' And leads.deleted=0")
                        If Not rsData.BOF And Not rsData.EOF Then
                            strResults = strResults & "Requirments Field; "
                        End If
                    End If
                End If

                If rsChecks.Fields("fieldname").Value = "leads.contact_name" Then
                    If strContactName > "" Then
                        'check the contact field, if the same then exit
                        rsData = ServerConnection.cn.Execute("select * from leads where leads.contact_name LIKE '" & Replace(strContactName, "'", "''") & "' And leads.deleted=0")
                        If Not rsData.BOF And Not rsData.EOF Then
                            strResults = strResults & "Contact Field; "
                        End If
                    End If
                End If

                If rsChecks.Fields("fieldname").Value = "leads.email" Then
                    If strEMail > "" Then
                        'check the email, if the same then exit
                        rsData = ServerConnection.cn.Execute("select * from leads where leads.email LIKE '" & Replace(strEMail, "'", "''") & "' And leads.deleted=0")
                        If Not rsData.BOF And Not rsData.EOF Then
                            strResults = strResults & "E-Mail Field; "
                        End If
                    End If
                End If

                If rsChecks.Fields("fieldname").Value = "leads.phone" Then
                    If strPhone > "" Then
                        'check the phone, if the same then exit
                        rsData = ServerConnection.cn.Execute("select * from leads where leads.phone LIKE '" & Replace(strPhone, "'", "''") & "' And leads.deleted=0")
                        If Not rsData.BOF And Not rsData.EOF Then
                            strResults = strResults & "Phone Field; "
                        End If
                    End If
                End If

                If rsChecks.Fields("fieldname").Value = "leads.fax" Then
                    If strFax > "" Then
                        'check the fax, if the same then exit
                        rsData = ServerConnection.cn.Execute("select * from leads where leads.fax LIKE '" & Replace(strFax, "'", "''") & "' And leads.deleted=0")
                        If Not rsData.BOF And Not rsData.EOF Then
                            strResults = strResults & "Fax Field; "
                        End If
                    End If
                End If

                If rsChecks.Fields("fieldname").Value = "leads.mobile" Then
                    If strMobile > "" Then
                        'check the mobile, if the same then exit
                        rsData = ServerConnection.cn.Execute("select * from leads where leads.mobile LIKE '" & Replace(strMobile, "'", "''") & "' And leads.deleted=0")
                        If Not rsData.BOF And Not rsData.EOF Then
                            strResults = strResults & "Mobile Field; "
                        End If
                    End If
                End If
                ' At most one check runs per configuration row, so rsData is closed once per row.
                ' The State test avoids closing a recordset that was never opened or is already
                ' closed.
                If rsData.State <> ADODB.ObjectStateEnum.adStateClosed Then rsData.Close()
                rsChecks.MoveNext()
            End While

            If rsData.State <> ADODB.ObjectStateEnum.adStateClosed Then rsData.Close()
            rsData = Nothing
            rsChecks.Close()
            rsChecks = Nothing

            ' Both branches give the same result for an empty strResults.
            If strResults > "" Then
                Return strResults
            Else
                Return ""
            End If

        Catch ex As Exception
            AdminCustom.AddLog(0, "CheckLeadsDuplicateData: " & ex.Message, 0, "")
            rsChecks = Nothing
            rsData = Nothing

            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Finds a lead for an e-mail address and returns "id:name". It first looks for any active,
    ''' non-deleted lead whose email contains the address. If none is found, it looks for a lead
    ''' whose name contains the first label of the address's domain. Returns "0:" when nothing is
    ''' found and "" on error. When several leads match, the first row the database returns is used.
    ''' </summary>
    Public Function SearchForLeadID(ByVal strEMail As String) As String Implements WelraNex.Sales.SearchForLeadID
        Dim rsLeads As New ADODB.Recordset
        Dim intContactID, intAccountNameCheck As Integer
        Dim arrEMailData() As String, strAccountNameCheck, strContactName As String


        ServerConnection.CheckConnection()

        Try
            'First we need to try and find the contact
            rsLeads = ServerConnection.cn.Execute("select * from leads Where leads.email LIKE '%" & Replace(strEMail, "'", "''") & "%' and leads.deleted=0 and leads.isactive=1")
            If rsLeads.BOF Or rsLeads.EOF Then
                intContactID = 0
                strContactName = ""
            Else
                intContactID = rsLeads.Fields("id").Value
                strContactName = rsLeads.Fields("name").Value
            End If
            rsLeads.Close()

            strAccountNameCheck = ""

            'if no contact was found, try and locate the contact using an account
            If intContactID = 0 Then
                'just pull the customer name from the email address and see is we can find a customer
                Try
                    'first split the email by The @ sympol
                    arrEMailData = Split(strEMail, "@")
                    'now split the list by the . period, this gives us all the important data
                    arrEMailData = Split(arrEMailData(1).ToString, ".")
                    strAccountNameCheck = arrEMailData(0)
                Catch ex As Exception
                    strAccountNameCheck = ""
                End Try

                If strAccountNameCheck > "" Then
                    ' Substring match on the lead name, so "examplecorp" also finds a lead named
                    ' "Examplecorp Holdings" if the database comparison ignores case.
                    rsLeads = ServerConnection.cn.Execute("select * from leads Where leads.name LIKE '%" & Replace(strAccountNameCheck, "'", "''") & "%' and leads.deleted=0 and leads.isactive=1")
                    If rsLeads.BOF Or rsLeads.EOF Then
                        intAccountNameCheck = 0
                        strContactName = ""
                    Else
                        intAccountNameCheck = rsLeads.Fields("id").Value
                        strContactName = rsLeads.Fields("name").Value
                        ' A name match is reported through intContactID, so the result does not
                        ' show which search found the lead.
                        intContactID = intAccountNameCheck
                    End If
                    rsLeads.Close()
                End If
            End If

            ' Not found gives "0:"; a found lead gives text such as "17:Examplecorp".
            Return CStr(intContactID) & ":" & CStr(strContactName)
        Catch ex As Exception
            AdminCustom.AddLog(0, "SearchForLeadID: " & ex.Message, 0, "")
            rsLeads = Nothing
            Return ""
        End Try
    End Function

#End Region

#Region "Opps"
    ''' <summary>
    ''' Opportunity counterpart of ListLeads. It returns non-deleted opportunities with usernames
    ''' and status name in a table named "opps", filtered by an optional bare condition and an
    ''' optional folder condition from GetOppsFolderQuery. Every branch below puts
    ''' oppertunities.deleted=0 in the where clause.
    ''' </summary>
    Public Function ListOpps(ByVal strFilter As String, ByVal intOppFolderID As Integer) As DataSet Implements WelraNex.Sales.ListOpps
        Dim dsOpps As New DataSet
        Dim dpOpps As New OleDb.OleDbDataAdapter
        Dim rsOpps As New ADODB.Recordset
        Dim strCustomSearch As String

        ServerConnection.CheckConnection()

        Try
            If intOppFolderID > 0 Then
                strCustomSearch = GetOppsFolderQuery(intOppFolderID)
                If strCustomSearch > "" Then
                    'append the where clause
                    If strCustomSearch.Contains("OR") Then
                        'this is a problem, the OR puts the query 
                        'out of scope, so put the other query in brackets
                        If strFilter > "" Then
                            ' Same bracketing as ListLeads. Only an uppercase OR in the folder
                            ' clause triggers the parenthesised form.
                            strFilter = "where oppertunities.deleted=0 and " & strFilter & " and (" & strCustomSearch & ") and oppertunities.deleted=0"
                        Else
                            strFilter = "where oppertunities.deleted=0 and (" & strCustomSearch & ") and oppertunities.deleted=0"
                        End If
                    Else
                        If strFilter > "" Then
                            ' The folder clause's own leading and trailing spaces separate it from
                            ' the neighbouring "and" words.
                            strFilter = "where " & strFilter & " and" & strCustomSearch & "and oppertunities.deleted=0"
                        Else
                            strFilter = "where" & strCustomSearch & "and oppertunities.deleted=0"
                        End If
                    End If
                ElseIf strFilter > "" Then
                    strFilter = "where oppertunities.deleted=0 and " & strFilter
                Else
                    strFilter = "where oppertunities.deleted=0"
                End If
            Else
                If strFilter > "" Then
                    ' The doubled space after "and" has no effect on the SQL.
                    strFilter = "where oppertunities.deleted=0 and  " & strFilter
                Else
                    strFilter = "where oppertunities.deleted=0"
                End If
            End If

            dsOpps.RemotingFormat = SerializationFormat.Binary

            Dim objCount As Object
            ' Both joins are INNER, so an opportunity appears only if it has a matching users row
            ' and a matching oppertunities_status row.
            rsOpps = ServerConnection.cn.Execute("SELECT oppertunities.*, oppertunities_status.statusname, users.usernames FROM (oppertunities INNER JOIN users ON oppertunities.assignedto = users.id) INNER JOIN oppertunities_status ON oppertunities.statusid= oppertunities_status.id " & strFilter, objCount)
            dpOpps.Fill(dsOpps, rsOpps, "opps")

            Return dsOpps
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListOpps: " & ex.Message, 0, "")
            rsOpps = Nothing
            Return dsOpps
        End Try
    End Function

    ''' <summary>
    ''' Inserts an opportunity and returns its id, or 0 on failure. After the insert it calls
    ''' LinkOpportunity with the lead, account and contact link ids. When all three are 0, that call
    ''' returns 0 without writing. PromoteLeadToOpp relies on this call to link the new opportunity
    ''' to its source lead.
    ''' </summary>
    Public Function AddOpp(ByVal intAssignedTo As Integer, ByVal strName As String, ByVal strAddress As String, ByVal strCountry As String, ByVal strPhone As String, ByVal strFax As String, ByVal strMobile As String, ByVal strContactName As String, ByVal strEMail As String, ByVal strRequirments As String, ByVal strNotes As String, ByVal intActive As Integer, ByVal intWon As Integer, ByVal intLost As Integer, ByVal intSusp As Integer, ByVal strstdate As String, ByVal strstreason As String, ByVal intCreatedBy As Integer, ByVal intQualifiedBy As Integer, ByVal intQualified As Integer, ByVal intStatusID As Integer, ByVal intPercOfClose As Integer, ByVal intRanking As Integer, ByVal strValue As String, ByVal strCurrency As String, ByVal strCloseDate As String, ByVal intDeleted As Integer, ByVal intLinkLeadID As Integer, ByVal intLinkContactID As Integer, ByVal intLinkAccountID As Integer, ByVal strzipcode As String, ByVal strState As String) As Integer Implements WelraNex.Sales.AddOpp
        Dim rsOpp As New ADODB.Recordset
        Dim strDateCreated, strOppID As String

        ServerConnection.CheckConnection()

        Try
            strDateCreated = CStr(Date.Now.Day) & "/" & CStr(Date.Now.Month) & "/" & CStr(Date.Now.Year)

            ' Cursor for AddNew only; the deleted filter has no effect on the new row.
            rsOpp.Open("Select * From oppertunities Where deleted=" & intDeleted, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsOpp.AddNew()
            rsOpp.Fields.Item("assignedTo").Value = intAssignedTo
            rsOpp.Fields.Item("qualifiedBy").Value = intQualifiedBy
            rsOpp.Fields.Item("qualified").Value = intQualified
            rsOpp.Fields.Item("statusid").Value = intStatusID
            rsOpp.Fields.Item("percentageofclose").Value = intPercOfClose
            rsOpp.Fields.Item("dealranking").Value = intRanking
            ' The deal value is stored from text; PromoteLeadToOpp passes "0".
            rsOpp.Fields.Item("dealvalue").Value = strValue
            rsOpp.Fields.Item("dealcurrency").Value = strCurrency
            rsOpp.Fields.Item("name").Value = strName
            rsOpp.Fields.Item("Address").Value = strAddress
            rsOpp.Fields.Item("zipcode").Value = strzipcode
            rsOpp.Fields.Item("state").Value = strState
            rsOpp.Fields.Item("country").Value = strCountry
            rsOpp.Fields.Item("phone").Value = strPhone
            rsOpp.Fields.Item("fax").Value = strFax
            rsOpp.Fields.Item("mobile").Value = strMobile
            rsOpp.Fields.Item("contactname").Value = strContactName
            rsOpp.Fields.Item("email").Value = strEMail
            rsOpp.Fields.Item("requirments").Value = strRequirments
            rsOpp.Fields.Item("notes").Value = strNotes
            rsOpp.Fields.Item("isactive").Value = intActive
            rsOpp.Fields.Item("stwon").Value = intWon
            rsOpp.Fields.Item("stlost").Value = intLost
            rsOpp.Fields.Item("stsusp").Value = intSusp
            If strstdate > "" Then
                rsOpp.Fields.Item("stdate").Value = strstdate
            End If
            rsOpp.Fields.Item("streason").Value = strstreason
            rsOpp.Fields.Item("deleted").Value = intDeleted
            rsOpp.Fields.Item("datecreated").Value = strDateCreated
            rsOpp.Fields.Item("createdby").Value = intCreatedBy

            'close date
            If strCloseDate = "" Then
            Else
                ' An empty close date is skipped, so no empty string is written into closedate on
                ' insert.
                rsOpp.Fields.Item("closedate").Value = strCloseDate
            End If

            rsOpp.Update()
            rsOpp.Close()

            ' The identity is read right after Update and before LinkOpportunity runs its own
            ' insert, which would change @@IDENTITY.
            rsOpp = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            strOppID = rsOpp.Fields.Item(0).Value
            rsOpp = Nothing
            strDateCreated = Nothing
            'check if we need to link it to something
            LinkOpportunity(CInt(strOppID), intLinkLeadID, intLinkAccountID, intLinkContactID)

            ' The id comes back even when the link call above failed, because LinkOpportunity
            ' handles its own errors.
            Return CInt(strOppID)
        Catch ex As Exception
            AdminCustom.AddLog(0, "AddOpp: " & ex.Message, 0, "")
            If rsOpp IsNot Nothing AndAlso (rsOpp.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsOpp.Close()
            rsOpp = Nothing
            strDateCreated = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Overwrites all editable opportunity columns, then runs strCustomFieldsQuery through
    ''' UpdateOppCustomFields. Returns the id, or 0 if no row has it or the main update fails.
    ''' Unlike stdate, closedate is written even when empty. A failing custom-field statement is
    ''' logged inside UpdateOppCustomFields and does not change the id returned.
    ''' </summary>
    Public Function UpdateOpp(ByVal intOppID As Integer, ByVal intAssignedTo As Integer, ByVal strName As String, ByVal strAddress As String, ByVal strCountry As String, ByVal strPhone As String, ByVal strFax As String, ByVal strMobile As String, ByVal strContactName As String, ByVal strEMail As String, ByVal strRequirments As String, ByVal strNotes As String, ByVal intActive As Integer, ByVal intWon As Integer, ByVal intLost As Integer, ByVal intSusp As Integer, ByVal strstdate As String, ByVal strstreason As String, ByVal intCreatedBy As Integer, ByVal intQualifiedBy As Integer, ByVal intQualified As Integer, ByVal intStatusID As Integer, ByVal intPercOfClose As Integer, ByVal intRanking As Integer, ByVal strValue As String, ByVal strCurrency As String, ByVal strCloseDate As String, ByVal intDeleted As Integer, ByVal strCustomFieldsQuery As String, ByVal strzipcode As String, ByVal strState As String) As Integer Implements WelraNex.Sales.UpdateOpp
        Dim rsOpp As New ADODB.Recordset

        ServerConnection.CheckConnection()

        Try
            rsOpp.Open("Select * From oppertunities Where id=" & intOppID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' Either flag being set means no opportunity has that id, so nothing is written and 0
            ' tells the caller.
            If rsOpp.BOF Or rsOpp.EOF Then
                rsOpp.Close()
                rsOpp = Nothing
                Return 0
            End If
            rsOpp.Fields.Item("assignedTo").Value = intAssignedTo
            rsOpp.Fields.Item("qualifiedBy").Value = intQualifiedBy
            rsOpp.Fields.Item("qualified").Value = intQualified
            rsOpp.Fields.Item("statusid").Value = intStatusID
            rsOpp.Fields.Item("percentageofclose").Value = intPercOfClose
            rsOpp.Fields.Item("dealranking").Value = intRanking
            rsOpp.Fields.Item("dealvalue").Value = strValue
            rsOpp.Fields.Item("dealcurrency").Value = strCurrency
            rsOpp.Fields.Item("name").Value = strName
            rsOpp.Fields.Item("address").Value = strAddress
            rsOpp.Fields.Item("zipcode").Value = strzipcode
            rsOpp.Fields.Item("state").Value = strState
            rsOpp.Fields.Item("country").Value = strCountry
            rsOpp.Fields.Item("phone").Value = strPhone
            rsOpp.Fields.Item("fax").Value = strFax
            rsOpp.Fields.Item("mobile").Value = strMobile
            rsOpp.Fields.Item("contactname").Value = strContactName
            rsOpp.Fields.Item("email").Value = strEMail
            rsOpp.Fields.Item("requirments").Value = strRequirments
            rsOpp.Fields.Item("notes").Value = strNotes
            rsOpp.Fields.Item("isactive").Value = intActive
            rsOpp.Fields.Item("stwon").Value = intWon
            rsOpp.Fields.Item("stlost").Value = intLost
            rsOpp.Fields.Item("stsusp").Value = intSusp
            If strstdate > "" Then
                rsOpp.Fields.Item("stdate").Value = strstdate
            End If
            rsOpp.Fields.Item("streason").Value = strstreason
            rsOpp.Fields.Item("deleted").Value = intDeleted
            ' closedate is assigned unconditionally here, whereas AddOpp skips an empty close
            ' date.
            rsOpp.Fields.Item("closedate").Value = strCloseDate
            rsOpp.Update()
            rsOpp.Close()
            rsOpp = Nothing

            'update the custom fields
            UpdateOppCustomFields(strCustomFieldsQuery)

            ' Reached after the custom-field batch whatever that batch returned.
            Return intOppID
        Catch ex As Exception
            AdminCustom.AddLog(0, "UpdateOpp: " & ex.Message, 0, "")
            If rsOpp IsNot Nothing AndAlso (rsOpp.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsOpp.Close()
            rsOpp = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Opportunity version of DeleteLead. It soft-deletes one id, or, when the id is 0, every
    ''' numeric item of the comma list. The first non-numeric item stops the loop, leaving earlier
    ''' items updated and returning 0.
    ''' </summary>
    Public Function DeleteOpp(ByVal intOppID As Integer, ByVal strOppListID As String) As Integer Implements WelraNex.Sales.DeleteOpp
        Dim arrOppID, strOpps() As String
        Dim intOppCount, intCounter As Integer

        ServerConnection.CheckConnection()

        Try
            If intOppID = 0 Then
                'need to mark opps as deleted from list
                strOpps = Split(strOppListID, ",")
                intOppCount = strOpps.GetLength(0)
                For intCounter = 0 To intOppCount - 1
                    If strOpps(intCounter) > "" Then
                        ' Empty items such as the one after a trailing comma are skipped by the
                        ' test above.
                        ServerConnection.cn.Execute("Update oppertunities Set deleted=1 Where id=" & CInt(strOpps(intCounter)))
                    End If
                Next

                Return 1
            Else
                'the current Opp needs to be marked as arement.deleted =1
                ServerConnection.cn.Execute("Update oppertunities Set deleted=1 Where id=" & intOppID)

                Return 1
            End If
        Catch ex As Exception
            AdminCustom.AddLog(0, "DeleteOpp: " & ex.Message, 0, "")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Same list handling as DeleteOpp, but clears isactive instead of setting deleted.
    ''' </summary>
    Public Function DeactivateOpp(ByVal intOppID As Integer, ByVal strOppListID As String) As Integer Implements WelraNex.Sales.DeactivateOpp
        Dim arrOppID, strOpps() As String
        Dim intOppCount, intCounter As Integer

        ServerConnection.CheckConnection()

        Try
            If intOppID = 0 Then
                'need to mark opps as inactive from list
                strOpps = Split(strOppListID, ",")
                intOppCount = strOpps.GetLength(0)
                For intCounter = 0 To intOppCount - 1
                    If strOpps(intCounter) > "" Then
                        ServerConnection.cn.Execute("Update oppertunities Set isactive=0 Where id=" & CInt(strOpps(intCounter)))
                    End If
                Next

                Return 1
            Else
                'the current Opp needs to be marked as isactive=0
                ServerConnection.cn.Execute("Update oppertunities Set isactive=0 Where id=" & intOppID)

                Return 1
            End If

        Catch ex As Exception
            AdminCustom.AddLog(0, "DeactivateOpp: " & ex.Message, 0, "")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Loads one opportunity row as table "opppreview". An unknown id gives an empty table.
    ''' </summary>
    Public Function GetOppPreview(ByVal intOppID As Integer) As DataSet Implements WelraNex.Sales.GetOppPreview
        Dim dsOpp As New DataSet
        Dim dpOpp As New OleDb.OleDbDataAdapter
        Dim rsOpp As New ADODB.Recordset

        ServerConnection.CheckConnection()

        Try
            dsOpp.RemotingFormat = SerializationFormat.Binary

            Dim objCount As Object
            rsOpp = ServerConnection.cn.Execute("select * from oppertunities where id=" & intOppID, objCount)
            dpOpp.Fill(dsOpp, rsOpp, "opppreview")

            Return dsOpp
        Catch ex As Exception
            AdminCustom.AddLog(0, "GetOppPreview: " & ex.Message, 0, "")
            If rsOpp IsNot Nothing AndAlso (rsOpp.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsOpp.Close()
            rsOpp = Nothing

            Return dsOpp
        End Try
    End Function

    ''' <summary>
    ''' Same query as GetOppPreview, under the table name "opp" that edit callers read.
    ''' </summary>
    Public Function GetOppForEdit(ByVal intOppID As Integer) As DataSet Implements WelraNex.Sales.GetOppForEdit
        Dim dsOpp As New DataSet
        Dim dpOpp As New OleDb.OleDbDataAdapter
        Dim rsOpp As New ADODB.Recordset

        ServerConnection.CheckConnection()

        Try
            dsOpp.RemotingFormat = SerializationFormat.Binary

            Dim objCount As Object
            rsOpp = ServerConnection.cn.Execute("select * from oppertunities where id=" & intOppID, objCount)
            dpOpp.Fill(dsOpp, rsOpp, "opp")

            Return dsOpp
        Catch ex As Exception
            AdminCustom.AddLog(0, "GetOppForEdit: " & ex.Message, 0, "")
            If rsOpp IsNot Nothing AndAlso (rsOpp.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsOpp.Close()
            rsOpp = Nothing

            Return dsOpp
        End Try
    End Function

    ''' <summary>
    ''' Runs a semicolon-separated batch of SQL statements one at a time and returns 1. Returns 0
    ''' for an empty batch, or when a statement fails; statements before the failing one stay
    ''' applied. Empty pieces, such as one after a trailing semicolon, are skipped. UpdateOpp passes
    ''' its custom-field text here.
    ''' </summary>
    Public Function UpdateOppCustomFields(ByVal strUpdateQuery As String) As Integer Implements WelraNex.Sales.UpdateOppCustomFields
        ServerConnection.CheckConnection()

        Dim rsOpp As New ADODB.Recordset
        Dim strQuery() As String, intQueryCount, intCounter As Integer

        Try
            If strUpdateQuery = "" Then
                Return 0
            End If

            ' Split only at the semicolons outside quoted values: a value may hold one
            strQuery = System.Text.RegularExpressions.Regex.Split(strUpdateQuery, ";(?=(?:[^']*'[^']*')*[^']*$)")
            ' Example: "UPDATE t SET a='x;y' WHERE id=1;UPDATE t SET b=2" gives two statements.
            ' After the first semicolon an odd number of quotes remains, so the lookahead fails
            ' and that semicolon stays inside the first statement.
            intQueryCount = strQuery.GetLength(0)
            For intCounter = 0 To intQueryCount - 1
                If strQuery(intCounter) > "" Then
                    rsOpp = ServerConnection.cn.Execute(strQuery(intCounter))
                End If
            Next

            Return 1

        Catch ex As Exception
            AdminCustom.AddLog(0, "UpdateOppCustomFields: " & ex.Message, 0, "")
            rsOpp = Nothing
            Return 0
        End Try
    End Function

    Public Function ListOppStatus(ByVal strFilter As String) As DataSet Implements WelraNex.Sales.ListOppStatus
        Dim dsOppsStatus As New DataSet
        Dim dpOppsStatus As New OleDb.OleDbDataAdapter
        Dim rsOppsStatus As New ADODB.Recordset

        ServerConnection.CheckConnection()

        Try
            dsOppsStatus.RemotingFormat = SerializationFormat.Binary

            Dim objCount As Object
            ' strFilter is inserted as given between the table name and ORDER BY, so it must be ""
            ' or a full clause beginning with where.
            rsOppsStatus = ServerConnection.cn.Execute("select id, statusname, ordervalue from oppertunities_status " & strFilter & " order by ordervalue", objCount)
            dpOppsStatus.Fill(dsOppsStatus, rsOppsStatus, "oppstatus")

            Return dsOppsStatus
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListOppStatus: " & ex.Message, 0, "")
            If rsOppsStatus IsNot Nothing AndAlso (rsOppsStatus.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsOppsStatus.Close()
            rsOppsStatus = Nothing

            Return dsOppsStatus
        End Try
    End Function

    ''' <summary>
    ''' Opportunity counterpart of ListActivitiesForLead. It returns activities linked through
    ''' activities_linked.oppertunityid, sorted by due date.
    ''' </summary>
    Public Function ListActivitiesForOpp(ByVal intOppID As Integer) As DataSet Implements WelraNex.Sales.ListActivitiesForOpp
        Dim dsActivities As New DataSet
        Dim dpActivities As New OleDb.OleDbDataAdapter
        Dim rsActivities As New ADODB.Recordset

        ServerConnection.CheckConnection()

        Try
            dsActivities.RemotingFormat = SerializationFormat.Binary

            Dim objCount As Object
            ' The Where on the link column discards activities with no link row, so the LEFT JOIN
            ' acts as an inner one. Because PromoteLeadToOppLinkActivity checks for an existing
            ' link, an activity copied from a lead appears once per opportunity.
            rsActivities = ServerConnection.cn.Execute("SELECT activities.id, activities.reference,activities.description, activities.datedue, activities.timedue, activities.duration, activities.isprivate, activities.completed, activities.deleted, activities.datecreated, activities_types.typename, users.usernames, activities_linked.leadid, activities_linked.oppertunityid, activities_linked.contactid, activities_linked.customerid FROM ((activities INNER JOIN activities_types ON activities.typeid = activities_types.id) INNER JOIN users ON activities.userid = users.id) LEFT JOIN activities_linked ON activities.id = activities_linked.activityid Where activities.deleted=0 And activities_linked.oppertunityid=" & intOppID & " order by activities.datedue", objCount)
            dpActivities.Fill(dsActivities, rsActivities, "activities")

            Return dsActivities
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListActivitiesForOpp: " & ex.Message, 0, "")
            If rsActivities IsNot Nothing AndAlso (rsActivities.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsActivities.Close()
            rsActivities = Nothing

            Return dsActivities
        End Try
    End Function

    ''' <summary>
    ''' Adds an oppertunities_linked row tying an opportunity to a lead, an account or a contact,
    ''' and returns the link id. Returns 0 when the opportunity id is 0, no link id is positive, the
    ''' link already exists, or an error occurs. For the duplicate check, contact outranks account,
    ''' which outranks lead, because each later assignment replaces strWhere. The inserted row
    ''' stores all three ids as passed.
    ''' </summary>
    Public Function LinkOpportunity(ByVal intOppID As Integer, ByVal intLeadID As Integer, ByVal intAccountID As Integer, ByVal intContactID As Integer) As Integer Implements WelraNex.Sales.LinkOpportunity
        Dim rsOppLink As New ADODB.Recordset, strWhere As String = ""
        Dim strDate, strLinkID As String

        ServerConnection.CheckConnection()
        'a new call is being made
        If intOppID = 0 Then Exit Function

        Try
            If intLeadID > 0 Then
                ' Example: lead 5 and contact 9 together check only for contact 9, yet the
                ' inserted row stores both 5 and 9.
                strWhere = "Select * From oppertunities_linked Where leadid=" & intLeadID & " And oppertunityid = " & intOppID
            End If

            If intAccountID > 0 Then
                strWhere = "Select * From oppertunities_linked Where customerid=" & intAccountID & " And oppertunityid = " & intOppID
            End If

            If intContactID > 0 Then
                strWhere = "Select * From oppertunities_linked Where contactid=" & intContactID & " And oppertunityid = " & intOppID
            End If

            If strWhere = "" Then
                Return 0
            End If

            rsOppLink.Open(strWhere, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' The empty Then branch means no link exists, so control falls through to the insert.
            If rsOppLink.BOF Or rsOppLink.EOF Then
                'nothing exists, so link the call to the account/contact
            Else
                rsOppLink.Close()
                Return 0
            End If

            'need to add the call
            rsOppLink.Close()

            strDate = CStr(Date.Now.Day) & "/" & CStr(Date.Now.Month) & "/" & CStr(Date.Now.Year)

            ' Cursor for AddNew only.
            rsOppLink.Open("Select * From oppertunities_linked where oppertunityid=" & intOppID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsOppLink.AddNew()
            rsOppLink.Fields.Item("leadid").Value = intLeadID
            rsOppLink.Fields.Item("oppertunityid").Value = intOppID
            rsOppLink.Fields.Item("customerid").Value = intAccountID
            rsOppLink.Fields.Item("contactid").Value = intContactID
            rsOppLink.Fields.Item("datecreated").Value = strDate
            rsOppLink.Update()
            rsOppLink.Close()


            ' Read directly after Update so that the value is the id of this link row.
            rsOppLink = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            strLinkID = rsOppLink.Fields.Item(0).Value
            rsOppLink = Nothing
            strDate = Nothing

            ' The identity is returned as the link id. Callers such as AddLead and AddOpp ignore
            ' it.
            Return CInt(strLinkID)
        Catch ex As Exception
            AdminCustom.AddLog(0, "LinkOpportunity: " & ex.Message, 0, "")
            If rsOppLink IsNot Nothing AndAlso (rsOppLink.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsOppLink.Close()
            rsOppLink = Nothing
            strDate = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Deletes matching oppertunities_linked rows and returns 1, or 0 when no link id is positive
    ''' or on error. Precedence matches LinkOpportunity (contact over account over lead), so only
    ''' one kind of link is removed per call.
    ''' </summary>
    Public Function DeleteOpportunityLink(ByVal intOppID As Integer, ByVal intLeadID As Integer, ByVal intAccountID As Integer, ByVal intContactID As Integer) As Integer Implements WelraNex.Sales.DeleteOpportunityLink
        Dim strWhere As String = ""

        ServerConnection.CheckConnection()

        Try
            If intLeadID > 0 Then
                ' This lead query is replaced if an account or contact id is also positive.
                strWhere = "Delete From oppertunities_linked Where oppertunityid=" & intOppID & " AND leadid=" & intLeadID
            End If

            If intAccountID > 0 Then
                strWhere = "Delete From oppertunities_linked Where oppertunityid=" & intOppID & " And customerid =" & intAccountID
            End If

            If intContactID > 0 Then
                strWhere = "Delete From oppertunities_linked Where oppertunityid=" & intOppID & " And contactid =" & intContactID
            End If

            If strWhere = "" Then
                Return 0
            End If

            ' Returns 1 below whether or not a row matched.
            ServerConnection.cn.Execute(strWhere)
            Return 1
        Catch ex As Exception
            AdminCustom.AddLog(0, "DeleteOpportunityLink: " & ex.Message, 0, "")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Lists non-deleted contacts linked to the opportunity through oppertunities_linked.
    ''' </summary>
    Public Function ListContactsForOpp(ByVal intOppID As Integer) As DataSet Implements WelraNex.Sales.ListContactsForOpp
        Dim dsContacts As New DataSet
        Dim dpContacts As New OleDb.OleDbDataAdapter
        Dim rsContacts As New ADODB.Recordset

        ServerConnection.CheckConnection()

        Try
            dsContacts.RemotingFormat = SerializationFormat.Binary

            Dim objCount As Object
            ' Only link rows whose contactid matches a contacts row survive the INNER JOIN.
            rsContacts = ServerConnection.cn.Execute("SELECT contacts.id, contacts.userid, contacts.customerid, contacts.firstname, contacts.lastname, contacts.phone, contacts.mobile, contacts.fax, contacts.email, contacts.company, contacts.address, contacts.notes, contacts.datecreated, contacts.contacttitle, contacts.isactive, oppertunities_linked.oppertunityid, oppertunities_linked.contactid FROM contacts INNER JOIN oppertunities_linked ON contacts.id = oppertunities_linked.contactid Where contacts.deleted=0 And oppertunities_linked.oppertunityid=" & intOppID, objCount)
            dpContacts.Fill(dsContacts, rsContacts, "contacts")

            Return dsContacts
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListContactsForOpp: " & ex.Message, 0, "")
            If rsContacts IsNot Nothing AndAlso (rsContacts.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsContacts.Close()
            rsContacts = Nothing

            Return dsContacts
        End Try
    End Function

    ''' <summary>
    ''' Lists the leads linked to an opportunity, with the assignee's usernames and the link row's
    ''' ids and creation date. Only link rows whose leadid matches a lead row appear.
    ''' </summary>
    Public Function ListLeadsForOpp(ByVal intOppID As Integer) As DataSet Implements WelraNex.Sales.ListLeadsForOpp
        Dim dsLinked As New DataSet
        Dim dpLinked As New OleDb.OleDbDataAdapter
        Dim rsLinked As New ADODB.Recordset

        ServerConnection.CheckConnection()

        Try
            dsLinked.RemotingFormat = SerializationFormat.Binary

            Dim objCount As Object
            ' Leads without a matching users row are dropped by the first INNER JOIN.
            rsLinked = ServerConnection.cn.Execute("SELECT leads.*, users.usernames, oppertunities_linked.oppertunityid, oppertunities_linked.leadid, oppertunities_linked.customerid, oppertunities_linked.id,oppertunities_linked.datecreated FROM ((leads INNER JOIN users ON leads.assignedto = users.id) INNER JOIN oppertunities_linked ON leads.id = oppertunities_linked.leadid)Where oppertunityid=" & intOppID, objCount)
            dpLinked.Fill(dsLinked, rsLinked, "leads")

            Return dsLinked
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListLeadsForOpp: " & ex.Message, 0, "")
            If rsLinked IsNot Nothing AndAlso (rsLinked.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsLinked.Close()
            rsLinked = Nothing
            Return dsLinked
        End Try
    End Function

    ''' <summary>
    ''' Same as ListLeadsFolders, for oppertunities_folders: shared folders (userid 0) plus the
    ''' user's own, sorted by ordervalue.
    ''' </summary>
    Public Function ListOppsFolders(ByVal intUserID As Integer) As DataSet Implements WelraNex.Sales.ListOppsFolders
        Dim dsOppsFolders As New DataSet
        Dim dpOppsFolders As New OleDb.OleDbDataAdapter
        Dim rsOppsFolders As New ADODB.Recordset

        ServerConnection.CheckConnection()

        Try
            dsOppsFolders.RemotingFormat = SerializationFormat.Binary

            Dim objCount As Object
            rsOppsFolders = ServerConnection.cn.Execute("Select * From oppertunities_folders Where userid=0 or userid=" & intUserID & " Order By ordervalue", objCount)
            dpOppsFolders.Fill(dsOppsFolders, rsOppsFolders, "oppsfolders")

            Return dsOppsFolders
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListOppsFolders: " & ex.Message, 0, "")
            If rsOppsFolders IsNot Nothing AndAlso (rsOppsFolders.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsOppsFolders.Close()
            rsOppsFolders = Nothing

            Return dsOppsFolders
        End Try
    End Function

    ''' <summary>
    ''' Opportunity counterpart of GetLeadsFolderQuery, reading oppertunities_folders and
    ''' oppertunities_folders_rest under the same rules. A stored query is padded with spaces when
    ''' usecustomquery is 1. Otherwise the rule rows are joined with numeric values bare and text
    ''' values quoted, and a final AND/and or OR/or is trimmed. No rules gives "", and a failure
    ''' gives " ".
    ''' </summary>
    Public Function GetOppsFolderQuery(ByVal intOppsFolderID As Integer) As String Implements WelraNex.Sales.GetOppsFolderQuery
        Dim rsOppsSearch As New ADODB.Recordset, strWhere As String = ""
        Dim strFieldValue, strJoinValue As String
        Dim strFieldType, objCount As Object
        Dim strOperatorValue As String

        ServerConnection.CheckConnection()

        Try
            rsOppsSearch = ServerConnection.cn.Execute("select * from oppertunities_folders where id=" & intOppsFolderID)
            ' A NULL usecustomquery, or any value other than 1, falls through to the rule rows.
            If Not IsDBNull(rsOppsSearch.Fields("usecustomquery").Value) Then
                If rsOppsSearch.Fields("usecustomquery").Value = 1 Then
                    strWhere = " " & rsOppsSearch.Fields("query").Value & " "
                    rsOppsSearch.Close()
                    rsOppsSearch = Nothing
                    Return strWhere
                End If
            End If

            rsOppsSearch.Close()
            ' The rules query replaces the folder recordset, which was closed on the line before.
            rsOppsSearch = ServerConnection.cn.Execute("Select * From oppertunities_folders_rest Where folderid=" & intOppsFolderID, objCount)

            If rsOppsSearch.BOF Or rsOppsSearch.EOF Then
                strWhere = ""
            Else
                While Not rsOppsSearch.EOF Or rsOppsSearch.BOF
                    'Check if we need to put brackets around the fieldvalue, if the value is numeric
                    'the query will fail as numeric values are not bracketed
                    strFieldValue = rsOppsSearch.Fields("restvalue").Value
                    ' Example: rule (oppertunities.dealranking, >, 3, AND) contributes "
                    ' oppertunities.dealranking>3 AND". A text value such as Won's becomes
                    ' 'Won''s'.
                    If IsNumeric(strFieldValue) Then
                        strOperatorValue = strFieldValue
                    Else
                        strOperatorValue = "'" & Replace(strFieldValue, "'", "''") & "'"
                    End If

                    strWhere = strWhere & " " & rsOppsSearch.Fields("fieldname").Value & rsOppsSearch.Fields("operatortype").Value & strOperatorValue & " " & rsOppsSearch.Fields("andorvalue").Value
                    rsOppsSearch.MoveNext()
                End While

                'first check if we need to remove the last " and "
                strJoinValue = Microsoft.VisualBasic.Right(strWhere, 3)
                ' Only AND or and in full upper or lower case is cut. The OR test below keeps the
                ' space in front of the word.
                If strJoinValue = "AND" Or strJoinValue = "and" Then
                    strWhere = Microsoft.VisualBasic.Left(strWhere, strWhere.Length - 3)
                End If

                If strJoinValue = " OR" Or strJoinValue = " or" Then
                    strWhere = Microsoft.VisualBasic.Left(strWhere, strWhere.Length - 2)
                End If
            End If

            rsOppsSearch.Close()
            rsOppsSearch = Nothing
            Return strWhere
        Catch ex As Exception
            AdminCustom.AddLog(0, "GetOppsFolderQuery: " & ex.Message, 0, "")
            If rsOppsSearch IsNot Nothing AndAlso (rsOppsSearch.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsOppsSearch.Close()
            rsOppsSearch = Nothing
            Return " "
        End Try
    End Function

    ''' <summary>
    ''' Turns an opportunity into a customer account. If a non-deleted customer is already named
    ''' strOppName, the opportunity is linked to it and a message asks the user to deactivate the
    ''' opportunity; nothing else changes. Otherwise AddAccount creates the account from the
    ''' opportunity's data and the opportunity is linked to it. Contacts linked to the opportunity
    ''' are then linked to the account, and the opportunity's status fields are set from the
    ''' arguments. Returns "" on success or a message.
    ''' </summary>
    Public Function PromoteOppToAcc(ByVal intOppID As Integer, ByVal strOppName As String, ByVal intUserID As Integer, ByVal intOppWon As Integer, ByVal intOppLost As Integer, ByVal intOppSusp As Integer, ByVal strOppReason As String, ByVal intOppStatusID As Integer, ByVal strOppCloseDate As String, ByVal intOppActive As Integer) As String Implements WelraNex.Sales.PromoteOppToAcc
        Dim rsOpps As New ADODB.Recordset, rsAcc As ADODB.Recordset
        Dim strName, strAddress, strZipCode, strCountry, strContactName, strEMail, strPhone, strFax, strMobile, strDate, strState As String
        Dim intNewAccountID, intAssignedTo As Integer

        ServerConnection.CheckConnection()

        Try
            strDate = CStr(Date.Now.Day) & "/" & CStr(Date.Now.Month) & "/" & CStr(Date.Now.Year)

            'check if there is already an account with the same name
            rsOpps.Open("Select * From customers Where customername='" & Replace(strOppName, "'", "''") & "' And deleted=0", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' The empty Then branch means no account has that name, so promotion goes ahead.
            If rsOpps.BOF Or rsOpps.EOF Then
            Else
                'an account with this name already exists
                'Link the opportunity to the account
                LinkOpportunity(intOppID, 0, CInt(rsOpps.Fields("id").Value), 0)
                rsOpps.Close()
                rsOpps = Nothing
                ' The opportunity's status fields are left untouched on this path; UpdateOppStatus
                ' runs only after a successful creation path.
                Return "An Account with this name already exists. The opportuniy has been linked to the Account. Please in-activate the opportunity."
            End If

            'Get the record to promote the opportunity
            rsOpps.Close()
            ' Reopens the same object after the Close above; an open Recordset cannot be opened
            ' again.
            rsOpps.Open("Select * From oppertunities Where id=" & intOppID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rsOpps.BOF Or rsOpps.EOF Then
                rsOpps.Close()
                rsOpps = Nothing
                ' The opportunity may have been removed since the caller's view was loaded; this
                ' returns a message instead of throwing.
                Return "Unable to promote opportunity. The specified opportunity was not found, please refresh your data."
            End If

            'get all the values from the opportunity
            strName = rsOpps.Fields("name").Value
            strAddress = rsOpps.Fields("address").Value
            strZipCode = rsOpps.Fields("zipcode").Value
            strCountry = rsOpps.Fields("country").Value
            strPhone = rsOpps.Fields("phone").Value
            strFax = rsOpps.Fields("fax").Value
            strMobile = rsOpps.Fields("mobile").Value
            strContactName = rsOpps.Fields("contactname").Value
            strEMail = rsOpps.Fields("email").Value
            ' DBNull.ToString returns "", so a NULL assignedto becomes 0.
            If rsOpps.Fields("assignedto").Value.ToString = "" Then
                intAssignedTo = 0
            Else
                intAssignedTo = rsOpps.Fields("assignedto").Value
            End If
            strState = rsOpps.Fields("state").Value

            rsOpps.Close()
            rsOpps = Nothing

            'Add the Account
            intNewAccountID = Accounts.AddAccount("", 0, strName, strAddress, strAddress, "", strCountry, strPhone, strFax, strMobile, strEMail, "", 0, 1, 0, 0, 0, 0, strZipCode, "", 0, intAssignedTo, strState, "")
            ' The opportunity's address fills two address parameters of AddAccount; the other
            ' arguments are fixed values. An id of 0 means no account was created, so no link is
            ' written.
            If intNewAccountID > 0 Then
                'Link the new account to the opportunity
                LinkOpportunity(intOppID, 0, intNewAccountID, 0)
            End If

            'Get all the linked Contacts
            rsAcc = New ADODB.Recordset
            ' Every link row of the opportunity is visited, including the one just added for the
            ' new account. Rows with contactid 0 make the helper exit at once, so only contact
            ' links produce contacts_linked rows. If intNewAccountID is 0, the helper returns 0
            ' for each row.
            rsAcc.Open("Select * From oppertunities_linked Where oppertunityid= " & intOppID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            While Not rsAcc.EOF
                ' The helper's return value is ignored; a failed contact link does not stop the
                ' loop.
                PromoteOppToAccLinkContact(CInt(rsAcc.Fields("contactid").Value), intNewAccountID)
                rsAcc.MoveNext()
            End While
            rsAcc.Close()
            rsAcc = Nothing

            'need to update the opp as it will otherwise not show in the 
            'most recent list if the status of the opp has not been updated
            UpdateOppStatus(intOppID, intOppActive, intOppWon, intOppLost, intOppSusp, strOppCloseDate, strOppReason, intOppStatusID, strOppCloseDate)

            strDate = Nothing

            Return ""
        Catch ex As Exception
            AdminCustom.AddLog(0, "PromoteOppToAcc: " & ex.Message, 0, "")
            strDate = Nothing
            Return "Error Promoting Opp: " & ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Writes only the status columns of one opportunity: statusid, isactive, the won, lost and
    ''' suspended flags, stdate when non-empty, streason and closedate. PromoteOppToAcc passes its
    ''' close date as both stdate and closedate. Returns the id, or 0 when the row is missing or on
    ''' error.
    ''' </summary>
    Private Function UpdateOppStatus(ByVal intOppID As Integer, ByVal intActive As Integer, ByVal intWon As Integer, ByVal intLost As Integer, ByVal intSusp As Integer, ByVal strstdate As String, ByVal strstreason As String, ByVal intStatusID As Integer, ByVal strCloseDate As String) As Integer
        Dim rsOpp As New ADODB.Recordset

        ServerConnection.CheckConnection()

        Try
            rsOpp.Open("Select * From oppertunities Where id=" & intOppID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rsOpp.BOF Or rsOpp.EOF Then
                rsOpp.Close()
                rsOpp = Nothing
                Return 0
            End If

            rsOpp.Fields.Item("statusid").Value = intStatusID
            rsOpp.Fields.Item("isactive").Value = intActive
            rsOpp.Fields.Item("stwon").Value = intWon
            rsOpp.Fields.Item("stlost").Value = intLost
            rsOpp.Fields.Item("stsusp").Value = intSusp
            If strstdate > "" Then
                rsOpp.Fields.Item("stdate").Value = strstdate
            End If
            rsOpp.Fields.Item("streason").Value = strstreason
            ' closedate is written even when the text is empty.
            rsOpp.Fields.Item("closedate").Value = strCloseDate
            rsOpp.Update()
            rsOpp.Close()
            rsOpp = Nothing

            Return intOppID
        Catch ex As Exception
            AdminCustom.AddLog(0, "UpdateOppStatus: " & ex.Message, 0, "")
            If rsOpp IsNot Nothing AndAlso (rsOpp.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsOpp.Close()
            rsOpp = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Adds a contacts_linked row joining a contact to an account, unless the pair already exists,
    ''' and returns the new id. Returns 0 when the contact id is 0 (Exit Function's default), when
    ''' the account id is not positive, when the link exists, or on error.
    ''' </summary>
    Private Function PromoteOppToAccLinkContact(ByVal intContactID As Integer, ByVal intAccountID As Integer) As Integer
        Dim rsAccLink As New ADODB.Recordset, strWhere As String = ""
        Dim strDate, strLinkID As String

        ServerConnection.CheckConnection()
        'a new contact is being made
        If intContactID = 0 Then Exit Function

        Try
            If intAccountID > 0 Then
                ' The duplicate check covers this exact contact and account pair only.
                strWhere = "Select * From contacts_linked Where customerid=" & intAccountID & " And contactid=" & intContactID
            End If

            If strWhere = "" Then
                Return 0
            End If

            rsAccLink.Open(strWhere, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rsAccLink.BOF Or rsAccLink.EOF Then
                'nothing exists, so link the call to the account/contact
            Else
                rsAccLink.Close()
                Return 0
            End If

            'need to add the call
            rsAccLink.Close()

            strDate = CStr(Date.Now.Day) & "/" & CStr(Date.Now.Month) & "/" & CStr(Date.Now.Year)

            ' Cursor for AddNew only.
            rsAccLink.Open("Select * From contacts_linked where contactid=" & intContactID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsAccLink.AddNew()
            rsAccLink.Fields.Item("customerid").Value = intAccountID
            rsAccLink.Fields.Item("contactid").Value = intContactID
            rsAccLink.Fields.Item("datecreated").Value = strDate
            rsAccLink.Update()
            rsAccLink.Close()

            ' A failed identity read yields 0 with no log entry; the row is already written.
            Try
                rsAccLink = ServerConnection.cn.Execute("SELECT @@IDENTITY")
                strLinkID = rsAccLink.Fields.Item(0).Value
            Catch ex As Exception
                strLinkID = 0
            End Try
            rsAccLink = Nothing
            strDate = Nothing

            Return CInt(strLinkID)
        Catch ex As Exception
            AdminCustom.AddLog(0, "PromoteOppToAccLinkContact: " & ex.Message, 0, "")
            If rsAccLink IsNot Nothing AndAlso (rsAccLink.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsAccLink.Close()
            rsAccLink = Nothing
            strDate = Nothing

            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Stores up to five role contacts (primary, eco, tech, user, coa) on a lead, an opportunity
    ''' and an account, in that order. For each positive target id, every positive role id writes
    ''' that role's column. A role id of 0 leaves the stored value unchanged rather than clearing
    ''' it. Returns 1, or 0 when a target row is missing or an error occurs; updates made before
    ''' that point stay.
    ''' </summary>
    Public Function LinkKeyContacts(ByVal intLeadID As Integer, ByVal intOppID As Integer, ByVal intAccountID As Integer, ByVal intPriContactID As Integer, ByVal intEcoContactID As Integer, ByVal intTechContactID As Integer, ByVal intUserContactID As Integer, ByVal intCoaContactID As Integer) As Integer Implements WelraNex.Sales.LinkKeyContacts
        Dim rsContacts As New ADODB.Recordset

        ServerConnection.CheckConnection()

        Try
            'add the links
            If intLeadID > 0 Then
                If intPriContactID > 0 Then
                    ' The same Recordset object is reopened for each role. Every block closes it
                    ' after Update so the next Open can succeed.
                    rsContacts.Open("Select * From leads Where id=" & intLeadID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    ' A missing lead returns 0 at the first role being set, so the opportunity and
                    ' account targets are not reached either.
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    ' Only this role column changes; the other columns of the lead row are written
                    ' back as read.
                    rsContacts.Fields.Item("pricontactid").Value = intPriContactID
                    rsContacts.Update()
                    rsContacts.Close()
                End If

                If intEcoContactID > 0 Then
                    rsContacts.Open("Select * From leads Where id=" & intLeadID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("ecocontactid").Value = intEcoContactID
                    rsContacts.Update()
                    rsContacts.Close()
                End If

                If intTechContactID > 0 Then
                    rsContacts.Open("Select * From leads Where id=" & intLeadID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("techcontactid").Value = intTechContactID
                    rsContacts.Update()
                    rsContacts.Close()
                End If

                If intUserContactID > 0 Then
                    rsContacts.Open("Select * From leads Where id=" & intLeadID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("usercontactid").Value = intUserContactID
                    rsContacts.Update()
                    rsContacts.Close()
                End If

                If intCoaContactID > 0 Then
                    rsContacts.Open("Select * From leads Where id=" & intLeadID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("coacontactid").Value = intCoaContactID
                    rsContacts.Update()
                    rsContacts.Close()
                End If
            End If
            ' Opportunity block: the same per-role writes against oppertunities. PromoteLeadToOpp
            ' calls the method with only this target set.
            If intOppID > 0 Then
                If intPriContactID > 0 Then
                    rsContacts.Open("Select * From oppertunities Where id=" & intOppID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("pricontactid").Value = intPriContactID
                    rsContacts.Update()
                    rsContacts.Close()
                End If

                If intEcoContactID > 0 Then
                    rsContacts.Open("Select * From oppertunities Where id=" & intOppID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("ecocontactid").Value = intEcoContactID
                    rsContacts.Update()
                    rsContacts.Close()
                End If

                If intTechContactID > 0 Then
                    rsContacts.Open("Select * From oppertunities Where id=" & intOppID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("techcontactid").Value = intTechContactID
                    rsContacts.Update()
                    rsContacts.Close()
                End If

                If intUserContactID > 0 Then
                    rsContacts.Open("Select * From oppertunities Where id=" & intOppID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("usercontactid").Value = intUserContactID
                    rsContacts.Update()
                    rsContacts.Close()
                End If

                If intCoaContactID > 0 Then
                    rsContacts.Open("Select * From oppertunities Where id=" & intOppID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("coacontactid").Value = intCoaContactID
                    rsContacts.Update()
                    rsContacts.Close()
                End If
            End If
            ' Account block: the same per-role writes against customers.
            If intAccountID > 0 Then
                If intPriContactID > 0 Then
                    rsContacts.Open("Select * From customers Where id=" & intAccountID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("pricontactid").Value = intPriContactID
                    rsContacts.Update()
                    rsContacts.Close()
                End If

                If intEcoContactID > 0 Then
                    rsContacts.Open("Select * From customers Where id=" & intAccountID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("ecocontactid").Value = intEcoContactID
                    rsContacts.Update()
                    rsContacts.Close()
                End If

                If intTechContactID > 0 Then
                    rsContacts.Open("Select * From customers Where id=" & intAccountID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("techcontactid").Value = intTechContactID
                    rsContacts.Update()
                    rsContacts.Close()
                End If

                If intUserContactID > 0 Then
                    rsContacts.Open("Select * From customers Where id=" & intAccountID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("usercontactid").Value = intUserContactID
                    rsContacts.Update()
                    rsContacts.Close()
                End If

                If intCoaContactID > 0 Then
                    rsContacts.Open("Select * From customers Where id=" & intAccountID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("coacontactid").Value = intCoaContactID
                    rsContacts.Update()
                    rsContacts.Close()
                End If
            End If
            rsContacts = Nothing
            ' Reached only when every requested row was found and updated.
            Return 1

        Catch ex As Exception
            AdminCustom.AddLog(0, "LinkKeyContacts: " & ex.Message, 0, "")
            If rsContacts IsNot Nothing AndAlso (rsContacts.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsContacts.Close()
            rsContacts = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Mirror of LinkKeyContacts that writes 0 into role columns. The role ids act only as
    ''' switches: any positive value clears that role, whichever contact is stored there. Target
    ''' order, missing-row behaviour and return values match LinkKeyContacts.
    ''' </summary>
    Public Function DeleteKeyContactLinks(ByVal intLeadID As Integer, ByVal intOppID As Integer, ByVal intAccountID As Integer, ByVal intPriContactID As Integer, ByVal intEcoContactID As Integer, ByVal intTechContactID As Integer, ByVal intUserContactID As Integer, ByVal intCoaContactID As Integer) As Integer Implements WelraNex.Sales.DeleteKeyContactLinks
        Dim rsContacts As New ADODB.Recordset

        ServerConnection.CheckConnection()

        Try
            'remove the links
            If intLeadID > 0 Then
                If intPriContactID > 0 Then
                    rsContacts.Open("Select * From leads Where id=" & intLeadID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    ' Cleared roles hold 0, the same value PromoteLeadToOpp produces when it reads
                    ' a NULL role column.
                    rsContacts.Fields.Item("pricontactid").Value = 0
                    rsContacts.Update()
                    rsContacts.Close()
                End If

                If intEcoContactID > 0 Then
                    rsContacts.Open("Select * From leads Where id=" & intLeadID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("ecocontactid").Value = 0
                    rsContacts.Update()
                    rsContacts.Close()
                End If

                If intTechContactID > 0 Then
                    rsContacts.Open("Select * From leads Where id=" & intLeadID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("techcontactid").Value = 0
                    rsContacts.Update()
                    rsContacts.Close()
                End If

                If intUserContactID > 0 Then
                    rsContacts.Open("Select * From leads Where id=" & intLeadID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("usercontactid").Value = 0
                    rsContacts.Update()
                    rsContacts.Close()
                End If

                If intCoaContactID > 0 Then
                    rsContacts.Open("Select * From leads Where id=" & intLeadID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("coacontactid").Value = 0
                    rsContacts.Update()
                    rsContacts.Close()
                End If
            End If
            ' Opportunity block of the clearing pass.
            If intOppID > 0 Then
                If intPriContactID > 0 Then
                    rsContacts.Open("Select * From oppertunities Where id=" & intOppID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("pricontactid").Value = 0
                    rsContacts.Update()
                    rsContacts.Close()
                End If

                If intEcoContactID > 0 Then
                    rsContacts.Open("Select * From oppertunities Where id=" & intOppID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("ecocontactid").Value = 0
                    rsContacts.Update()
                    rsContacts.Close()
                End If

                If intTechContactID > 0 Then
                    rsContacts.Open("Select * From oppertunities Where id=" & intOppID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("techcontactid").Value = 0
                    rsContacts.Update()
                    rsContacts.Close()
                End If

                If intUserContactID > 0 Then
                    rsContacts.Open("Select * From oppertunities Where id=" & intOppID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("usercontactid").Value = 0
                    rsContacts.Update()
                    rsContacts.Close()
                End If

                If intCoaContactID > 0 Then
                    rsContacts.Open("Select * From oppertunities Where id=" & intOppID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("coacontactid").Value = 0
                    rsContacts.Update()
                    rsContacts.Close()
                End If
            End If
            ' Account block of the clearing pass.
            If intAccountID > 0 Then
                If intPriContactID > 0 Then
                    rsContacts.Open("Select * From customers Where id=" & intAccountID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("pricontactid").Value = 0
                    rsContacts.Update()
                    rsContacts.Close()
                End If

                If intEcoContactID > 0 Then
                    rsContacts.Open("Select * From customers Where id=" & intAccountID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("ecocontactid").Value = 0
                    rsContacts.Update()
                    rsContacts.Close()
                End If

                If intTechContactID > 0 Then
                    rsContacts.Open("Select * From customers Where id=" & intAccountID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("techcontactid").Value = 0
                    rsContacts.Update()
                    rsContacts.Close()
                End If

                If intUserContactID > 0 Then
                    rsContacts.Open("Select * From customers Where id=" & intAccountID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("usercontactid").Value = 0
                    rsContacts.Update()
                    rsContacts.Close()
                End If

                If intCoaContactID > 0 Then
                    rsContacts.Open("Select * From customers Where id=" & intAccountID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsContacts.BOF Or rsContacts.EOF Then
                        rsContacts.Close()
                        rsContacts = Nothing
                        Return 0
                    End If
                    rsContacts.Fields.Item("coacontactid").Value = 0
                    rsContacts.Update()
                    rsContacts.Close()
                End If
            End If
            rsContacts = Nothing
            Return 1

        Catch ex As Exception
            AdminCustom.AddLog(0, "DeleteKeyContactLinks: " & ex.Message, 0, "")
            If rsContacts IsNot Nothing AndAlso (rsContacts.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsContacts.Close()
            rsContacts = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Opportunity counterpart of CheckLeadsDuplicateData, driven by dupfields_check rows with
    ''' tablename 'oppertunities'. The contact column here is contactname, so a configuration row
    ''' naming contact_name matches no check. The labels match the lead version apart from "Opp Name
    ''' Field".
    ''' </summary>
    Public Function CheckOppsDuplicateData(ByVal strName As String, ByVal strEMail As String, ByVal strPhone As String, ByVal strFax As String, ByVal strMobile As String, ByVal strReq As String, ByVal strContactName As String) As String Implements WelraNex.Sales.CheckOppsDuplicateData
        Dim rsChecks, rsData As New ADODB.Recordset, strResults As String = ""

        ServerConnection.CheckConnection()

        Try
            'get all the fields that we need to check by
            rsChecks = ServerConnection.cn.Execute("Select * From dupfields_check where tablename='oppertunities' and ischeck=1")
            If rsChecks.BOF Or rsChecks.EOF Then
                rsChecks.Close()
                rsChecks = Nothing
                Return ""
            End If

            While Not rsChecks.EOF
                If rsChecks.Fields("fieldname").Value = "oppertunities.name" Then
                    If strName > "" Then
                        'check the name of the opp, if the same then exit
                        rsData = ServerConnection.cn.Execute("select * from oppertunities where oppertunities.name LIKE '" & Replace(strName, "'", "''") & "' And oppertunities.deleted=0")
                        If Not rsData.BOF And Not rsData.EOF Then
                            strResults = strResults & "Opp Name Field; "
                        End If
                    End If
                End If

                If rsChecks.Fields("fieldname").Value = "oppertunities.requirments" Then
                    If strReq > "" Then
                        'check the req field, if the same then exit
                        rsData = ServerConnection.cn.Execute("select * from oppertunities where oppertunities.requirments LIKE '" & Replace(strReq, "'", "''") & "' And oppertunities.deleted=0")
                        If Not rsData.BOF And Not rsData.EOF Then
                            strResults = strResults & "Requirments Field; "
                        End If
                    End If
                End If

                If rsChecks.Fields("fieldname").Value = "oppertunities.contactname" Then
                    If strContactName > "" Then
                        'check the contact field, if the same then exit
                        rsData = ServerConnection.cn.Execute("select * from oppertunities where oppertunities.contactname LIKE '" & Replace(strContactName, "'", "''") & "' And oppertunities.deleted=0")
                        If Not rsData.BOF And Not rsData.EOF Then
                            strResults = strResults & "Contact Field; "
                        End If
                    End If
                End If

                If rsChecks.Fields("fieldname").Value = "oppertunities.email" Then
                    If strEMail > "" Then
                        'check the email, if the same then exit
                        rsData = ServerConnection.cn.Execute("select * from oppertunities where oppertunities.email LIKE '" & Replace(strEMail, "'", "''") & "' And oppertunities.deleted=0")
                        If Not rsData.BOF And Not rsData.EOF Then
                            strResults = strResults & "E-Mail Field; "
                        End If
                    End If
                End If

                If rsChecks.Fields("fieldname").Value = "oppertunities.phone" Then
                    If strPhone > "" Then
                        'check the phone, if the same then exit
                        rsData = ServerConnection.cn.Execute("select * from oppertunities where oppertunities.phone LIKE '" & Replace(strPhone, "'", "''") & "' And oppertunities.deleted=0")
                        If Not rsData.BOF And Not rsData.EOF Then
                            strResults = strResults & "Phone Field; "
                        End If
                    End If
                End If

                If rsChecks.Fields("fieldname").Value = "oppertunities.fax" Then
                    If strFax > "" Then
                        'check the fax, if the same then exit
                        rsData = ServerConnection.cn.Execute("select * from oppertunities where oppertunities.fax LIKE '" & Replace(strFax, "'", "''") & "' And oppertunities.deleted=0")
                        If Not rsData.BOF And Not rsData.EOF Then
                            strResults = strResults & "Fax Field; "
                        End If
                    End If
                End If

                If rsChecks.Fields("fieldname").Value = "oppertunities.mobile" Then
                    If strMobile > "" Then
                        'check the mobile, if the same then exit
                        rsData = ServerConnection.cn.Execute("select * from oppertunities where oppertunities.mobile LIKE '" & Replace(strMobile, "'", "''") & "' And oppertunities.deleted=0")
                        If Not rsData.BOF And Not rsData.EOF Then
                            strResults = strResults & "Mobile Field; "
                        End If
                    End If
                End If
                ' One close per configuration row, guarded by State so a never-opened or already
                ' closed recordset is not closed again.
                If rsData.State <> ADODB.ObjectStateEnum.adStateClosed Then rsData.Close()
                rsChecks.MoveNext()
            End While

            If rsData.State <> ADODB.ObjectStateEnum.adStateClosed Then rsData.Close()
            rsData = Nothing
            rsChecks.Close()
            rsChecks = Nothing

            If strResults > "" Then
                Return strResults
            Else
                Return ""
            End If

        Catch ex As Exception
            AdminCustom.AddLog(0, "CheckOppsDuplicateData: " & ex.Message, 0, "")
            rsChecks = Nothing
            rsData = Nothing

            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Opportunity counterpart of SearchForLeadID. It matches active, non-deleted opportunities by
    ''' e-mail substring, then by the first domain label within the name. Returns "id:name", "0:"
    ''' when nothing matches, or "" on error.
    ''' </summary>
    Public Function SearchForOppID(ByVal strEMail As String) As String Implements WelraNex.Sales.SearchForOppID
        Dim rsOpps As New ADODB.Recordset
        Dim intContactID, intAccountNameCheck As Integer
        Dim arrEMailData() As String, strAccountNameCheck, strContactName As String

        ServerConnection.CheckConnection()

        Try
            'First we need to try and find the contact
            rsOpps = ServerConnection.cn.Execute("select * from oppertunities Where oppertunities.email LIKE '%" & Replace(strEMail, "'", "''") & "%' and oppertunities.deleted=0 and oppertunities.isactive=1")
            If rsOpps.BOF Or rsOpps.EOF Then
                intContactID = 0
                strContactName = ""
            Else
                intContactID = rsOpps.Fields("id").Value
                strContactName = rsOpps.Fields("name").Value
            End If
            rsOpps.Close()

            strAccountNameCheck = ""

            'if no contact was found, try and locate the contact using an account
            If intContactID = 0 Then
                'just pull the customer name from the email address and see if we can find a customer
                Try
                    'OK so we need to filter out the formats of the email address, the following data ha been seen so far:
                    'email.aaa@bbb.example
                    'email@ccc.gov.example
                    'first split the email by The @ sign
                    arrEMailData = Split(strEMail, "@")
                    'now split the list by the . period, this gives us all the important data
                    arrEMailData = Split(arrEMailData(1).ToString, ".")
                    strAccountNameCheck = arrEMailData(0)
                Catch ex As Exception
                    strAccountNameCheck = ""
                End Try

                If strAccountNameCheck > "" Then
                    ' Substring match on the opportunity name; the first returned row wins when
                    ' several match.
                    rsOpps = ServerConnection.cn.Execute("select * from oppertunities Where oppertunities.name LIKE '%" & Replace(strAccountNameCheck, "'", "''") & "%' and oppertunities.deleted=0 and oppertunities.isactive=1")
                    If rsOpps.BOF Or rsOpps.EOF Then
                        intAccountNameCheck = 0
                        strContactName = ""
                    Else
                        intAccountNameCheck = rsOpps.Fields("id").Value
                        strContactName = rsOpps.Fields("name").Value
                        intContactID = intAccountNameCheck
                    End If
                    rsOpps.Close()
                End If
            End If

            ' A match from either search comes back through intContactID, so the result does not
            ' show which search succeeded.
            Return CStr(intContactID) & ":" & CStr(strContactName)
        Catch ex As Exception
            AdminCustom.AddLog(0, "SearchForOppID: " & ex.Message, 0, "")
            rsOpps = Nothing
            Return ""
        End Try
    End Function

#End Region

End Class
