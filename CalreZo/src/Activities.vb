Imports System
Imports System.EventArgs
Imports System.ComponentModel
Imports CalreZo.Common
Imports CalreZo.AdminCustom
Imports CalreZo.Accounts
Imports CalreZo.Contacts
Imports CalreZo.Sales
Imports System.Data.OleDb
Public Class Activities
    Inherits System.MarshalByRefObject
    Implements WelraNex.Activities
    ''' <summary>
    ''' Satisfies the interface's LibActivitiesCalled event under a private name, so outside code
    ''' reaches it only through a WelraNex.Activities reference.
    ''' </summary>
    Private Event LibCalled(ByVal message As String) Implements WelraNex.Activities.LibActivitiesCalled
    ''' <summary>
    ''' Shared connection holder; every public method calls its CheckConnection before using cn, and
    ''' all queries, recordsets and identity lookups in this class go through that one connection.
    ''' </summary>
    Private ServerConnection As New Common
    ''' <summary>
    ''' Used here for AddLog, which each catch block calls with the method name as a prefix of the
    ''' exception message.
    ''' </summary>
    Private AdminCustom As New AdminCustom
    ''' <summary>
    ''' Used by ListActivityLinks to turn linked lead and opportunity ids into records carrying
    ''' name, isactive and datecreated.
    ''' </summary>
    Private Sales As New Sales
    ''' <summary>
    ''' Used by ListActivityLinks to resolve linked contact ids into first and last names.
    ''' </summary>
    Private Contacts As New Contacts
    ''' <summary>
    ''' Used by ListActivityLinks to resolve linked account ids into customer names.
    ''' </summary>
    Private Accounts As New Accounts


    ''' <summary>
    ''' Returns non-deleted activities joined to their type name and user name. strFilter is
    ''' appended straight after "where activities.deleted=0 ", so it must be empty or begin with a
    ''' connector such as "and ..." or an "order by" clause. Because both joins are inner joins, an
    ''' activity whose typeid or userid has no matching row is left out of the result.
    ''' </summary>
    Public Function ListActivities(ByVal strFilter As String) As DataSet Implements WelraNex.Activities.ListActivities
        Dim sSQL As String
        Dim oData As New System.Data.OleDb.OleDbDataAdapter
        Dim oDS As New DataSet
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Try
            ' Binary format makes the DataSet serialize compactly when it is returned across the
            ' remoting boundary this MarshalByRefObject is built for.
            oDS.RemotingFormat = SerializationFormat.Binary
            sSQL = "SELECT activities.id, activities.userid,activities.reference, activities.description, activities.datedue, activities.timedue, activities.duration, activities.isprivate, activities.completed, activities.deleted, activities.datecreated, activities_types.typename, users.usernames FROM (activities INNER JOIN activities_types ON activities.typeid = activities_types.id) INNER JOIN users ON activities.userid = users.id where activities.deleted=0 " & strFilter
            rs = ServerConnection.cn.Execute(sSQL)
            ' This OleDbDataAdapter overload copies the ADO recordset into a DataTable; callers
            ' must read it under the table name "activities".
            oData.Fill(oDS, rs, "activities")
            ListActivities = oDS
        Catch ex As Exception
            ' The caller still receives a DataSet, empty or partly filled, rather than Nothing, so
            ' it can be bound without a null check.
            AdminCustom.AddLog(0, "ListActivities: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            rs = Nothing
            Return oDS
        End Try
    End Function

    ''' <summary>
    ''' Returns activity types sorted by ordervalue into table "activitytypes". strFilter sits
    ''' between the table name and "order by", so it must be empty or a complete clause starting
    ''' with "where".
    ''' </summary>
    Public Function ListActivityTypes(ByVal strFilter As String) As DataSet Implements WelraNex.Activities.ListActivityTypes
        Dim sSQL As String
        Dim oData As New System.Data.OleDb.OleDbDataAdapter
        Dim oDS As New DataSet
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Try
            If strFilter = "" Then strFilter = ""
            oDS.RemotingFormat = SerializationFormat.Binary
            sSQL = "select id, typename, ordervalue from activities_types " & strFilter & " order by ordervalue"
            rs = ServerConnection.cn.Execute(sSQL)
            oData.Fill(oDS, rs, "activitytypes")
            ListActivityTypes = oDS
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListActivityTypes: " & ex.Message, 0, "")
            ' State is a bit mask, so testing the adStateOpen bit closes the recordset even when
            ' other state flags are set alongside it.
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return oDS
        End Try
    End Function

    ''' <summary>
    ''' Inserts one activity row and returns its new id, or 0 if anything throws. contactid and
    ''' customerid are stored on the activity itself, while the last four arguments are passed
    ''' separately to LinkActivity to create an activities_linked row; GenerateActionPlanItems, for
    ''' example, passes an account id both as intCustomerID and as intLinkAccountID.
    ''' </summary>
    Public Function AddActivity(ByVal intTypeID As Integer, ByVal intUserID As Integer, ByVal intContactID As Integer, ByVal intCustomerID As Integer, ByVal strReference As String, ByVal strDescription As String, ByVal strDateDue As String, ByVal strTimeDue As String, ByVal intDuration As Integer, ByVal intIsPrivate As Integer, ByVal intCompleted As Integer, ByVal intDeleted As Integer, ByVal intLinkOppID As Integer, ByVal intLinkLeadID As Integer, ByVal intLinkAccountID As Integer, ByVal intLinkContactID As Integer) As Integer Implements WelraNex.Activities.AddActivity
        Dim rs As New ADODB.Recordset
        Dim strDateCreated As String
        Dim ActivityID As String
        ServerConnection.CheckConnection()
        Try
            Dim Today As DateTime
            ' Today is only a route to the shared Now property. Day and month are not zero padded,
            ' so day 5 of month 3 produces a string that starts "5/3/", followed by the four-digit
            ' year.
            strDateCreated = Today.Now.Day() & "/" & Today.Now.Month() & "/" & Today.Now.Year()
            'add new activity to the database
            rs.Open("Select * From activities Where deleted=" & intDeleted, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' The "deleted=" filter in the Open above only limits which existing rows the
            ' recordset loads; AddNew appends a fresh row whatever that filter matched, and the
            ' optimistic lock lets Update write it.
            rs.AddNew()

            rs.Fields("typeid").Value = intTypeID
            rs.Fields("userid").Value = intUserID
            rs.Fields("contactid").Value = intContactID
            rs.Fields("customerid").Value = intCustomerID
            rs.Fields("reference").Value = strReference
            rs.Fields("description").Value = strDescription
            rs.Fields("dateDue").Value = strDateDue
            rs.Fields("timeDue").Value = strTimeDue
            rs.Fields("duration").Value = intDuration
            rs.Fields("isprivate").Value = intIsPrivate
            rs.Fields("completed").Value = intCompleted
            rs.Fields("datecreated").Value = strDateCreated
            rs.Fields("deleted").Value = intDeleted
            ' Update sends the row to the database; the recordset is then closed before the
            ' identity query reuses the variable.
            rs.Update()
            rs.Close()

            ' @@IDENTITY reports the identity value produced by the insert just made on this
            ' connection, which becomes the new activity id.
            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            ActivityID = CStr(rs.Fields(0).Value.ToString())
            rs = Nothing
            strDateCreated = Nothing

            ' LinkActivity returns 0 without writing anything when all four link ids are 0 or
            ' negative, so a plain activity gets no link row. Its return value is ignored here,
            ' and a failure inside it is logged there without undoing the activity insert.
            LinkActivity(CInt(ActivityID), intLinkOppID, intLinkLeadID, intLinkAccountID, intLinkContactID)

            ' A return of 0 means failure; a successful call returns the identity value read
            ' above.
            AddActivity = CInt(ActivityID)
        Catch ex As Exception
            AdminCustom.AddLog(0, "AddActivity: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            rs = Nothing
            strDateCreated = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Creates one activities_linked row for the activity unless a matching link already exists,
    ''' and returns the new link id. It returns 0 when the activity id is 0, when no link id is
    ''' positive, when a matching link exists or when an error occurs.
    ''' </summary>
    Public Function LinkActivity(ByVal intActivityID As Integer, ByVal intOppID As Integer, ByVal intLeadID As Integer, ByVal intAccountID As Integer, ByVal intContactID As Integer) As Integer Implements WelraNex.Activities.LinkActivity
        Dim rs As New ADODB.Recordset
        Dim strDateCreated As String
        Dim strSQL As String = ""
        Dim LinkID As String
        ServerConnection.CheckConnection()
        If intActivityID = 0 Then
            ' Exit Function leaves the return value at its Integer default of 0.
            Exit Function
        End If
        Try
            If intLeadID > 0 Then
                ' Each later If overwrites strSQL, so with several positive ids the existence
                ' check uses only the last one in the order lead, opportunity, account, contact.
                ' With intLeadID 4 and intContactID 9, only contactid=9 is checked, yet the insert
                ' below stores both ids in the same row.
                strSQL = "Select * From activities_linked Where leadid=" & intLeadID & " And activityid = " & intActivityID
            End If
            If intOppID > 0 Then
                strSQL = "Select * From activities_linked Where oppertunityid=" & intOppID & " And activityid = " & intActivityID
            End If
            If intAccountID > 0 Then
                strSQL = "Select * From activities_linked Where customerid=" & intAccountID & " And activityid = " & intActivityID
            End If
            If intContactID > 0 Then
                strSQL = "Select * From activities_linked Where contactid=" & intContactID & " And activityid = " & intActivityID
            End If

            ' No positive id was given, so there is nothing to link.
            If strSQL = "" Then
                Return 0
            End If

            'check if there an old data
            rs.Open(strSQL, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' BOF or EOF means no existing link matched and the empty branch falls through to the
            ' insert; otherwise the link already exists and the function exits returning 0.
            If rs.BOF = True Or rs.EOF = True Then

            Else
                rs.Close()
                Exit Function
            End If
            rs.Close()
            Dim Today As DateTime
            strDateCreated = Today.Now.Day() & "/" & Today.Now.Month() & "/" & Today.Now.Year()

            ' The query is reopened only to get an updatable recordset for AddNew; the activityid
            ' filter does not affect the row being added.
            rs.Open("Select * From activities_linked where activityid=" & intActivityID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rs.AddNew()

            rs.Fields("activityid").Value = intActivityID
            ' All four id columns are written, zeros included; ListActivityLinks later skips any
            ' value that is Null or not greater than 0.
            rs.Fields("leadid").Value = intLeadID
            rs.Fields("oppertunityid").Value = intOppID
            rs.Fields("datecreated").Value = strDateCreated
            rs.Fields("customerid").Value = intAccountID
            rs.Fields("contactid").Value = intContactID
            rs.Update()
            rs.Close()

            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            LinkID = CStr(rs.Fields(0).Value)
            rs = Nothing
            strDateCreated = Nothing
            ' LinkID is a string and is converted implicitly to the Integer return type.
            LinkActivity = LinkID
        Catch ex As Exception
            AdminCustom.AddLog(0, "LinkActivity: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            rs = Nothing
            strDateCreated = Nothing
            LinkActivity = 0
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Deletes the activities_linked rows that tie the activity to one lead, opportunity, account
    ''' or contact, and returns 1 after the delete runs or 0 on no id or error. As in LinkActivity,
    ''' only the last positive id in the order lead, opportunity, account, contact is used in the
    ''' condition.
    ''' </summary>
    Public Function DeleteActivityLink(ByVal intActivityID As Integer, ByVal intOppID As Integer, ByVal intLeadID As Integer, ByVal intAccountID As Integer, ByVal intContactID As Integer) As Integer Implements WelraNex.Activities.DeleteActivityLink
        ServerConnection.CheckConnection()
        Dim strSQL As String = ""

        Try
            If intLeadID > 0 Then
                strSQL = "Delete From activities_linked Where activityid=" & intActivityID & " AND leadid=" & intLeadID
            End If
            If intOppID > 0 Then
                strSQL = "Delete From activities_linked Where activityid=" & intActivityID & " AND oppertunityid=" & intOppID
            End If
            If intAccountID > 0 Then
                strSQL = "Delete From activities_linked Where activityid=" & intActivityID & " And customerid =" & intAccountID
            End If
            If intContactID > 0 Then
                strSQL = "Delete From activities_linked Where activityid=" & intActivityID & " And contactid =" & intContactID
            End If

            If strSQL = "" Then
                ' With no positive id no statement is built, and the function returns 0 without
                ' touching the table.
                Return 0
            End If
            ServerConnection.cn.Execute(strSQL)
            ' Execute does not report how many rows were removed, so 1 is returned even when no
            ' link matched.
            DeleteActivityLink = 1

        Catch ex As Exception
            AdminCustom.AddLog(0, "DeleteActivityLink: " & ex.Message, 0, "")
            DeleteActivityLink = 0
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Overwrites every editable column of one activity and returns its id, or 0 when the id is not
    ''' found or an error occurs. datecreated and the activities_linked rows are left as they were.
    ''' </summary>
    Public Function UpdateActivity(ByVal intActivityID As Integer, ByVal intTypeID As Integer, ByVal intUserID As Integer, ByVal intContactID As Integer, ByVal intCustomerID As Integer, ByVal strReference As String, ByVal strDescription As String, ByVal strDateDue As String, ByVal strTimeDue As String, ByVal intDuration As Integer, ByVal intIsPrivate As Integer, ByVal intCompleted As Integer, ByVal intDeleted As Integer) As Integer Implements WelraNex.Activities.UpdateActivity
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Try
            'update activity
            rs.Open("Select * From activities Where id=" & intActivityID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' An empty recordset means no activity has this id, so nothing is written.
            If rs.BOF = True Or rs.EOF = True Then
                rs.Close()
                rs = Nothing

                Return 0
            End If

            rs.Fields("typeid").Value = intTypeID
            rs.Fields("userid").Value = intUserID
            rs.Fields("contactid").Value = intContactID
            rs.Fields("customerid").Value = intCustomerID
            rs.Fields("reference").Value = strReference
            rs.Fields("description").Value = strDescription
            rs.Fields("datedue").Value = strDateDue
            rs.Fields("timedue").Value = strTimeDue
            rs.Fields("duration").Value = intDuration
            rs.Fields("isprivate").Value = intIsPrivate
            rs.Fields("completed").Value = intCompleted
            rs.Fields("deleted").Value = intDeleted
            rs.Update()
            rs.Close()

            rs = Nothing

            UpdateActivity = intActivityID
        Catch ex As Exception
            AdminCustom.AddLog(0, "UpdateActivity: " & ex.Message, 0, "")
            rs = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Changes only the datedue and timedue columns of one activity and returns its id, or 0 when
    ''' the id is not found or an error occurs.
    ''' </summary>
    Public Function UpdateActivityDateTime(ByVal intActivityID As Integer, ByVal strReference As String, ByVal strDateDue As String, ByVal strTimeDue As String, ByVal intDuration As Integer) As Integer Implements WelraNex.Activities.UpdateActivityDateTime
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Try
            'update activity date and time
            rs.Open("Select * From activities Where id=" & intActivityID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' An empty recordset means no activity has this id, so nothing is written.
            If rs.BOF = True Or rs.EOF = True Then
                rs.Close()
                rs = Nothing

                Return 0
            End If

            rs.Fields("datedue").Value = strDateDue
            rs.Fields("timedue").Value = strTimeDue
            rs.Update()
            rs.Close()

            rs = Nothing

            UpdateActivityDateTime = intActivityID
        Catch ex As Exception
            AdminCustom.AddLog(0, "UpdateActivityDateTime: " & ex.Message, 0, "")
            rs = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Loads every column of one activity into table "activity"; an unknown id gives an empty table
    ''' rather than an error.
    ''' </summary>
    Public Function GetActivityForEdit(ByVal intActivityID As Integer) As DataSet Implements WelraNex.Activities.GetActivityForEdit
        Dim sSQL As String
        Dim oData As New System.Data.OleDb.OleDbDataAdapter
        Dim oDS As New DataSet
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Try
            oDS.RemotingFormat = SerializationFormat.Binary
            sSQL = "select * from activities where id=" & intActivityID
            rs = ServerConnection.cn.Execute(sSQL)
            oData.Fill(oDS, rs, "activity")
            GetActivityForEdit = oDS
        Catch ex As Exception
            AdminCustom.AddLog(0, "GetActivityForEdit: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return oDS
        End Try
    End Function

    ''' <summary>
    ''' Marks activities as deleted by setting deleted=1 instead of removing rows. A non-zero
    ''' intActivityID marks that one row; 0 switches to the comma-separated id list.
    ''' </summary>
    Public Function DeleteActivity(ByVal intActivityID As Integer, ByVal strActivityListID As String) As Integer Implements WelraNex.Activities.DeleteActivity
        ServerConnection.CheckConnection()
        Try
            If intActivityID = 0 Then
                Dim ActivityList() As String
                Dim intTotal As Integer
                Dim intLoop As Integer
                ' Splitting "3,,7," yields "3", "", "7" and "", so rows 3 and 7 are updated and
                ' the empty pieces are skipped. A piece that CInt cannot convert throws into the
                ' catch, which returns 0 while the updates already run stay applied.
                ActivityList = Split(strActivityListID, ",")
                intTotal = ActivityList.GetLength(0)
                For intLoop = 0 To (intTotal - 1)
                    ' String comparison with "" is true for any non-empty piece, which is how
                    ' blank entries from doubled or trailing commas are skipped.
                    If ActivityList(intLoop) > "" Then
                        ServerConnection.cn.Execute("Update activities Set deleted=1 Where id=" & CInt(ActivityList(intLoop)))
                    End If
                Next

                DeleteActivity = 1
                Exit Function
            End If

            ServerConnection.cn.Execute("Update activities Set deleted=1 Where id=" & intActivityID)

            DeleteActivity = 1
        Catch ex As Exception
            AdminCustom.AddLog(0, "DeleteActivity: " & ex.Message, 0, "")

            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Builds a table of everything linked to one activity, one row per lead, opportunity, account
    ''' or contact with its id, a type label, a display name, isactive and datecreated. Ids are
    ''' gathered from activities_linked and then resolved through the Sales, Accounts and Contacts
    ''' list methods, so rows come out grouped in that order of kinds.
    ''' </summary>
    Public Function ListActivityLinks(ByVal intActivityID As Integer) As DataTable Implements WelraNex.Activities.ListActivityLinks
        'create table to store data
        Dim dt As New DataTable
        Dim dRow As DataRow

        ' Columns added by name alone are typed as String, which is why each value below is
        ' assigned through ToString.
        dt.Columns.Add("id")
        dt.Columns.Add("type")
        dt.Columns.Add("name")
        dt.Columns.Add("isactive")
        dt.Columns.Add("datecreated")

        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()

        Try
            'get all data link to activity
            rs.Open("select * from activities_linked where activityid=" & intActivityID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            ' No link rows: the caller gets the empty table with its five columns.
            If rs.BOF = True Or rs.EOF = True Then
                rs.Close()
                rs = Nothing
                ListActivityLinks = dt
                Exit Function
            End If

            ' These lists start as Nothing; &= treats Nothing as an empty string, and a list that
            ' gains no id stays Nothing, which the later > "" tests also treat as empty.
            Dim strLeadList As String
            Dim strOppList As String
            Dim strAccountList As String
            Dim strContactList As String

            While rs.EOF = False
                ' Null is tested first because comparing DBNull with 0 would throw; the empty
                ' branch simply skips the value.
                If IsDBNull(rs.Fields("leadid").Value) Then

                ElseIf rs.Fields("leadid").Value > 0 Then
                    ' Link rows with leadid 4 and 9 build "4,9,"; the trailing comma is removed
                    ' after the loop, giving "4,9" for the IN clause.
                    strLeadList &= rs.Fields("leadid").Value
                    strLeadList &= ","
                End If
                If IsDBNull(rs.Fields("oppertunityid").Value) Then

                ElseIf rs.Fields("oppertunityid").Value > 0 Then
                    strOppList &= rs.Fields("oppertunityid").Value
                    strOppList &= ","
                End If
                If IsDBNull(rs.Fields("customerid").Value) Then

                ElseIf rs.Fields("customerid").Value > 0 Then
                    strAccountList &= rs.Fields("customerid").Value
                    strAccountList &= ","
                End If
                If IsDBNull(rs.Fields("contactid").Value) Then

                ElseIf rs.Fields("contactid").Value > 0 Then
                    strContactList &= rs.Fields("contactid").Value
                    strContactList &= ","
                End If

                rs.MoveNext()
            End While

            If strLeadList > "" Then
                ' Remove drops the last character, the trailing comma added after each id.
                strLeadList = strLeadList.Remove(Len(strLeadList) - 1, 1)
            End If
            If strOppList > "" Then
                strOppList = strOppList.Remove(Len(strOppList) - 1, 1)
            End If
            If strAccountList > "" Then
                strAccountList = strAccountList.Remove(Len(strAccountList) - 1, 1)
            End If
            If strContactList > "" Then
                strContactList = strContactList.Remove(Len(strContactList) - 1, 1)
            End If

            rs.Close()
            rs = Nothing

            'get leads
            If strLeadList > "" Then
                ' The filter fragment is shaped for each list method: leads and opportunities get
                ' a bare condition, while accounts and contacts below get one starting with "and".
                ' Results are read from table "leads".
                Dim ds As DataSet = Sales.ListLeads(" leads.id in (" & strLeadList & ")", 0)
                Dim drRow As DataRow
                For Each drRow In ds.Tables("leads").Rows
                    dRow = dt.NewRow
                    dRow("id") = drRow("id").ToString
                    ' The labels "Lead", "Opportunity", "Account" and "Contact" are the exact
                    ' strings LinkFollowUpActivityData switches on, so changing one stops that
                    ' kind of link from being copied.
                    dRow("type") = "Lead"
                    dRow("name") = drRow("name").ToString
                    dRow("isactive") = drRow("isactive").ToString
                    dRow("datecreated") = drRow("datecreated").ToString

                    dt.Rows.Add(dRow)
                Next

                ds = Nothing
            End If

            'get oppertunities
            If strOppList > "" Then
                ' Opportunities are looked up by the collected oppertunityid values and read from
                ' table "opps".
                Dim ds As DataSet = Sales.ListOpps(" oppertunities.id in (" & strOppList & ")", 0)
                Dim drRow As DataRow
                For Each drRow In ds.Tables("opps").Rows
                    dRow = dt.NewRow
                    dRow("id") = drRow("id").ToString
                    dRow("type") = "Opportunity"
                    dRow("name") = drRow("name").ToString
                    dRow("isactive") = drRow("isactive").ToString
                    dRow("datecreated") = drRow("datecreated").ToString

                    dt.Rows.Add(dRow)
                Next

                ds = Nothing
            End If

            'Get accounts
            If strAccountList > "" Then
                ' Accounts expose their display name as customername and are read from table
                ' "accounts".
                Dim ds As DataSet = Accounts.ListAccounts(" and customers.id in (" & strAccountList & ")")
                Dim drRow As DataRow
                For Each drRow In ds.Tables("accounts").Rows
                    dRow = dt.NewRow
                    dRow("id") = drRow("id").ToString
                    dRow("type") = "Account"
                    dRow("name") = drRow("customername").ToString
                    dRow("isactive") = drRow("isactive").ToString
                    dRow("datecreated") = drRow("datecreated").ToString

                    dt.Rows.Add(dRow)
                Next

                ds = Nothing
            End If

            'get contacts
            If strContactList > "" Then
                ' Contacts are read from table "contacts"; the name below is built as "firstname,
                ' lastname".
                Dim ds As DataSet = Contacts.ListContacts("and contacts.id in (" & strContactList & ")")
                Dim drRow As DataRow
                For Each drRow In ds.Tables("contacts").Rows
                    dRow = dt.NewRow
                    dRow("id") = drRow("id").ToString
                    dRow("type") = "Contact"
                    ' A contact named Ann Lee therefore shows as "Ann, Lee".
                    dRow("name") = drRow("firstname").ToString & ", " & drRow("lastname").ToString
                    dRow("isactive") = drRow("isactive").ToString
                    dRow("datecreated") = drRow("datecreated").ToString

                    dt.Rows.Add(dRow)
                Next

                ds = Nothing
            End If

            ListActivityLinks = dt
        Catch ex As Exception
            ' Whatever rows were added before the error are still returned.
            AdminCustom.AddLog(0, "ListActivityLinks: " & ex.Message, 0, "")
            ListActivityLinks = dt
        End Try
    End Function

    ''' <summary>
    ''' Returns the distinct datedue values of activities, sorted, in table "activityduedates".
    ''' strFilter is placed before "order by" and must be empty or a full "where" clause; with an
    ''' empty filter, rows marked deleted are included too.
    ''' </summary>
    Public Function ListActivityDueDates(ByVal strFilter As String) As DataSet Implements WelraNex.Activities.ListActivityDueDates
        Dim sSQL As String
        Dim oData As New System.Data.OleDb.OleDbDataAdapter
        Dim oDS As New DataSet
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Try
            If strFilter = "" Then strFilter = ""
            oDS.RemotingFormat = SerializationFormat.Binary
            sSQL = "select DISTINCT datedue FROM activities " & strFilter & " order by datedue"
            rs = ServerConnection.cn.Execute(sSQL)
            oData.Fill(oDS, rs, "activityduedates")
            ListActivityDueDates = oDS
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListActivityDueDates: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return oDS
        End Try
    End Function

    ''' <summary>
    ''' Creates a follow-up activity with the fixed description "Follow Up: ", contact and customer
    ''' 0 and completed 0, then gives it the same links as the activity intFollowUpActivityID.
    ''' Returns the new id, or 0 on error.
    ''' </summary>
    Public Function AddFollowUpActivity(ByVal intTypeID As Integer, ByVal intUserID As Integer, ByVal strReference As String, ByVal strDateDue As String, ByVal strTimeDue As String, ByVal intDuration As Integer, ByVal intIsPrivate As Integer, ByVal intDeleted As Integer, ByVal intFollowUpActivityID As Integer) As Integer Implements WelraNex.Activities.AddFollowUpActivity
        Dim rs As New ADODB.Recordset
        Dim strDateCreated As String
        Dim NewActivityID As String
        ServerConnection.CheckConnection()
        Try
            Dim Today As DateTime
            strDateCreated = Today.Now.Day() & "/" & Today.Now.Month() & "/" & Today.Now.Year()
            'add new activity to the database
            rs.Open("Select * From activities Where deleted=" & intDeleted, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rs.AddNew()

            rs.Fields("typeid").Value = intTypeID
            rs.Fields("userid").Value = intUserID
            rs.Fields("contactid").Value = 0
            rs.Fields("customerid").Value = 0
            rs.Fields("reference").Value = strReference
            rs.Fields("description").Value = "Follow Up: "
            rs.Fields("dateDue").Value = strDateDue
            rs.Fields("timeDue").Value = strTimeDue
            rs.Fields("duration").Value = intDuration
            rs.Fields("isPrivate").Value = intIsPrivate
            rs.Fields("completed").Value = 0
            rs.Fields("datecreated").Value = strDateCreated
            rs.Fields("deleted").Value = intDeleted
            rs.Update()
            rs.Close()

            ' @@IDENTITY on this connection yields the id of the follow-up row just inserted.
            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            NewActivityID = CStr(rs.Fields(0).Value)
            rs = Nothing
            strDateCreated = Nothing

            ' Copies each link of the earlier activity to the new one; the result is ignored, and
            ' errors while copying are logged there without undoing the insert.
            LinkFollowUpActivityData(CInt(NewActivityID), intFollowUpActivityID)

            AddFollowUpActivity = CInt(NewActivityID)
        Catch ex As Exception
            AdminCustom.AddLog(0, "AddFollowUpActivity: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            strDateCreated = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Copies links from one activity to another by reading the old links through ListActivityLinks
    ''' and calling LinkActivity with exactly one id set per row. Only links that the Sales,
    ''' Accounts and Contacts list methods resolve into rows are copied. It does not call
    ''' CheckConnection itself, relying on the methods it calls, and returns 1 even when some
    ''' LinkActivity calls return 0.
    ''' </summary>
    Private Function LinkFollowUpActivityData(ByVal intNewActivityID As Integer, ByVal intOldActivityID As Integer) As Integer
        Dim drRow As DataRow
        Dim dt As DataTable
        Try
            dt = ListActivityLinks(intOldActivityID)
            For Each drRow In dt.Rows
                ' The type label decides which LinkActivity argument receives the id; a label
                ' outside these four cases is ignored.
                Select Case drRow("type").ToString
                    Case "Lead"
                        Call LinkActivity(intNewActivityID, 0, CInt(drRow("id").ToString), 0, 0)
                    Case "Opportunity"
                        Call LinkActivity(intNewActivityID, CInt(drRow("id").ToString), 0, 0, 0)
                    Case "Account"
                        Call LinkActivity(intNewActivityID, 0, 0, CInt(drRow("id").ToString), 0)
                    Case "Contact"
                        Call LinkActivity(intNewActivityID, 0, 0, 0, CInt(drRow("id").ToString))
                End Select
            Next

            dt = Nothing
            drRow = Nothing

            Return 1
        Catch ex As Exception
            AdminCustom.AddLog(0, "LinkFollowUpActivityData: " & ex.Message, 0, "")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Checks whether a reference or description already exists on a non-deleted activity, but only
    ''' for fields enabled in dupfields_check for table 'activities'. It returns the labels of the
    ''' fields that matched, for example "Reference Field; Description Field; ", or an empty string
    ''' when none matched, no field is enabled or an error occurred.
    ''' </summary>
    Public Function CheckActivitiesDuplicateData(ByVal strReference As String, ByVal strDescription As String) As String Implements WelraNex.Activities.CheckActivitiesDuplicateData
        Dim rs As New ADODB.Recordset
        Dim bs As New ADODB.Recordset
        Dim strReturnMessage As String = ""
        ServerConnection.CheckConnection()
        Try
            bs = ServerConnection.cn.Execute("Select * From dupfields_check where tablename='activities' and ischeck=1")
            ' With no enabled field rows the check is skipped entirely and an empty string is
            ' returned.
            If bs.BOF = True Or bs.EOF = True Then
                bs.Close()
                bs = Nothing
                CheckActivitiesDuplicateData = ""
                Exit Function
            End If
            Do While bs.EOF = False
                ' Field names must match exactly, including the "activities." prefix; a configured
                ' name other than these two triggers no check.
                If bs.Fields("fieldname").Value = "activities.reference" Then
                    ' An empty reference is not checked, so it can never be reported as a
                    ' duplicate.
                    If strReference > "" Then
                        ' Replace doubles each single quote so the value stays inside the SQL
                        ' literal. Because the value is used with LIKE, any % or _ in it act as
                        ' wildcards.
                        rs = ServerConnection.cn.Execute("select * from activities where activities.reference LIKE '" & Replace(strReference, "'", "''") & "' And activities.deleted=0")
                        ' A recordset that is neither at BOF nor EOF has at least one matching
                        ' row, which marks the field as duplicated.
                        If rs.BOF = False And rs.EOF = False Then
                            strReturnMessage &= "Reference Field; "
                        End If
                        rs.Close()
                    End If
                End If
                If bs.Fields("fieldname").Value = "activities.description" Then
                    If strDescription > "" Then
                        rs = ServerConnection.cn.Execute("select * from activities where activities.description LIKE '" & Replace(strDescription, "'", "''") & "' And activities.deleted=0")
                        If rs.BOF = False And rs.EOF = False Then
                            strReturnMessage &= "Description Field; "
                        End If
                        rs.Close()
                    End If
                End If
                bs.MoveNext()
            Loop

            ' If no check ran, rs is still the unopened Recordset created at the start, its state
            ' is closed, and Close is skipped.
            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            rs = Nothing
            bs.Close()
            bs = Nothing

            If strReturnMessage > "" Then
                Return strReturnMessage
            End If

            CheckActivitiesDuplicateData = ""
        Catch ex As Exception
            AdminCustom.AddLog(0, "CheckActivitiesDuplicateData: " & ex.Message, 0, "")
            bs = Nothing
            rs = Nothing
            ' An error also yields an empty string, after logging.
            CheckActivitiesDuplicateData = ""
        End Try
    End Function

    ''' <summary>
    ''' Returns action plans not marked deleted in table "actionplans"; strFilter follows "deleted=0
    ''' " and must be empty or start with "and" or "order by".
    ''' </summary>
    Public Function ListActionPlans(ByVal strFilter As String) As DataSet Implements WelraNex.Activities.ListActionPlans
        Dim data As New System.Data.OleDb.OleDbDataAdapter
        Dim oDS As New DataSet
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Try
            oDS.RemotingFormat = SerializationFormat.Binary
            rs = ServerConnection.cn.Execute("select * from action_plan where deleted=0 " & strFilter)
            data.Fill(oDS, rs, "actionplans")
            ListActionPlans = oDS
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListActionPlans: " & ex.Message, 0, "")
            rs = Nothing
            Return oDS
        End Try
    End Function

    ''' <summary>
    ''' Inserts one action_plan row and returns its new id, or 0 on error.
    ''' </summary>
    Public Function AddActionPlan(ByVal strName As String, ByVal strDescription As String, ByVal intActive As Integer, ByVal intUserID As Integer, ByVal intSkipWeekends As Integer, ByVal strStartDate As String, ByVal intDeleted As Integer) As Integer Implements WelraNex.Activities.AddActionPlan
        Dim rs As New ADODB.Recordset
        Dim strDateCreated As String
        Dim newActionPlanID As String
        ServerConnection.CheckConnection()
        Try
            Dim Today As DateTime
            strDateCreated = Today.Now.Day() & "/" & Today.Now.Month() & "/" & Today.Now.Year()
            'add new action plan to the database
            rs.Open("Select * From action_plan Where deleted=" & intDeleted, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' As in AddActivity, the "deleted=" filter on the Open only limits which rows are
            ' loaded; AddNew appends a fresh row regardless.
            rs.AddNew()

            rs.Fields("name").Value = strName
            rs.Fields("description").Value = strDescription
            rs.Fields("isactive").Value = intActive
            rs.Fields("userid").Value = intUserID
            rs.Fields("skipweekends").Value = intSkipWeekends
            ' startdate is stored as passed; GenerateActionPlanItems later converts it with CDate,
            ' so it must be a date string CDate can parse, or blank.
            rs.Fields("startdate").Value = strStartDate
            rs.Fields("deleted").Value = intDeleted
            rs.Update()
            rs.Close()

            ' @@IDENTITY on this connection yields the id of the plan row just inserted.
            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            newActionPlanID = CStr(rs.Fields(0).Value)
            rs = Nothing
            strDateCreated = Nothing

            AddActionPlan = CInt(newActionPlanID)
        Catch ex As Exception
            AdminCustom.AddLog(0, "AddActionPlan: " & ex.Message, 0, "")
            rs = Nothing
            strDateCreated = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Overwrites every column of one action plan and returns its id, or 0 when the id is not found
    ''' or an error occurs.
    ''' </summary>
    Public Function UpdateActionPlan(ByVal intActionPlanID As Integer, ByVal strName As String, ByVal strDescription As String, ByVal intActive As Integer, ByVal intUserID As Integer, ByVal intSkipWeekends As Integer, ByVal strStartDate As String, ByVal intDeleted As Integer) As Integer Implements WelraNex.Activities.UpdateActionPlan
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Try
            'update action plan
            rs.Open("Select * From action_plan Where id=" & intActionPlanID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' An empty recordset means no plan has this id, so nothing is written.
            If rs.BOF = True Or rs.EOF = True Then
                rs.Close()
                rs = Nothing

                Return 0
            End If

            rs.Fields("name").Value = strName
            rs.Fields("description").Value = strDescription
            rs.Fields("isactive").Value = intActive
            rs.Fields("userid").Value = intUserID
            rs.Fields("skipweekends").Value = intSkipWeekends
            rs.Fields("startdate").Value = strStartDate
            rs.Fields("deleted").Value = intDeleted
            rs.Update()
            rs.Close()

            rs = Nothing

            UpdateActionPlan = intActionPlanID
        Catch ex As Exception
            AdminCustom.AddLog(0, "UpdateActionPlan: " & ex.Message, 0, "")
            rs = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Marks action plans as deleted by setting deleted=1, either one id or, when intActionPlanID
    ''' is 0, each non-empty id in the comma list. Rows in action_plan_items are not touched here.
    ''' </summary>
    Public Function DeleteActionPlan(ByVal intActionPlanID As Integer, ByVal strActionPlanListID As String) As Integer Implements WelraNex.Activities.DeleteActionPlan
        ServerConnection.CheckConnection()
        Try
            If intActionPlanID = 0 Then
                Dim actionplanList() As String
                Dim intTotal As Integer
                Dim intLoop As Integer
                ' Split pieces are handled as in DeleteActivity: blanks are skipped, and a piece
                ' CInt cannot convert ends the loop in the catch with earlier updates kept.
                actionplanList = Split(strActionPlanListID, ",")
                intTotal = actionplanList.GetLength(0)
                For intLoop = 0 To (intTotal - 1)
                    If actionplanList(intLoop) > "" Then
                        ServerConnection.cn.Execute("Update action_plan Set deleted=1 Where id=" & CInt(actionplanList(intLoop)))
                    End If
                Next

                DeleteActionPlan = 1
                Exit Function
            End If

            ServerConnection.cn.Execute("Update action_plan Set deleted=1 Where id=" & intActionPlanID)

            DeleteActionPlan = 1
        Catch ex As Exception
            AdminCustom.AddLog(0, "DeleteActionPlan: " & ex.Message, 0, "")

            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Loads every column of one action plan into table "actionplan"; an unknown id gives an empty
    ''' table.
    ''' </summary>
    Public Function GetActionPlanForEdit(ByVal intActionPlanID As Integer) As DataSet Implements WelraNex.Activities.GetActionPlanForEdit
        Dim oData As New System.Data.OleDb.OleDbDataAdapter
        Dim oDS As New DataSet
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Try
            oDS.RemotingFormat = SerializationFormat.Binary
            rs = ServerConnection.cn.Execute("select * from action_plan where id=" & intActionPlanID)
            oData.Fill(oDS, rs, "actionplan")
            GetActionPlanForEdit = oDS
        Catch ex As Exception
            AdminCustom.AddLog(0, "GetActionPlanForEdit: " & ex.Message, 0, "")
            rs = Nothing
            Return oDS
        End Try
    End Function

    ''' <summary>
    ''' Lists a plan's items with their activity type name and assigned user name in table
    ''' "actionitems". The inner join drops items whose TypeID has no activity type, while the left
    ''' join keeps items whose AssignedTo matches no user, with Usernames left Null.
    ''' </summary>
    Public Function ListActionPlanItems(ByVal intActionPlanID As Integer) As DataSet Implements WelraNex.Activities.ListActionPlanItems
        Dim oData As New System.Data.OleDb.OleDbDataAdapter
        Dim oDS As New DataSet
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Try
            oDS.RemotingFormat = SerializationFormat.Binary
            rs = ServerConnection.cn.Execute("SELECT action_plan_items.*, activities_types.TypeName, users.Usernames FROM (action_plan_items INNER JOIN activities_types ON action_plan_items.TypeID = activities_types.ID) LEFT JOIN users ON action_plan_items.AssignedTo = users.ID where action_plan_items.planid=" & intActionPlanID)
            oData.Fill(oDS, rs, "actionitems")
            ListActionPlanItems = oDS
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListActionPlanItems: " & ex.Message, 0, "")
            rs = Nothing
            Return oDS
        End Try
    End Function

    ''' <summary>
    ''' Inserts one item into an action plan and returns its new id, or 0 on error. datedue here is
    ''' not a calendar date but an offset read by GenerateActionPlanItems in the form "number:unit",
    ''' such as "3:Week(s)".
    ''' </summary>
    Public Function AddActionPlanItem(ByVal intPlanID As Integer, ByVal intTypeID As Integer, ByVal strReference As String, ByVal strDescription As String, ByVal intAssignedTo As Integer, ByVal strTimeDue As String, ByVal strDateDue As String) As Integer Implements WelraNex.Activities.AddActionPlanItem
        Dim rs As New ADODB.Recordset
        Dim strDateCreated As String
        Dim newPlanItemID As String
        ServerConnection.CheckConnection()
        Try
            Dim Today As DateTime
            strDateCreated = Today.Now.Day() & "/" & Today.Now.Month() & "/" & Today.Now.Year()
            'add new action plan item to the database
            rs.Open("Select * From action_plan_items where planid=" & intPlanID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' The planid filter on the Open only limits which rows are loaded; AddNew appends the
            ' new item regardless.
            rs.AddNew()

            rs.Fields("planid").Value = intPlanID
            rs.Fields("typeid").Value = intTypeID
            rs.Fields("reference").Value = strReference
            rs.Fields("description").Value = strDescription
            rs.Fields("assignedto").Value = intAssignedTo
            rs.Fields("timedue").Value = strTimeDue
            rs.Fields("datedue").Value = strDateDue
            rs.Update()
            rs.Close()

            ' @@IDENTITY on this connection yields the id of the item just inserted.
            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            newPlanItemID = CStr(rs.Fields(0).Value)
            rs = Nothing
            strDateCreated = Nothing

            AddActionPlanItem = CInt(newPlanItemID)
        Catch ex As Exception
            AdminCustom.AddLog(0, "AddActionPlanItem: " & ex.Message, 0, "")
            rs = Nothing
            strDateCreated = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Overwrites every column of one plan item, including moving it to another plan through
    ''' intPlanID. On success it returns the plan id passed in, not the item id; it returns 0 when
    ''' the item is not found or an error occurs.
    ''' </summary>
    Public Function UpdateActionPlanItem(ByVal intPlanItemID As Integer, ByVal intPlanID As Integer, ByVal intTypeID As Integer, ByVal strReference As String, ByVal strDescription As String, ByVal intAssignedTo As Integer, ByVal strTimeDue As String, ByVal strDateDue As String) As Integer Implements WelraNex.Activities.UpdateActionPlanItem
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Try
            'update action plan item
            rs.Open("Select * From action_plan_items where id=" & intPlanItemID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' An empty recordset means no item has this id, so nothing is written.
            If rs.BOF = True Or rs.EOF = True Then
                rs.Close()
                rs = Nothing

                Return 0
            End If

            rs.Fields("planid").Value = intPlanID
            rs.Fields("typeid").Value = intTypeID
            rs.Fields("reference").Value = strReference
            rs.Fields("description").Value = strDescription
            rs.Fields("assignedto").Value = intAssignedTo
            rs.Fields("timedue").Value = strTimeDue
            rs.Fields("datedue").Value = strDateDue
            rs.Update()
            rs.Close()

            rs = Nothing

            UpdateActionPlanItem = intPlanID
        Catch ex As Exception
            AdminCustom.AddLog(0, "UpdateActionPlanItem: " & ex.Message, 0, "")
            rs = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Removes plan item rows outright rather than flagging them, either one id or, when
    ''' intPlanItemID is 0, each non-empty id in the comma list. Returns 1 once the deletes have
    ''' run, or 0 on error.
    ''' </summary>
    Public Function DeleteActionPlanItem(ByVal intPlanItemID As Integer, ByVal strPlanItemListID As String) As Integer Implements WelraNex.Activities.DeleteActionPlanItem
        ServerConnection.CheckConnection()
        Try
            If intPlanItemID = 0 Then
                Dim actionplanList() As String
                Dim intTotal As Integer
                Dim intLoop As Integer
                ' Blank pieces from doubled or trailing commas are skipped; a piece CInt cannot
                ' convert ends the loop in the catch, and deletes already run remain in effect.
                actionplanList = Split(strPlanItemListID, ",")
                intTotal = actionplanList.GetLength(0)
                For intLoop = 0 To (intTotal - 1)
                    If actionplanList(intLoop) > "" Then
                        ServerConnection.cn.Execute("Delete from action_plan_items Where id=" & CInt(actionplanList(intLoop)))
                    End If
                Next

                DeleteActionPlanItem = 1
                Exit Function
            End If

            ServerConnection.cn.Execute("Delete from action_plan_items Where id=" & intPlanItemID)

            DeleteActionPlanItem = 1
        Catch ex As Exception
            AdminCustom.AddLog(0, "DeleteActionPlanItem: " & ex.Message, 0, "")

            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Loads every column of one plan item into table "actionitem"; an unknown id gives an empty
    ''' table.
    ''' </summary>
    Public Function GetActionPlanItemForEdit(ByVal intPlanItemID As Integer) As DataSet Implements WelraNex.Activities.GetActionPlanItemForEdit
        Dim oData As New System.Data.OleDb.OleDbDataAdapter
        Dim oDS As New DataSet
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Try
            oDS.RemotingFormat = SerializationFormat.Binary
            rs = ServerConnection.cn.Execute("select * from action_plan_items where id=" & intPlanItemID)
            oData.Fill(oDS, rs, "actionitem")
            GetActionPlanItemForEdit = oDS
        Catch ex As Exception
            AdminCustom.AddLog(0, "GetActionPlanItemForEdit: " & ex.Message, 0, "")
            rs = Nothing
            Return oDS
        End Try
    End Function

    ''' <summary>
    ''' Turns each item of an action plan into real activities, one per item for every id in each of
    ''' the four comma-separated lists, dated relative to the plan's start date. Each activity is
    ''' created and linked through AddActivity. It returns an empty string when every item's offset
    ''' converted, otherwise the accumulated per-item messages, or a text starting "Error generating
    ''' action plan items: " if anything else throws.
    ''' </summary>
    Public Function GenerateActionPlanItems(ByVal intActionPlanID As Integer, ByVal strAccountsListID As String, ByVal strContactsListID As String, ByVal strLeadsListID As String, ByVal strOppsListID As String, ByVal intCurrentUserID As Integer) As String Implements WelraNex.Activities.GenerateActionPlanItems
        Dim rs As New ADODB.Recordset
        Dim strDateCreated As String
        Dim intSkipWeekends As Integer
        Dim strStartDate As String = ""
        Dim strActivityDateDue As String = ""
        Dim strErrorMessage As String = ""
        Dim strNewActivityDueDate As String = ""
        Dim arr() As String
        Dim dValue As Double
        Dim dtStartDate As Date
        Dim intCurrentAssignedTo As Integer
        Dim intResults As Integer
        ServerConnection.CheckConnection()
        Try
            Dim Today As DateTime
            strDateCreated = Today.Now.Day() & "/" & Today.Now.Month() & "/" & Today.Now.Year()
            'Get Workflow Settings
            rs.Open("Select * From action_plan where id=" & intActionPlanID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            ' Reads skipweekends and startdate from the plan row; if the plan id is not found,
            ' strStartDate stays "" and the check below falls back to today.
            Do While rs.EOF = False
                intSkipWeekends = CInt(rs.Fields("skipweekends").Value)
                strStartDate = rs.Fields("startdate").Value.ToString
                rs.MoveNext()
            Loop
            rs.Close()
            ' A blank start date becomes today's unpadded day/month/year string, which CDate below
            ' converts using the current culture's date order.
            If strStartDate = "" Or strStartDate = " " Then
                strStartDate = strDateCreated
            End If


            'LOAD ACTION PLAN ITEMS
            rs.Open("Select * From action_plan_items where planid=" & intActionPlanID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            Dim da As New Data.OleDb.OleDbDataAdapter
            Dim ds As New DataSet
            ' The items are copied into a DataSet table "planitems", and the loop below works
            ' through those in-memory rows.
            da.Fill(ds, rs, "planitems")
            Dim drRow As DataRow
            For Each drRow In ds.Tables("planitems").Rows
                'GET ACTIVITY DUE DATE
                strActivityDateDue = drRow("datedue").ToString
                ' An offset of "3:Week(s)" splits into "3" and "Week(s)", so 3 weeks are added to
                ' the start date. A value without a colon has no arr(1); that index error is
                ' caught below as a conversion error and the item is skipped.
                arr = Split(strActivityDateDue, ":")

                ' The leading part converts implicitly to Double outside the inner Try, so a
                ' non-numeric value such as "x:Day(s)" throws to the outer catch and ends the
                ' whole run, not just this item.
                dValue = arr(0).ToString
                dtStartDate = CDate(strStartDate.ToString)

                'CONVERT TO THE NEW INTENDED DUE DATE.
                Try
                    Select Case arr(1).ToString
                        Case "Day(s)"
                            ' DateAdd returns a Date, which is converted to a string in the
                            ' current culture's short date format; that string is stored as the
                            ' activity's datedue.
                            strNewActivityDueDate = DateAdd(DateInterval.Day, dValue, dtStartDate)
                        Case "Week(s)"
                            strNewActivityDueDate = DateAdd(DateInterval.WeekOfYear, dValue, dtStartDate)
                        Case "Month(s)"
                            strNewActivityDueDate = DateAdd(DateInterval.Month, dValue, dtStartDate)
                        Case "Year(s)"
                            strNewActivityDueDate = DateAdd(DateInterval.Year, dValue, dtStartDate)
                        ' Any unit other than these four exact labels gives an empty date, and the
                        ' item is then skipped as invalid.
                        Case Else
                            strNewActivityDueDate = ""
                    End Select
                Catch exError As Exception
                    strErrorMessage &= "Due Date Conversion Error. "
                    strNewActivityDueDate = ""
                End Try

                ' Continue For skips every activity for this item. Messages accumulate per item,
                ' so two bad items put "Activity Due Date Invalid. " into the result twice.
                If strNewActivityDueDate = "" Or strNewActivityDueDate = " " Then
                    strErrorMessage &= "Activity Due Date Invalid. "
                    Continue For
                Else

                End If

                ' One activity is created per account id, with the id stored as customerid and
                ' also linked as an account. Duration, isprivate, completed and deleted are all
                ' passed as 0.
                If strAccountsListID.Length > 0 Then
                    Dim arrAccounts() As String
                    Dim intTotalAccounts As Integer
                    Dim intAccountsLoop As Integer
                    arrAccounts = Split(strAccountsListID, ",")
                    intTotalAccounts = arrAccounts.GetLength(0)
                    For intAccountsLoop = 0 To (intTotalAccounts - 1)
                        If arrAccounts(intAccountsLoop) > "" Then
                            ' An assignedto of 0 means the item has no fixed owner, so the
                            ' activity goes to intCurrentUserID instead.
                            If CDbl(drRow("assignedto").ToString) = 0 Then
                                intCurrentAssignedTo = intCurrentUserID
                            Else
                                intCurrentAssignedTo = CInt(drRow("assignedto").ToString)
                            End If

                            ' intResults is overwritten by each call and does not feed the return
                            ' value; a failed AddActivity logs its own error and returns 0 without
                            ' adding to strErrorMessage.
                            intResults = AddActivity(CInt(drRow("typeid").ToString), intCurrentAssignedTo, 0, CInt(arrAccounts(intAccountsLoop)), drRow("reference").ToString, drRow("description").ToString, strNewActivityDueDate, drRow("timedue").ToString, 0, 0, 0, 0, 0, 0, CInt(arrAccounts(intAccountsLoop)), 0)

                        End If
                    Next
                End If
                ' For contacts, the id is stored as the activity's contactid and also linked as a
                ' contact, with customerid left at 0.
                If strContactsListID.Length > 0 Then
                    Dim arrContacts() As String
                    Dim intTotalContacts As Integer
                    Dim intContactLoop As Integer
                    arrContacts = Split(strContactsListID, ",")
                    intTotalContacts = arrContacts.GetLength(0)
                    For intContactLoop = 0 To (intTotalContacts - 1)
                        If arrContacts(intContactLoop) > "" Then
                            If CDbl(drRow("assignedto").ToString) = 0 Then
                                intCurrentAssignedTo = intCurrentUserID
                            Else
                                intCurrentAssignedTo = CInt(drRow("assignedto").ToString)
                            End If

                            ' The contact id appears twice: once as intContactID on the activity
                            ' row and once as the last link argument.
                            intResults = AddActivity(CInt(drRow("typeid").ToString), intCurrentAssignedTo, CInt(arrContacts(intContactLoop)), 0, drRow("reference").ToString, drRow("description").ToString, strNewActivityDueDate, drRow("timedue").ToString, 0, 0, 0, 0, 0, 0, 0, CInt(arrContacts(intContactLoop)))
                        End If
                    Next
                End If
                ' For leads, nothing is stored on the activity row itself; the lead is attached
                ' only through the link row that AddActivity asks LinkActivity to create.
                If strLeadsListID.Length > 0 Then
                    Dim arrLeads() As String
                    Dim intTotalLeads As Integer
                    Dim intLeadLoop As Integer
                    arrLeads = Split(strLeadsListID, ",")
                    intTotalLeads = arrLeads.GetLength(0)
                    For intLeadLoop = 0 To (intTotalLeads - 1)
                        If arrLeads(intLeadLoop) > "" Then
                            If CDbl(drRow("assignedto").ToString) = 0 Then
                                intCurrentAssignedTo = intCurrentUserID
                            Else
                                intCurrentAssignedTo = CInt(drRow("assignedto").ToString)
                            End If

                            ' The lead id is passed in the intLinkLeadID position, the second of
                            ' the four link arguments.
                            intResults = AddActivity(CInt(drRow("typeid").ToString), intCurrentAssignedTo, 0, 0, drRow("reference").ToString, drRow("description").ToString, strNewActivityDueDate, drRow("timedue").ToString, 0, 0, 0, 0, 0, CInt(arrLeads(intLeadLoop)), 0, 0)

                        End If
                    Next
                End If
                ' For opportunities, as with leads, the id reaches the activity only through the
                ' link row.
                If strOppsListID.Length > 0 Then
                    Dim arrOpps() As String
                    Dim intTotalOpps As Integer
                    Dim intOppLoop As Integer
                    arrOpps = Split(strOppsListID, ",")
                    intTotalOpps = arrOpps.GetLength(0)
                    For intOppLoop = 0 To (intTotalOpps - 1)
                        If arrOpps(intOppLoop) > "" Then
                            If CDbl(drRow("assignedto").ToString) = 0 Then
                                intCurrentAssignedTo = intCurrentUserID
                            Else
                                intCurrentAssignedTo = CInt(drRow("assignedto").ToString)
                            End If

                            ' The opportunity id is passed in the intLinkOppID position, the first
                            ' of the four link arguments.
                            intResults = AddActivity(CInt(drRow("typeid").ToString), intCurrentAssignedTo, 0, 0, drRow("reference").ToString, drRow("description").ToString, strNewActivityDueDate, drRow("timedue").ToString, 0, 0, 0, 0, CInt(arrOpps(intOppLoop)), 0, 0, 0)

                        End If
                    Next
                End If

            Next

            ' Every local is reset before returning; the result depends only on strErrorMessage.
            rs = Nothing
            strDateCreated = Nothing
            intSkipWeekends = Nothing
            strStartDate = Nothing
            strNewActivityDueDate = Nothing
            intResults = Nothing
            strActivityDateDue = Nothing
            arr = Nothing
            dValue = Nothing
            dtStartDate = Nothing
            intCurrentAssignedTo = Nothing

            ' An empty string means every item's offset converted; any text lists the per-item
            ' problems, one message per failed item.
            GenerateActionPlanItems = strErrorMessage
        Catch ex As Exception
            AdminCustom.AddLog(0, "GenerateActionPlanItems: " & ex.Message, 0, "")

            rs = Nothing
            strDateCreated = Nothing
            intSkipWeekends = Nothing
            strStartDate = Nothing
            strNewActivityDueDate = Nothing
            intResults = Nothing
            strActivityDateDue = Nothing
            arr = Nothing
            dValue = Nothing
            dtStartDate = Nothing
            intCurrentAssignedTo = Nothing

            ' The distinct prefix lets callers tell an aborted run from the per-item messages
            ' returned on normal completion; activities created before the error remain in the
            ' database.
            GenerateActionPlanItems = "Error generating action plan items: " & ex.Message
        End Try
    End Function
End Class
