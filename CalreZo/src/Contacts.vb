Imports System.Data.OleDb
Imports ADODB

''' <summary>
''' Serves contact records to remote callers. Every public method first calls
''' ServerConnection.CheckConnection and then runs SQL on ServerConnection.cn. Reads are copied from
''' an ADODB recordset into a DataSet. Failures are logged through AdminCustom.AddLog and reported
''' as an empty or partly filled DataSet, a 0 or an empty string; the exception is never passed to
''' the caller. Because the class inherits MarshalByRefObject, remote callers work on a reference to
''' the server-side instance.
''' </summary>
Public Class Contacts
    Inherits MarshalByRefObject
    Implements WelraNex.Contacts

    ''' <summary>
    ''' Private, so callers can only reach it through the WelraNex.Contacts interface event that it
    ''' implements.
    ''' </summary>
    Private Event LibCalled As WelraNex.Contacts.LibContactsCalledEventHandler Implements WelraNex.Contacts.LibContactsCalled

    ''' <summary>
    ''' Shared by every method in this instance. Each method calls CheckConnection on it before
    ''' using cn.
    ''' </summary>
    Dim ServerConnection As New Common
    ''' <summary>
    ''' Used only to write the error log from each Catch block.
    ''' </summary>
    Dim AdminCustom As New AdminCustom
    ''' <summary>
    ''' AddContact uses this to create the opportunity link and the lead link for a new contact.
    ''' </summary>
    Dim Sales As New Sales

    ''' <summary>
    ''' The filter text is appended after "deleted=0 ", so it must begin with a connector. For
    ''' example, "And lastname LIKE 'A%' Order By lastname" works, while a second Where clause would
    ''' fail. An empty filter lists every contact that is not deleted.
    ''' </summary>
    Public Function ListContacts(ByVal strFilter As String) As DataSet Implements WelraNex.Contacts.ListContacts
        Dim da As New OleDbDataAdapter
        Dim ds As New DataSet
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Try

            ' Binary format keeps the serialized DataSet smaller when it crosses the remoting
            ' boundary. Every DataSet-returning method here sets it before filling.
            ds.RemotingFormat = SerializationFormat.Binary
            rs = ServerConnection.cn.Execute("select contacts.id, contacts.userid, contacts.customerid, contacts.firstname, contacts.lastname, contacts.phone, contacts.mobile, contacts.fax, contacts.email, contacts.company, contacts.address, contacts.state, contacts.zipcode, contacts.notes, contacts.datecreated, contacts.contacttitle, contacts.isactive from contacts Where contacts.deleted=0 " & strFilter)

            ' This OleDbDataAdapter.Fill overload accepts an ADO recordset and copies its rows
            ' into a new table named "contacts". The table name is what callers look up.
            da.Fill(ds, rs, "contacts")
            Return ds
        Catch ex As Exception
            ' On failure the caller still gets a DataSet. It may be empty or partly filled, so
            ' callers cannot tell an error apart from "no rows".
            AdminCustom.AddLog(0, "ListContacts: " & ex.Message, 0, "")
            ' The recordset is closed only when it is open. It is still closed when Execute itself
            ' threw.
            If rs IsNot Nothing AndAlso rs.State <> ObjectStateEnum.adStateClosed Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function

    ''' <summary>
    ''' Inserts one contact and returns its new id, or 0 on any failure. After the insert, each
    ''' optional link id greater than 0 creates one link to an account, an opportunity, a support
    ''' case or a lead. A link id of 0 or less skips that link.
    ''' </summary>
    Public Function AddContact(ByVal intCustomerID As Integer, ByVal intUserID As Integer, ByVal strTitle As String, ByVal strFirstName As String, ByVal strLastName As String, ByVal strPhone As String, ByVal strFax As String, ByVal strMobile As String, ByVal strEMail As String, ByVal strCompany As String, ByVal strAddress As String, ByVal strNotes As String, ByVal intIsActive As Integer, ByVal intIsOutlookImp As Integer, ByVal intDeleted As Integer, ByVal intLinkAccountID As Integer, ByVal intLinkOppID As Integer, ByVal strzipcode As String, ByVal intLinkCaseID As Integer, ByVal intAssignedTo As Integer, ByVal strState As String, ByVal intLinkLeadID As Integer) As Integer Implements WelraNex.Contacts.AddContact

        Dim rs As New ADODB.Recordset
        Dim strDateCreated As String
        Dim intLast As String
        ServerConnection.CheckConnection()
        Try
            ' The creation date is stored as unpadded day/month/year text. Day 5 of month 3
            ' becomes "5/3/" followed by the year, with no leading zeros.
            strDateCreated = Date.Now.Day & "/" & Date.Now.Month & "/" & Date.Now.Year
            ' A dynamic cursor with optimistic locking gives an updatable recordset for AddNew.
            ' The Where clause only limits which existing rows are fetched; the new row is
            ' inserted into the contacts table whatever deleted value is used.
            rs.Open("Select * From contacts Where deleted=" & intDeleted, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rs.AddNew()
            rs.Fields("customerid").Value = intCustomerID
            rs.Fields("userid").Value = intUserID
            rs.Fields("contacttitle").Value = strTitle
            rs.Fields("firstname").Value = strFirstName
            rs.Fields("lastname").Value = strLastName
            rs.Fields("phone").Value = strPhone
            rs.Fields("mobile").Value = strMobile
            rs.Fields("fax").Value = strFax
            rs.Fields("email").Value = strEMail
            rs.Fields("company").Value = strCompany
            rs.Fields("address").Value = strAddress
            rs.Fields("zipcode").Value = strzipcode
            rs.Fields("state").Value = strState
            rs.Fields("notes").Value = strNotes
            rs.Fields("isActive").Value = intIsActive
            rs.Fields("isoutlookimport").Value = intIsOutlookImp
            rs.Fields("deleted").Value = intDeleted
            rs.Fields("datecreated").Value = strDateCreated
            rs.Fields("assignedto").Value = intAssignedTo
            ' Update writes the new row to the table. It has to run before the identity query
            ' below, or that query would not see this insert.
            rs.Update()
            rs.Close()

            ' @@IDENTITY returns the last identity value generated on this connection. Running it
            ' on the same cn right after Update yields the id of the contact just inserted.
            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            ' intLast is a String. It is converted implicitly when passed to the linking calls and
            ' when returned as the Integer result.
            intLast = rs.Fields(0).Value
            rs = Nothing
            strDateCreated = Nothing
            'link contact
            If intLinkAccountID > 0 Then
                ' LinkContact catches its own errors and returns 0. A failed account link
                ' therefore does not stop the later links or change the returned id.
                LinkContact(intLast, intLinkAccountID)
            End If
            'link oppertunity
            If intLinkOppID > 0 Then
                ' The new contact id goes in as the fourth argument; the second and third
                ' arguments are passed as 0.
                Sales.LinkOpportunity(intLinkOppID, 0, 0, intLast)
            End If
            'link to the supporting case
            If intLinkCaseID > 0 Then
                ' LinkSupportCaseContact also logs and swallows its own errors, so the new id is
                ' still returned if this link fails.
                LinkSupportCaseContact(intLast, intLinkCaseID)
            End If
            'link to the lead
            If intLinkLeadID > 0 Then
                Sales.LinkLead(intLinkLeadID, 0, intLast)
            End If

            'return
            Return intLast
        Catch ex As Exception
            ' Any exception that reaches here returns 0, including one thrown by a Sales link call
            ' after the row was saved. In that case the contact exists even though the caller sees
            ' 0.
            AdminCustom.AddLog(0, "AddActivity: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso rs.State <> ObjectStateEnum.adStateClosed Then rs.Close()
            rs = Nothing
            strDateCreated = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Rewrites every editable column of one existing contact and then runs the custom-field
    ''' statements. Returns the contact id on success. Returns 0 when the id is not found or any
    ''' step before the custom fields throws. datecreated is left untouched.
    ''' </summary>
    Public Function UpdateContact(ByVal intContactID As Integer, ByVal intCustomerID As Integer, ByVal intUserID As Integer, ByVal strTitle As String, ByVal strFirstName As String, ByVal strLastName As String, ByVal strPhone As String, ByVal strFax As String, ByVal strMobile As String, ByVal strEMail As String, ByVal strCompany As String, ByVal strAddress As String, ByVal strNotes As String, ByVal intIsActive As Integer, ByVal intIsOutlookImp As Integer, ByVal intDeleted As Integer, ByVal strCustomFieldsQuery As String, ByVal strzipcode As String, ByVal intAssignedTo As Integer, ByVal strState As String) As Integer Implements WelraNex.Contacts.UpdateContact
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Try
            ' Filtering by id gives at most one row, so the field assignments below apply to that
            ' row only.
            rs.Open("Select * From contacts Where id=" & intContactID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' An empty recordset has both BOF and EOF set. Either flag means no contact has this
            ' id, and nothing is written.
            If rs.BOF Or rs.EOF Then
                rs.Close()
                rs = Nothing
                Return 0
            End If

            rs.Fields("customerid").Value = intCustomerID
            rs.Fields("userid").Value = intUserID
            rs.Fields("contacttitle").Value = strTitle
            rs.Fields("FirstName").Value = strFirstName
            rs.Fields("LastName").Value = strLastName
            rs.Fields("phone").Value = strPhone
            rs.Fields("mobile").Value = strMobile
            rs.Fields("fax").Value = strFax
            rs.Fields("email").Value = strEMail
            rs.Fields("company").Value = strCompany
            rs.Fields("address").Value = strAddress
            rs.Fields("zipcode").Value = strzipcode
            rs.Fields("state").Value = strState
            rs.Fields("notes").Value = strNotes
            rs.Fields("isactive").Value = intIsActive
            rs.Fields("isoutlookimport").Value = intIsOutlookImp
            rs.Fields("deleted").Value = intDeleted
            rs.Fields("assignedto").Value = intAssignedTo
            ' The row is saved before the custom fields run. A failure in
            ' UpdateContactCustomFields therefore cannot undo the main update.
            rs.Update()
            rs.Close()
            rs = Nothing
            'update custom fields
            UpdateContactCustomFields(strCustomFieldsQuery)
            Return intContactID
        Catch ex As Exception
            AdminCustom.AddLog(0, "UpdateContact: " & ex.Message, 0, "")
            ' State is a bit mask, so adStateOpen is tested with And instead of equality.
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Deletion is soft: it only sets deleted=1, so rows stay in the table and in queries that do
    ''' not filter on deleted. When intContactID is 0, the comma-separated list is used instead.
    ''' Returns 1 on success and 0 if anything throws.
    ''' </summary>
    Public Function DeleteContact(ByVal intContactID As Integer, ByVal strContactListID As String) As Integer Implements WelraNex.Contacts.DeleteContact
        ServerConnection.CheckConnection()
        Try
            If intContactID = 0 Then
                Dim Separators As String = ","
                Dim Values As String = strContactListID
                ' Split keeps empty pieces. "12,,15" gives "12", "" and "15", and the empty piece
                ' is skipped below, so two rows are updated.
                Dim Val() As String = Split(Values, Separators)
                Dim FoundItems As Integer = Val.GetLength(0)
                Dim Cnt As Integer
                For Cnt = 0 To FoundItems - 1
                    ' This is a string comparison, true for any non-empty piece. Whitespace-only
                    ' or non-numeric pieces reach CInt, which throws. That jumps to the Catch and
                    ' returns 0, leaving earlier ids in the list already marked deleted.
                    If Val(Cnt) > "" Then
                        ServerConnection.cn.Execute("Update contacts Set deleted=1 Where id=" & CInt(Val(Cnt)))
                    End If
                Next

                ' Returns 1 even when the list was empty or held only separators and no row
                ' changed.
                Return 1
            End If
            ' An id that does not exist updates no rows but still returns 1.
            ServerConnection.cn.Execute("Update contacts Set deleted=1 Where id=" & intContactID)
            Return 1
        Catch ex As Exception
            AdminCustom.AddLog(0, "DeleteContact: " & ex.Message, 0, "")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns every column of one contact, including contacts marked deleted, in a table named
    ''' "contact". An unknown id yields an empty table.
    ''' </summary>
    Public Function GetContactForEdit(ByVal intContactID As Integer) As DataSet Implements WelraNex.Contacts.GetContactForEdit
        Dim da As New OleDbDataAdapter
        Dim ds As New DataSet
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Try
            ds.RemotingFormat = SerializationFormat.Binary
            rs = ServerConnection.cn.Execute("select * from contacts where id=" & intContactID)
            da.Fill(ds, rs, "contact")
            Return ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "GetContactForEdit: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function

    ''' <summary>
    ''' Runs the same query as GetContactForEdit. The only difference is the table name,
    ''' "contactpreview", which callers use to find the data.
    ''' </summary>
    Public Function GetContactPreview(ByVal intContactID As Integer) As DataSet Implements WelraNex.Contacts.GetContactPreview
        Dim da As New OleDbDataAdapter
        Dim ds As New DataSet
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Try
            ds.RemotingFormat = SerializationFormat.Binary
            rs = ServerConnection.cn.Execute("select * from contacts where id=" & intContactID)
            da.Fill(ds, rs, "contactpreview")

            Return ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "GetContactPreview: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function

    ''' <summary>
    ''' Unlike ListContacts, no Where clause is built here. The filter must supply its own, for
    ''' example "Where deleted=0 And isactive=1". An empty filter returns all contacts, deleted ones
    ''' included, sorted by first name.
    ''' </summary>
    Public Function ListContactsCombo(ByVal strFilter As String) As DataSet Implements WelraNex.Contacts.ListContactsCombo
        Dim da As New OleDbDataAdapter
        Dim ds As New DataSet
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Try
            ds.RemotingFormat = SerializationFormat.Binary
            rs = ServerConnection.cn.Execute("select id, firstname, lastname, isactive, deleted from contacts " & strFilter & " order by firstname")
            da.Fill(ds, rs, "contacts")
            Return ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListContactsCombo: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function

    ''' <summary>
    ''' The Where test on activities_linked.contactid discards the rows that the LEFT JOIN would
    ''' keep without a link. Only activities linked to this contact remain. The inner joins also
    ''' drop activities whose type or user row is missing. Results are sorted by due date.
    ''' </summary>
    Public Function ListActivitiesForContact(ByVal intContactID As Integer) As DataSet Implements WelraNex.Contacts.ListActivitiesForContact
        Dim da As New OleDbDataAdapter
        Dim ds As New DataSet
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Try
            ds.RemotingFormat = SerializationFormat.Binary
            rs = ServerConnection.cn.Execute("SELECT activities.id, activities.reference,activities.description, activities.datedue, activities.timedue, activities.duration, activities.isprivate, activities.completed, activities.deleted, activities.datecreated, activities_types.typename, users.usernames, activities_linked.leadid, activities_linked.oppertunityid, activities_linked.contactid, activities_linked.customerid FROM ((activities INNER JOIN activities_types ON activities.typeid = activities_types.id) INNER JOIN users ON activities.userid = users.id) LEFT JOIN activities_linked ON activities.id = activities_linked.activityid Where activities.deleted=0 And activities_linked.contactid=" & intContactID & " order by activities.datedue")
            da.Fill(ds, rs, "activities")
            Return ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListActivitiesForContact: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function

    ''' <summary>
    ''' Opportunities are reached through oppertunities_linked. Inner joins drop any opportunity
    ''' without a matching assigned user or status row. Deleted opportunities are excluded and the
    ''' result is sorted by the opportunity name column.
    ''' </summary>
    Public Function ListOppsForContact(ByVal intContactID As Integer) As DataSet Implements WelraNex.Contacts.ListOppsForContact
        Dim da As New OleDbDataAdapter
        Dim ds As New DataSet
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Try
            ds.RemotingFormat = SerializationFormat.Binary
            rs = ServerConnection.cn.Execute("SELECT oppertunities.*, oppertunities_status.statusname, users.usernames, contacts.id As contactid FROM (oppertunities_linked INNER JOIN contacts ON oppertunities_linked.contactid = contacts.id) INNER JOIN ((oppertunities INNER JOIN users ON oppertunities.assignedto = users.id) INNER JOIN oppertunities_status ON oppertunities.statusid = oppertunities_status.id) ON oppertunities_linked.oppertunityid = oppertunities.id Where oppertunities.deleted=0 And contacts.id=" & intContactID & " Order By name")
            da.Fill(ds, rs, "opps")
            Return ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListOppsForContact: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function

    ''' <summary>
    ''' As with activities, filtering on contacts_linked.contactid keeps only customers linked to
    ''' this contact. Deleted customers are excluded and the result is sorted by customer name.
    ''' </summary>
    Public Function ListAccountsForContact(ByVal intContactID As Integer) As DataSet Implements WelraNex.Contacts.ListAccountsForContact
        Dim da As New OleDbDataAdapter
        Dim ds As New DataSet
        Dim rs As New ADODB.Recordset
        ServerConnection.CheckConnection()
        Try
            ds.RemotingFormat = SerializationFormat.Binary
            rs = ServerConnection.cn.Execute("SELECT customers.id, customers.customernumber, customers.customername, customers.address, customers.shipment_address,  customers.town, customers.country, customers.phone, customers.mobile, customers.fax, customers.email, customers.business_area, customers.business_size, customers.datecreated, customers.isactive, customers.ispartner, contacts_linked.customerid, contacts_linked.contactid FROM customers LEFT OUTER JOIN contacts_linked ON customers.id = contacts_linked.customerid Where customers.deleted=0 And contacts_linked.contactid =" & intContactID & " Order By customername")
            da.Fill(ds, rs, "accounts")
            Return ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListAccountsForContact: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function

    'link contact
    Public Function LinkContact(ByVal intContactID As Integer, ByVal intAccountID As Integer) As Integer Implements WelraNex.Contacts.LinkContact
        ' Creates one contacts_linked row joining a contact to an account. Returns the new link
        ' id. Returns 0 when either id is 0, when the contact id is negative, when the pair is
        ' already linked, or on error.
        Dim rs As New ADODB.Recordset
        Dim sSQL As String = ""
        Dim strDateLinked As String
        Dim strLast As String
        ServerConnection.CheckConnection()
        ' Both guards run before the Try block, so a 0 id never reaches the database.
        If intAccountID = 0 Then
            Return 0
        End If
        If intContactID = 0 Then
            Return 0
        End If
        Try
            ' A negative contact id leaves sSQL empty, and the check below returns 0 for it.
            If intContactID > 0 Then
                'check for duplicate record
                sSQL = "Select * From contacts_linked Where contactid=" & intContactID & " And customerid = " & intAccountID
            End If
            If sSQL = "" Then
                Return 0
            End If
            rs.Open(sSQL, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' The empty branch is the case where no row exists for this pair, so execution falls
            ' through to the insert. Any matching row ends the method with 0, which keeps a pair
            ' from being linked twice.
            If rs.BOF Or rs.EOF Then
            
            Else
                'this means there are recrods that exist so exit
                rs.Close()
                Return 0
            End If
            rs.Close()

            'not exists so continue
            strDateLinked = Date.Now.Day & "/" & Date.Now.Month & "/" & Date.Now.Year
            ' This query is opened only to get an updatable cursor for AddNew. The row it inserts
            ' does not depend on which rows the query returns.
            rs.Open("Select * From contacts_linked where contactid=" & intContactID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rs.AddNew()
            'customerid
            rs.Fields("customerid").Value = intAccountID
            'contactid
            rs.Fields("contactid").Value = intContactID
            'datecreated
            rs.Fields("datecreated").Value = strDateLinked
            rs.Update()
            rs.Close()

            'get the last id
            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            ' As in AddContact, @@IDENTITY on the same connection returns the id of the link row
            ' just inserted. The String is converted implicitly to the Integer result.
            strLast = rs.Fields(0).Value
            rs = Nothing
            strDateLinked = Nothing
            Return strLast
        Catch ex As Exception
            AdminCustom.AddLog(0, "LinkContact: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            strDateLinked = Nothing
            Return 0
        End Try
    End Function

    'delete link contact
    Public Function DeleteContactLink(ByVal intContactID As Integer, ByVal intAccountID As Integer) As Integer Implements WelraNex.Contacts.DeleteContactLink
        ' Removes the contacts_linked rows for one contact and account pair. Both If blocks build
        ' the same statement, so the SQL runs when either id is greater than 0. Contact 7 with
        ' account 0 deletes rows where customerid=0. When both ids are 0 or less it returns 0
        ' without touching the table. Otherwise it returns 1 even if no row matched.
        Dim sSQL As String = ""
        ServerConnection.CheckConnection()
        Try
            If intAccountID > 0 Then
                sSQL = "Delete From contacts_linked Where contactid=" & intContactID & " And customerid =" & intAccountID
            End If

            If intContactID > 0 Then
                sSQL = "Delete From contacts_linked Where contactid=" & intContactID & " And customerid =" & intAccountID
            End If

            If sSQL = "" Then
                Return 0
            End If
            ServerConnection.cn.Execute(sSQL)
            Return 1
        Catch ex As Exception
            AdminCustom.AddLog(0, "DeleteContactLink: " & ex.Message, 0, "")
            Return 0
        End Try
    End Function

    'update custom fields for Contacts
    Public Function UpdateContactCustomFields(ByVal strUpdateQuery As String) As Integer Implements WelraNex.Contacts.UpdateContactCustomFields
        ' Runs a batch of semicolon-separated SQL statements in order. Returns 0 for an empty
        ' batch or on the first failing statement; statements that already ran stay applied.
        ' Returns 1 when all of them run.
        ServerConnection.CheckConnection()
        Dim rs As New ADODB.Recordset
        Dim FoundItems As Integer
        Dim Cnt As Integer
        Try
            If strUpdateQuery = "" Then
                Return 0
            End If
            ' The lookahead after the semicolon requires an even number of single quotes between
            ' it and the end of the text. That even count holds only outside a quoted value.
            Dim Separators As String = ";"
            Dim Values As String = strUpdateQuery
            ' Split only at the semicolons outside quoted values: a value may hold one
            Dim Val() As String = System.Text.RegularExpressions.Regex.Split(Values, Separators & "(?=(?:[^']*'[^']*')*[^']*$)")
            ' For example, "update t set a='x;y' where id=1;update t set b=2" splits into two
            ' statements. The semicolon inside 'x;y' is followed by an odd number of quotes, so it
            ' is not a split point.
            FoundItems = Val.GetLength(0)
            For Cnt = 0 To FoundItems - 1
                ' A trailing semicolon leaves an empty last piece, which is skipped here.
                If Val(Cnt) > "" Then
                    rs = ServerConnection.cn.Execute(Val(Cnt))
                End If
            Next
            Return 1
        Catch ex As Exception
            AdminCustom.AddLog(0, "UpdateContactCustomFields: " & ex.Message, 0, "")
            rs = Nothing
            Return 0
        End Try
    End Function

    'link supportcaase to the contact
    Public Function LinkSupportCaseContact(ByVal intContactID As Integer, ByVal intCaseID As Integer) As Integer
        ' Same pattern as LinkContact, but writes a supportcases_linked row joining a contact to a
        ' support case. Returns the new link id. Returns 0 for a zero id, a negative contact id,
        ' an existing pair or an error. It has no Implements clause; within this class AddContact
        ' calls it.
        Dim rs As New ADODB.Recordset
        Dim sSQL As String = ""
        Dim strDateLinked As String
        Dim strLast As String
        ServerConnection.CheckConnection()
        If intCaseID = 0 Then
            Return 0
        End If

        If intContactID = 0 Then
            Return 0
        End If
        Try
            ' A negative contact id leaves sSQL empty and is rejected just below.
            If intContactID > 0 Then
                'check for duplicate record
                sSQL = "Select * From supportcases_linked Where contactid=" & intContactID & " And caseid=" & intCaseID
            End If
            If sSQL = "" Then
                Return 0
            End If
            rs.Open(sSQL, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' An empty result means the pair is not linked yet, so the code continues to the
            ' insert. Otherwise it returns 0 to avoid a second identical link.
            If rs.BOF Or rs.EOF Then
            Else
                'this means there are recrods that exist so exit
                rs.Close()
                Return 0
            End If
            rs.Close()

            'not exists so continue
            strDateLinked = Date.Now.Day & "/" & Date.Now.Month & "/" & Date.Now.Year
            ' Opened only to get an updatable cursor; the new row's values come from the
            ' assignments below.
            rs.Open("Select * From supportcases_linked where contactid=" & intContactID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rs.AddNew()
            'caseid
            rs.Fields("caseid").Value = intCaseID
            'contactid
            rs.Fields("contactid").Value = intContactID
            'datecreated
            rs.Fields("datecreated").Value = strDateLinked
            rs.Update()
            rs.Close()

            'get the last id
            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            ' @@IDENTITY on the same connection gives the id of the case link just inserted.
            strLast = rs.Fields(0).Value
            rs = Nothing
            strDateLinked = Nothing
            Return strLast
        Catch ex As Exception
            AdminCustom.AddLog(0, "LinkSupportCaseContact: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            strDateLinked = Nothing
            Return 0
        End Try
    End Function

    'check for contacts duplicate data function
    Public Function CheckContactsDuplicateData(ByVal strFirstName As String, ByVal strLastName As String, ByVal strEMail As String, ByVal strAddress As String, ByVal strPhone As String, ByVal strFax As String, ByVal strMobile As String, ByVal strCompany As String) As String Implements WelraNex.Contacts.CheckContactsDuplicateData
        'function will check for duplicate data in contacts
        Dim rs As New ADODB.Recordset
        ' Checks each field turned on in dupfields_check for the contacts table against
        ' non-deleted contacts. The labels of fields that already hold the given value are
        ' appended, each followed by "; ". An email and phone match gives "E-Mail Field; Phone
        ' Field; ", in the order the config rows are read. Returns an empty string when nothing
        ' matches, no check is enabled, or an error occurs.
        Dim rsTemp As New ADODB.Recordset
        Dim strResult As String = ""
        ServerConnection.CheckConnection()
        Try

            'get the data for the check in function
            rs = ServerConnection.cn.Execute("Select * From dupfields_check where tablename='contacts' and ischeck=1")
            ' With no enabled check rows, nothing is compared and the result is empty.
            If rs.BOF Or rs.EOF Then
                rs.Close()
                rs = Nothing
                Return ""
            End If
            Do While Not rs.EOF

                'first check for firstname, lastname combination for contacts table
                If rs.Fields("fieldname").Value = "contacts.contacts" Then
                    If strLastName > "" And strFirstName > "" Then
                        ' Doubling single quotes keeps a name with an apostrophe inside the string
                        ' literal. No wildcards are added, so LIKE matches the whole value unless
                        ' the input itself contains % or _.
                        rsTemp = ServerConnection.cn.Execute("select * from contacts where contacts.lastname LIKE '" & Replace(strLastName, "'", "''") & "' And contacts.firstname LIKE '" & Replace(strFirstName, "'", "''") & "' And contacts.deleted=0")
                        If Not (rsTemp.BOF Or rsTemp.EOF) Then
                            strResult = strResult & "First Name and Last Name Combination; "
                        End If
                    End If
                End If

                'second check for firstname for contacts table
                If rs.Fields("fieldname").Value = "contacts.firstname" Then
                    If strFirstName > "" Then
                        rsTemp = ServerConnection.cn.Execute("select * from contacts where contacts.firstname LIKE '" & Replace(strFirstName, "'", "''") & "' And contacts.deleted=0")
                        If Not (rsTemp.BOF Or rsTemp.EOF) Then
                            strResult = strResult & "First Name Field; "
                        End If
                    End If
                End If

                'third check for lastname for contacts table
                If rs.Fields("fieldname").Value = "contacts.lastname" Then
                    If strLastName > "" Then
                        rsTemp = ServerConnection.cn.Execute("select * from contacts where contacts.lastname LIKE '" & Replace(strLastName, "'", "''") & "' And contacts.deleted=0")
                        If Not (rsTemp.BOF Or rsTemp.EOF) Then
                            strResult = strResult & "Last Name Field; "
                        End If
                    End If
                End If

                'fourth check for email for contacts table
                If rs.Fields("fieldname").Value = "contacts.email" Then
                    If strEMail > "" Then
                        rsTemp = ServerConnection.cn.Execute("select * from contacts where contacts.email LIKE '" & Replace(strEMail, "'", "''") & "' And contacts.deleted=0")
                        If Not (rsTemp.BOF Or rsTemp.EOF) Then
                            strResult = strResult & "E-Mail Field; "
                        End If
                    End If
                End If

                'fifth check for address for contacts table
                If rs.Fields("fieldname").Value = "contacts.address" Then
                    If strAddress > "" Then
                        rsTemp = ServerConnection.cn.Execute("select * from contacts where contacts.address LIKE '" & Replace(strAddress, "'", "''") & "' And contacts.deleted=0")
                        If Not (rsTemp.BOF Or rsTemp.EOF) Then
                            strResult = strResult & "Address Field; "
                        End If
                    End If
                End If

                'sixth check for phone for contacts table
                If rs.Fields("fieldname").Value = "contacts.phone" Then
                    If strPhone > "" Then
                        rsTemp = ServerConnection.cn.Execute("select * from contacts where contacts.phone LIKE '" & Replace(strPhone, "'", "''") & "' And contacts.deleted=0")
                        If Not (rsTemp.BOF Or rsTemp.EOF) Then
                            strResult = strResult & "Phone Field; "
                        End If
                    End If
                End If

                'sevens check for fax for the contacts table
                If rs.Fields("fieldname").Value = "contacts.fax" Then
                    If strFax > "" Then
                        rsTemp = ServerConnection.cn.Execute("select * from contacts where contacts.fax LIKE '" & Replace(strFax, "'", "''") & "' And contacts.deleted=0")
                        If Not (rsTemp.BOF Or rsTemp.EOF) Then
                            strResult = strResult & "Fax Field; "
                        End If
                    End If
                End If

                'eighth check for mobile for the contacts table
                If rs.Fields("fieldname").Value = "contacts.mobile" Then
                    If strMobile > "" Then
                        rsTemp = ServerConnection.cn.Execute("select * from contacts where contacts.mobile LIKE '" & Replace(strMobile, "'", "''") & "' And contacts.deleted=0")
                        If Not (rsTemp.BOF Or rsTemp.EOF) Then
                            strResult = strResult & "Mobile Field; "
                        End If
                    End If
                End If

                'ninth check for company for the contacts table
                If rs.Fields("fieldname").Value = "contacts.company" Then
                    ' Unlike the other checks, this one skips an empty company and also a single
                    ' space. Two or more spaces still compare greater than " " and are checked.
                    If strCompany > " " Then
                        rsTemp = ServerConnection.cn.Execute("select * from contacts where contacts.company LIKE '" & Replace(strCompany, "'", "''") & "' And contacts.deleted=0")
                        If Not (rsTemp.BOF Or rsTemp.EOF) Then
                            strResult = strResult & "Account Field; "
                        End If
                    End If
                End If

                'now next record
                If rsTemp.State <> ObjectStateEnum.adStateClosed Then rsTemp.Close()
                rs.MoveNext()
            Loop
            ' Closes the result of a check that may still be open after the last pass.
            If rsTemp.State <> ObjectStateEnum.adStateClosed Then rsTemp.Close()
            rsTemp = Nothing
            rs.Close()
            rs = Nothing
            If strResult > "" Then
                Return strResult
            Else
                'return nothing there is no duplication
                Return ""
            End If
        Catch ex As Exception
            AdminCustom.AddLog(0, "CheckContactsDuplicateData: " & ex.Message, 0, "")
            rs = Nothing
            rsTemp = Nothing
            ' An error returns the same empty string as "no duplicates", so callers cannot tell
            ' the two apart.
            Return ""
        End Try
    End Function

    'search for contact id
    Public Function SearchForContactID(ByVal strEMail As String) As String Implements WelraNex.Contacts.SearchForContactID
        ' Finds a contact whose email contains the given text anywhere. Returns "id:firstname
        ' lastname" for the first row the query yields, for example "42:" followed by the first
        ' name, a space and the last name. Returns "0:" when no contact matches and an empty
        ' string on error.
        Dim rs As New ADODB.Recordset
        Dim intContactID As Integer
        Dim strContactName As String
        ServerConnection.CheckConnection()
        Try
            ' Quotes in the search text are doubled, and % wildcards on both sides turn this into
            ' a substring match. A short input can match several contacts, but only the first row
            ' is used. An empty input matches any non-null email.
            rs = ServerConnection.cn.Execute("select * from contacts Where contacts.email LIKE '%" & Replace(strEMail, "'", "''") & "%' And contacts.deleted=0")
            If rs.BOF Or rs.EOF Then
                intContactID = 0
                strContactName = ""
            Else
                intContactID = rs.Fields("id").Value
                ' The name pieces are joined with &, which treats a Null field as an empty string.
                ' A contact with no last name still yields "first " with a trailing space.
                strContactName = rs.Fields("firstname").Value & " " & rs.Fields("lastname").Value
            End If

            rs.Close()
            rs = Nothing
            ' The colon separates the id from the name. Callers split on the first colon to get
            ' the id back.
            Return intContactID & ":" & strContactName
        Catch ex As Exception
            AdminCustom.AddLog(0, "SearchForContactID: " & ex.Message, 0, "")
            rs = Nothing
            Return ""
        End Try
    End Function

End Class
