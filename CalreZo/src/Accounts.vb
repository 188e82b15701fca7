Imports WelraNex
Imports ADODB
Imports System.Data.OleDb

''' <summary>
''' Remotable service class (MarshalByRefObject) that implements WelraNex.Accounts over an ADODB
''' connection. Every public method calls ServerConnection.CheckConnection before entering its Try
''' block, so a failure there reaches the caller rather than the method's own handler. Errors inside
''' the Try are logged through AdminCustom.AddLog and turned into a fallback result: the DataSet as
''' filled so far, 0, or an empty string. Accounts and account products are soft-deleted by setting
''' their deleted column to 1, and most listings filter on deleted=0.
''' </summary>
Public Class Accounts
    Inherits MarshalByRefObject
    Implements WelraNex.Accounts

    ''' <summary>
    ''' Declared Private, so callers can reach this event only through the WelraNex.Accounts
    ''' interface.
    ''' </summary>
    Private Event LibCalled As WelraNex.Accounts.LibAccountsCalledEventHandler Implements WelraNex.Accounts.LibAccountsCalled

    Private ServerConnection As New Common
    ''' <summary>
    ''' Used here only for error logging. Each call passes 0, the method name plus the exception
    ''' message, 0, and an empty string.
    ''' </summary>
    Private AdminCustom As New AdminCustom

    ''' <summary>
    ''' Returns non-deleted accounts with their category name in a table named "accounts". The LEFT
    ''' OUTER JOIN keeps accounts whose catid has no customers_cat row; their catname is null.
    ''' strFilter is appended verbatim after "WHERE customers.deleted=0", so it must start with a
    ''' connector or clause. For example, " AND customers.isactive=1 ORDER BY
    ''' customers.customername" is appended straight after that condition.
    ''' </summary>
    Public Function ListAccounts(ByVal strFilter As String) As Data.DataSet Implements WelraNex.Accounts.ListAccounts
        Dim adp As OleDbDataAdapter
        adp = New OleDbDataAdapter

        Dim dts As New DataSet
        Dim rs As New Recordset
        Dim strSQL As String
        ServerConnection.CheckConnection()

        Try
            ' Binary remoting format makes the DataSet serialize in binary form when it is
            ' returned across the remoting boundary.
            dts.RemotingFormat = SerializationFormat.Binary

            strSQL = "SELECT customers.id, customers.catid, " & _
                 "customers.customernumber, customers.customername, customers.address, customers.shipment_address, customers.town, customers.country, " & _
                   "customers.state, customers.zipcode, customers.phone, customers.mobile, " & _
                 "customers.fax, customers.email, customers.business_area, customers.business_size, " & _
                 "customers.datecreated, customers.isactive,  " & _
                 "customers.ispartner, customers_cat.catname, customers.assignedto " & _
                 "FROM customers LEFT OUTER JOIN customers_cat ON customers.catid = customers_cat.id " & _
                 "WHERE customers.deleted=0 " & strFilter

            ' Execute returns a read-only forward recordset. It is used only as the source for the
            ' adapter fill below.
            rs = ServerConnection.cn.Execute(strSQL)

            ' This OleDbDataAdapter.Fill overload copies the rows of an ADO Recordset into a
            ' DataTable with the given name, creating the table if the DataSet lacks it.
            adp.Fill(dts, rs, "accounts")

            'Return the results
            Return dts
        Catch ex As Exception
            'Report Error
            AdminCustom.AddLog(0, "ListAccounts: " & ex.Message, 0, "")

            ' On failure the DataSet is still returned, empty or partly filled. The caller
            ' therefore cannot tell an error from an empty result except through the log.
            If rs IsNot Nothing AndAlso rs.State <> ObjectStateEnum.adStateClosed Then rs.Close()
            rs = Nothing

            'Return the results
            Return dts

        End Try

    End Function
    ''' <summary>
    ''' Inserts one customers row from the arguments, stamps it with today's date, and reads its new
    ''' identity. It then links it to a contact and a support case when those ids are non-zero, and
    ''' returns the new id. It returns 0 if the insert or the id lookup throws. The String id is
    ''' converted implicitly to the Integer return value.
    ''' </summary>
    Public Function AddAccount(ByVal strCustomerNo As String, ByVal intCatID As Integer, ByVal strCustomerName As String, ByVal strAddress As String, _
                         ByVal strShipAddress As String, _
                         ByVal strTown As String, ByVal strCountry As String, ByVal strPhone As String, _
                         ByVal strFax As String, ByVal strMobile As String, ByVal strEMail As String, ByVal strBussArea As String, _
                         ByVal intBussSize As Integer, ByVal intIsActive As Integer, ByVal intIsPartner As Integer, _
                         ByVal intIsOutlookImp As Integer, ByVal intDeleted As Integer, ByVal intLinkContactID As Integer, _
                         ByVal strzipcode As String, ByVal strShipzipcode As String, ByVal intLinkCaseID As Integer, _
                         ByVal intAssignedTo As Integer, ByVal strState As String, ByVal strShipState As String) As Integer _
                         Implements WelraNex.Accounts.AddAccount
        Dim strSQL As String
        Dim rs As New Recordset
        Dim strDateCreated As String
        Dim strLastID As String
        ServerConnection.CheckConnection()

        Try

            ' The date is stored as text in day/month/year order without zero padding. For
            ' example, day 5 of month 3 gives "5/3/" followed by the four-digit year.
            strDateCreated = DateTime.Now.Day & "/" & DateTime.Now.Month & "/" & DateTime.Now.Year

            ' The recordset is opened only to get an updatable dynamic cursor for AddNew. The
            ' deleted filter limits which existing rows are fetched and has no effect on the row
            ' being inserted.
            rs.Open("Select * From customers Where deleted=" & intDeleted, ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            rs.AddNew()
            rs.Fields("customernumber").Value = strCustomerNo
            rs.Fields("catid").Value = intCatID
            rs.Fields("customername").Value = strCustomerName
            rs.Fields("address").Value = strAddress
            rs.Fields("zipcode").Value = strzipcode
            rs.Fields("state").Value = strState
            rs.Fields("shipment_address").Value = strShipAddress
            rs.Fields("shipment_zipcode").Value = strShipzipcode
            rs.Fields("shipment_state").Value = strShipState
            rs.Fields("town").Value = strTown
            rs.Fields("country").Value = strCountry
            rs.Fields("phone").Value = strPhone
            rs.Fields("mobile").Value = strMobile
            rs.Fields("fax").Value = strFax
            rs.Fields("email").Value = strEMail
            rs.Fields("business_area").Value = strBussArea
            rs.Fields("business_size").Value = intBussSize
            rs.Fields("isactive").Value = intIsActive
            rs.Fields("ispartner").Value = intIsPartner
            rs.Fields("isoutlookimport").Value = intIsOutlookImp
            rs.Fields("deleted").Value = intDeleted
            rs.Fields("datecreated").Value = strDateCreated
            rs.Fields("assignedto").Value = intAssignedTo
            ' Update writes the new row. The recordset is then closed, so the following Execute
            ' replaces it with a fresh recordset.
            rs.Update()
            rs.Close()

            'Get Added ID
            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            ' @@IDENTITY holds the last identity generated on this connection. It must be read
            ' before the two link calls below, because each of them may insert a row of its own
            ' and change it.
            strLastID = CType(rs.Fields(0).Value, String)
            rs = Nothing
            strDateCreated = Nothing


            ' Both link helpers return 0 without writing when given a 0 id, and their return
            ' values are ignored here. Their exceptions are caught and logged inside them, so a
            ' failed link still leaves AddAccount returning the new account id.
            LinkAccountContact(intLinkContactID, strLastID)
            LinkAccountSupportCase(intLinkCaseID, strLastID)

            'Return the results
            Return strLastID

        Catch ex As Exception
            'Report Error
            AdminCustom.AddLog(0, "AddAccount: " & ex.Message, 0, "")

            ' The recordset may have been replaced by the @@IDENTITY result or set to Nothing, so
            ' it is checked before closing.
            If rs IsNot Nothing AndAlso rs.State <> ObjectStateEnum.adStateClosed Then rs.Close()
            rs = Nothing
            strDateCreated = Nothing


            'Return the results
            Return 0

        End Try

    End Function
    ''' <summary>
    ''' Adds a contacts_linked row tying a contact to an account unless that pair already exists. It
    ''' returns the new link id. It returns 0 when either id is 0, when the contact id is negative,
    ''' when the pair is already linked, or when an error occurs.
    ''' </summary>
    Private Function LinkAccountContact(ByVal intContactID As Integer, ByVal intAccountID As Integer) As Integer
        Dim strSQL As String
        Dim rs As New Recordset
        Dim strDateCreated As String
        Dim strLastID As String
        strSQL = ""
        ServerConnection.CheckConnection()

        ' These guards run before the Try block, so a 0 id returns at once without touching the
        ' database.
        If intAccountID = 0 Then
            Return 0
        End If

        If intContactID = 0 Then
            Return 0
        End If

        Try

            ' Only a positive contact id builds the lookup. A negative id leaves strSQL empty, so
            ' the check below returns 0.
            If intContactID > 0 Then
                strSQL = "Select * From contacts_linked Where contactid=" & intContactID & " And customerid = " & intAccountID
            End If


            If strSQL = "" Then
                Return 0
            End If


            rs.Open(strSQL, ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            ' A result that is neither BOF nor EOF holds at least one row, meaning the pair is
            ' already linked. Returning here keeps duplicate link rows out.
            If Not (rs.BOF Or rs.EOF) Then
                rs.Close()
                Return 0
            End If

            rs.Close()

            strDateCreated = DateTime.Now.Day & "/" & DateTime.Now.Month & "/" & DateTime.Now.Year

            ' Reopened with a contactid filter only to get an updatable cursor for AddNew. The new
            ' row gets both ids set explicitly.
            rs.Open("Select * From contacts_linked where contactid=" & intContactID, ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rs.AddNew()
            rs.Fields("customerid").Value = intAccountID
            rs.Fields("contactid").Value = intContactID
            rs.Fields("datecreated").Value = strDateCreated
            rs.Update()
            rs.Close()

            'Get Added ID
            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            ' The identity of the link row just inserted. The String is converted implicitly to
            ' the Integer return value.
            strLastID = CType(rs.Fields(0).Value, String)
            rs = Nothing
            strDateCreated = Nothing


            'Return the results
            Return strLastID

        Catch ex As Exception
            'Report Error
            AdminCustom.AddLog(0, "LinkAccountContact: " & ex.Message, 0, "")

            ' ANDing the state with adStateOpen closes the recordset whenever the open bit is set,
            ' even if other state bits are set too.
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            strDateCreated = Nothing


            'Return the results
            Return 0

        End Try

    End Function
    ''' <summary>
    ''' Same pattern as LinkAccountContact, applied to supportcases_linked and caseid. It returns
    ''' the new link id, or 0 for a 0 or negative case id, a 0 account id, an existing pair, or an
    ''' error.
    ''' </summary>
    Private Function LinkAccountSupportCase(ByVal intCaseID As Integer, ByVal intAccountID As Integer) As Integer
        Dim strSQL As String
        Dim rs As New Recordset
        Dim strDateCreated As String
        Dim strLastID As String
        strSQL = ""
        ServerConnection.CheckConnection()

        If intAccountID = 0 Then
            Return 0
        End If

        If intCaseID = 0 Then
            Return 0
        End If

        Try

            If intCaseID > 0 Then
                strSQL = "Select * From supportcases_linked Where caseid=" & intCaseID & " And customerid = " & intAccountID
            End If

            If strSQL = "" Then
                Return 0
            End If

            rs.Open(strSQL, ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            ' An existing case–account pair ends the call with 0, so the same case is not linked
            ' twice to one account.
            If Not (rs.BOF Or rs.EOF) Then
                rs.Close()
                Return 0
            End If

            rs.Close()

            strDateCreated = DateTime.Now.Day & "/" & DateTime.Now.Month & "/" & DateTime.Now.Year

            ' The caseid filter only limits the rows fetched for the updatable cursor. AddNew
            ' appends the new link regardless.
            rs.Open("Select * From supportcases_linked where caseid=" & intCaseID, ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rs.AddNew()
            rs.Fields("customerid").Value = intAccountID
            rs.Fields("caseid").Value = intCaseID
            rs.Fields("datecreated").Value = strDateCreated
            rs.Update()
            rs.Close()

            'Get Added ID
            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            strLastID = CType(rs.Fields(0).Value, String)
            rs = Nothing
            strDateCreated = Nothing


            'Return the results
            Return strLastID

        Catch ex As Exception
            'Report Error
            AdminCustom.AddLog(0, "LinkAccountSupportCase: " & ex.Message, 0, "")

            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            strDateCreated = Nothing


            'Return the results
            Return 0

        End Try

    End Function
    ''' <summary>
    ''' Overwrites every editable column of the customers row with id intAccountID. datecreated is
    ''' left as stored. It then runs strCustomFieldsQuery through UpdateAccountsCustomFields and
    ''' returns the account id. It returns 0 when the id matches no row or when an error occurs.
    ''' </summary>
    Public Function UpdateAccount(ByVal intAccountID As Integer, ByVal strCustomerNo As String, ByVal intCatID As Integer, _
                         ByVal strCustomerName As String, ByVal strAddress As String, _
                            ByVal strShipAddress As String, _
                         ByVal strTown As String, ByVal strCountry As String, ByVal strPhone As String, _
                         ByVal strFax As String, ByVal strMobile As String, ByVal strEMail As String, ByVal strBussArea As String, _
                         ByVal intBussSize As Integer, ByVal intIsActive As Integer, ByVal intIsPartner As Integer, _
                         ByVal intIsOutlookImp As Integer, ByVal intDeleted As Integer, ByVal strCustomFieldsQuery As String, _
                         ByVal strzipcode As String, ByVal strShipzipcode As String, ByVal intAssignedTo As Integer, _
                         ByVal strState As String, ByVal strShipState As String) As Integer _
                         Implements WelraNex.Accounts.UpdateAccount
        Dim rs As New Recordset
        ServerConnection.CheckConnection()

        Try
            rs.Open("Select * From customers Where id=" & intAccountID, ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            ' A missing id returns 0, the same value as an error, so callers see both as "not
            ' updated".
            If rs.BOF = True Or rs.EOF = True Then
                rs.Close()
                rs = Nothing

                'Return the results
                Return 0
            End If

            rs.Fields("customernumber").Value = strCustomerNo
            rs.Fields("catid").Value = intCatID
            rs.Fields("customerName").Value = strCustomerName
            rs.Fields("address").Value = strAddress
            rs.Fields("zipcode").Value = strzipcode
            rs.Fields("state").Value = strState
            rs.Fields("shipment_address").Value = strShipAddress
            rs.Fields("shipment_zipcode").Value = strShipzipcode
            rs.Fields("shipment_state").Value = strShipState
            rs.Fields("town").Value = strTown
            rs.Fields("country").Value = strCountry
            rs.Fields("phone").Value = strPhone
            rs.Fields("mobile").Value = strMobile
            rs.Fields("fax").Value = strFax
            rs.Fields("email").Value = strEMail
            rs.Fields("business_area").Value = strBussArea
            rs.Fields("business_size").Value = intBussSize
            rs.Fields("isactive").Value = intIsActive
            rs.Fields("ispartner").Value = intIsPartner
            rs.Fields("isoutlookimport").Value = intIsOutlookImp
            rs.Fields("deleted").Value = intDeleted
            rs.Fields("assignedto").Value = intAssignedTo
            ' The customers row is committed here, before the custom-field statements run. A
            ' failure in those statements does not undo this update.
            rs.Update()
            rs.Close()
            rs = Nothing

            ' The return value is ignored. UpdateAccountsCustomFields logs its own errors and
            ' returns 0 for an empty query, so UpdateAccount still returns the id in those cases.
            UpdateAccountsCustomFields(strCustomFieldsQuery)

            'Return the results
            Return intAccountID

        Catch ex As Exception
            'Report Error
            AdminCustom.AddLog(0, "UpdateAccount: " & ex.Message, 0, "")

            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing


            'Return the results
            Return 0

        End Try

    End Function
    ''' <summary>
    ''' Soft-deletes accounts by setting deleted=1. A non-zero intAccountID deletes that one id and
    ''' ignores the list. An intAccountID of 0 treats strAccountListID as comma-separated ids. It
    ''' returns 1 on completion and 0 if an exception is caught.
    ''' </summary>
    Public Function DeleteAccount(ByVal intAccountID As Integer, ByVal strAccountListID As String) As Integer Implements WelraNex.Accounts.DeleteAccount
        ServerConnection.CheckConnection()

        Try

            Dim x As Integer
            Dim Acc() As String

            If intAccountID = 0 Then
                'DO for delete select
                Acc = Split(strAccountListID, ",")
                x = Acc.GetLength(0)

                For i = 0 To x - 1
                    If Acc(i) > "" Then
                        ' Each id is a separate statement with no transaction. If CInt throws on a
                        ' non-numeric entry, the ids before it stay deleted while the method
                        ' returns 0.
                        ServerConnection.cn.Execute("Update customers Set deleted=1 " & _
                                 "Where id=" & CInt(Acc(i)))
                    End If
                Next

                DeleteAccount = 1

                'Return the results
                Return 1

            End If

            ' Single-id mode. The affected row count is not read, so an id that matches no row
            ' still returns 1.
            ServerConnection.cn.Execute("Update customers Set deleted=1 " & _
                                      "Where id=" & intAccountID)

            DeleteAccount = 1

            'Return the results
            Return 1


        Catch ex As Exception
            'Report Error
            AdminCustom.AddLog(0, "DeleteAccount: " & ex.Message, 0, "")

            DeleteAccount = 0

            'Return the results
            Return 0


        End Try

    End Function
    ''' <summary>
    ''' Returns every column of one customers row as table "account", whatever its deleted flag. An
    ''' unknown id yields a DataSet whose table has no rows.
    ''' </summary>
    Public Function GetAccountForEdit(ByVal intAccountID As Integer) As Data.DataSet Implements WelraNex.Accounts.GetAccountForEdit
        Dim adp As OleDbDataAdapter
        adp = New OleDbDataAdapter

        Dim dts As New DataSet
        Dim rs As New Recordset
        Dim strSQL As String
        ServerConnection.CheckConnection()

        Try
            dts.RemotingFormat = SerializationFormat.Binary

            strSQL = "select * from customers where id=" & intAccountID

            rs = ServerConnection.cn.Execute(strSQL)

            adp.Fill(dts, rs, "account")

            'Return the results
            Return dts
        Catch ex As Exception
            'Report Error
            AdminCustom.AddLog(0, "GetAccountForEdit: " & ex.Message, 0, "")

            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing


            'Return the results
            Return dts

        End Try

    End Function
    ''' <summary>
    ''' Runs the same query as GetAccountForEdit. The only difference is the table name,
    ''' "accountpreview", which the caller uses to find the rows.
    ''' </summary>
    Public Function GetAccountPreview(ByVal intAccountID As Integer) As Data.DataSet Implements WelraNex.Accounts.GetAccountPreview
        Dim adp As OleDbDataAdapter
        adp = New OleDbDataAdapter

        Dim dts As New DataSet
        Dim rs As New Recordset
        Dim strSQL As String
        ServerConnection.CheckConnection()

        Try

            dts.RemotingFormat = SerializationFormat.Binary

            strSQL = "select * from customers where id=" & intAccountID

            rs = ServerConnection.cn.Execute(strSQL)

            adp.Fill(dts, rs, "accountpreview")

            'Return the results
            Return dts

        Catch ex As Exception
            'Report Error
            AdminCustom.AddLog(0, "GetAccountPreview: " & ex.Message, 0, "")

            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing


            'Return the results
            Return dts

        End Try

    End Function
    ''' <summary>
    ''' Returns id, name and the status flags for a drop-down list, sorted by customername.
    ''' strFilter sits between "from customers" and "order by", so it must supply its own WHERE. An
    ''' empty filter lists deleted accounts too, and the caller sees the deleted column to tell them
    ''' apart.
    ''' </summary>
    Public Function ListAccountsCombo(ByVal strFilter As String) As Data.DataSet Implements WelraNex.Accounts.ListAccountsCombo
        Dim adp As OleDbDataAdapter
        adp = New OleDbDataAdapter

        Dim dts As New DataSet
        Dim rs As New Recordset
        Dim strSQL As String
        ServerConnection.CheckConnection()


        Try

            dts.RemotingFormat = SerializationFormat.Binary

            strSQL = "select id, customername, isactive, deleted from customers " & strFilter & " order by customername"
            rs = ServerConnection.cn.Execute(strSQL)

            adp.Fill(dts, rs, "accounts")

            'Return the results
            Return dts

        Catch ex As Exception
            'Report Error
            AdminCustom.AddLog(0, "ListAccountsCombo: " & ex.Message, 0, "")

            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing


            'Return the results
            Return dts

        End Try
    End Function
    ''' <summary>
    ''' strFilter is not used. The query always returns every customers_cat row, ordered by
    ''' ordervalue, as table "accountscat".
    ''' </summary>
    Public Function ListAccountsCategories(ByVal strFilter As String) As Data.DataSet Implements WelraNex.Accounts.ListAccountsCategories
        Dim adp As OleDbDataAdapter
        adp = New OleDbDataAdapter

        Dim dts As New DataSet
        Dim rs As New Recordset
        Dim strSQL As String
        ServerConnection.CheckConnection()
        Try

            dts.RemotingFormat = SerializationFormat.Binary

            strSQL = "select id, catname, ordervalue from customers_cat order by ordervalue"

            rs = ServerConnection.cn.Execute(strSQL)

            adp.Fill(dts, rs, "accountscat")

            'Return the results
            Return dts

        Catch ex As Exception
            'Report Error
            AdminCustom.AddLog(0, "ListAccountsCategories: " & ex.Message, 0, "")

            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing


            'Return the results
            Return dts

        End Try
    End Function
    ''' <summary>
    ''' Lists non-deleted activities linked to one account, sorted by due date, as table
    ''' "activities". The inner joins leave out activities whose type or user row is missing.
    ''' Because the WHERE tests activities_linked.customerid, only activities that have a link row
    ''' for this account are returned, and an activity linked twice to it appears twice.
    ''' </summary>
    Public Function ListActivitiesForAccount(ByVal intAccountID As Integer) As Data.DataSet Implements WelraNex.Accounts.ListActivitiesForAccount
        Dim adp As OleDbDataAdapter
        adp = New OleDbDataAdapter

        Dim dts As New DataSet
        Dim rs As New Recordset
        Dim strSQL As String
        ServerConnection.CheckConnection()

        Try

            dts.RemotingFormat = SerializationFormat.Binary

            strSQL = "SELECT activities.id, activities.reference,activities.description, " & _
                    "activities.datedue, activities.timedue, activities.duration, activities.isprivate, " & _
                    "activities.completed, activities.deleted, activities.datecreated, " & _
                    "activities_types.typename, users.usernames, activities_linked.leadid, activities_linked.oppertunityid, " & _
                    "activities_linked.contactid, activities_linked.customerid " & _
                    "FROM ((activities INNER JOIN activities_types ON activities.typeid = activities_types.id) " & _
                    "INNER JOIN users ON activities.userid = users.id) " & _
                    "LEFT JOIN activities_linked ON activities.id = activities_linked.activityid " & _
                    "Where activities.deleted=0 And activities_linked.customerid=" & intAccountID & " order by activities.datedue"

            rs = ServerConnection.cn.Execute(strSQL)

            adp.Fill(dts, rs, "activities")

            'Return the results
            Return dts

        Catch ex As Exception
            'Report Error
            AdminCustom.AddLog(0, "ListActivitiesForAccount: " & ex.Message, 0, "")

            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing


            'Return the results
            Return dts

        End Try
    End Function
    ''' <summary>
    ''' Lists non-deleted opportunities linked to the account, with status name and the assigned
    ''' user's name, as table "opps". Opportunities lacking a matching user or status row are
    ''' dropped by the inner joins. The WHERE on oppertunities_linked.customerid keeps only linked
    ''' rows.
    ''' </summary>
    Public Function ListOppsForAccount(ByVal intAccountID As Integer) As Data.DataSet Implements WelraNex.Accounts.ListOppsForAccount
        Dim adp As OleDbDataAdapter
        adp = New OleDbDataAdapter

        Dim dts As New DataSet
        Dim rs As New Recordset
        Dim strSQL As String
        ServerConnection.CheckConnection()

        Try

            dts.RemotingFormat = SerializationFormat.Binary

            strSQL = "SELECT oppertunities.*, oppertunities_status.statusname, users.usernames, oppertunities_linked.customerid " & _
                    "FROM (((oppertunities INNER JOIN users ON oppertunities.assignedto = users.id) " & _
                    "INNER JOIN oppertunities_status ON oppertunities.statusid = oppertunities_status.id) " & _
                    "LEFT OUTER JOIN oppertunities_linked ON oppertunities.id = oppertunities_linked.oppertunityid) " & _
                    "Where oppertunities.deleted=0 And oppertunities_linked.customerid=" & intAccountID & " Order By name"

            rs = ServerConnection.cn.Execute(strSQL)

            adp.Fill(dts, rs, "opps")

            'Return the results
            Return dts

        Catch ex As Exception
            'Report Error
            AdminCustom.AddLog(0, "ListOppsForAccount: " & ex.Message, 0, "")

            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing


            'Return the results
            Return dts

        End Try
    End Function

    ''' <summary>
    ''' Lists non-deleted contacts linked to the account through contacts_linked, sorted by first
    ''' name, as table "contacts". The select holds customerid twice, once from contacts and once
    ''' from contacts_linked, and only the linked one is filtered on.
    ''' </summary>
    Public Function ListContactsForAccount(ByVal intAccountID As Integer) As Data.DataSet Implements WelraNex.Accounts.ListContactsForAccount
        Dim adp As OleDbDataAdapter
        adp = New OleDbDataAdapter

        Dim dts As New DataSet
        Dim rs As New Recordset
        Dim strSQL As String
        ServerConnection.CheckConnection()
        Try

            dts.RemotingFormat = SerializationFormat.Binary

            strSQL = "SELECT contacts.id, contacts.userid, contacts.customerid, contacts.firstname, contacts.lastname, " & _
            "contacts.phone, contacts.mobile, contacts.fax, contacts.email, contacts.company, contacts.address, " & _
            "contacts.notes, contacts.datecreated, contacts.contacttitle, " & _
            "contacts.isactive, contacts.deleted, contacts_linked.customerid, contacts_linked.contactid " & _
            "FROM contacts LEFT OUTER JOIN contacts_linked ON contacts.id = contacts_linked.contactid " & _
            "Where contacts.deleted=0 And contacts_linked.customerid=" & intAccountID & " Order By firstname"

            rs = ServerConnection.cn.Execute(strSQL)

            adp.Fill(dts, rs, "contacts")

            'Return the results
            Return dts

        Catch ex As Exception
            'REport Error
            AdminCustom.AddLog(0, "ListContactsForAccount: " & ex.Message, 0, "")

            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing


            'Return the results
            Return dts

        End Try
    End Function
    ''' <summary>
    ''' Returns the account's non-deleted product records as table "products". The LEFT OUTER JOINs
    ''' keep a record whose price or product row is missing, with null description or name.
    ''' </summary>
    Public Function ListProductsForAccount(ByVal intAccountID As Integer) As Data.DataSet Implements WelraNex.Accounts.ListProductsForAccount
        Dim adp As OleDbDataAdapter
        adp = New OleDbDataAdapter

        Dim dts As New DataSet
        Dim rs As New Recordset
        Dim strSQL As String
        ServerConnection.CheckConnection()

        Try
            dts.RemotingFormat = SerializationFormat.Binary

            strSQL = "SELECT customers_products.*, products.name, products_price.description " & _
                "FROM (customers_products LEFT OUTER JOIN products_price ON customers_products.priceid = products_price.id) " & _
                "LEFT OUTER JOIN products ON customers_products.productid = products.id " & _
                "WHERE customers_products.customerid =" & intAccountID & " AND customers_products.deleted=0"


            rs = ServerConnection.cn.Execute(strSQL)

            adp.Fill(dts, rs, "products")

            'Return the results
            Return dts


        Catch ex As Exception
            'Report Error
            AdminCustom.AddLog(0, "ListProductsForAccount: " & ex.Message, 0, "")

            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing


            'Return the results
            Return dts
        End Try
    End Function
    ''' <summary>
    ''' Inserts a customers_products row and returns its identity, or 0 on error. Purchase and
    ''' expiry dates and the sales price are stored as the strings given. datecreated uses the same
    ''' unpadded day/month/year text as AddAccount.
    ''' </summary>
    Public Function AddAccountProduct(ByVal intCustomerID As Integer, ByVal intProductID As Integer, _
                                      ByVal strDatePurchased As String, ByVal strDateExipred As String, _
                                      ByVal strSerial As String, ByVal strQuoteNum As String, _
                                      ByVal strSalesPrice As String, ByVal strNotes As String, ByVal strCurrency As String, ByVal intPriceID As Integer, ByVal intDeleted As Integer) _
                                      As Integer Implements WelraNex.Accounts.AddAccountProduct
        Dim strSQL As String
        Dim rs As New Recordset
        Dim strDateCreated As String
        Dim strLastID As String
        ServerConnection.CheckConnection()

        Try

            strDateCreated = DateTime.Now.Day & "/" & DateTime.Now.Month & "/" & DateTime.Now.Year

            ' The customerid filter only limits the rows fetched for the updatable cursor. The new
            ' row gets its own customerid below.
            rs.Open("Select * From customers_products Where customerid=" & intCustomerID, ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            rs.AddNew()
            rs.Fields("customerid").Value = intCustomerID
            rs.Fields("productid").Value = intProductID
            rs.Fields("priceid").Value = intPriceID
            rs.Fields("datepurchased").Value = strDatePurchased
            rs.Fields("dateexpired").Value = strDateExipred
            rs.Fields("serialnum").Value = strSerial
            rs.Fields("quotenum").Value = strQuoteNum
            rs.Fields("salesprice").Value = strSalesPrice
            rs.Fields("salescurrency").Value = strCurrency
            rs.Fields("notes").Value = strNotes
            rs.Fields("deleted").Value = intDeleted
            rs.Fields("datecreated").Value = strDateCreated
            rs.Update()
            rs.Close()

            'Get Added ID
            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            ' Read right after the insert on the same connection, so it is this product row's id.
            ' It is converted implicitly to the Integer result.
            strLastID = CType(rs.Fields(0).Value, String)
            rs = Nothing
            strDateCreated = Nothing


            'Return the results
            Return strLastID

        Catch ex As Exception
            'Report Error
            AdminCustom.AddLog(0, "AddAccountProduct: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            strDateCreated = Nothing


            'Return the results
            Return 0

        End Try
    End Function

    ''' <summary>
    ''' Overwrites the customers_products row with id intAccProductID, including customerid, so it
    ''' can move a product record to another account. It returns that id, or 0 when no row matches
    ''' or an error occurs.
    ''' </summary>
    Public Function UpdateAccountProduct(ByVal intAccProductID As Integer, ByVal intCustomerID As Integer, _
                                      ByVal intProductID As Integer, _
                                         ByVal strDatePurchased As String, ByVal strDateExipred As String, _
                                         ByVal strSerial As String, ByVal strQuoteNum As String, _
                                         ByVal strSalesPrice As String, ByVal strNotes As String, ByVal strCurrency As String, ByVal intPriceID As Integer, ByVal intDeleted As Integer) _
                                         As Integer Implements WelraNex.Accounts.UpdateAccountProduct
        Dim rs As New Recordset
        ServerConnection.CheckConnection()

        Try
            rs.Open("Select * From customers_products Where id=" & _
                           intAccProductID, ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            If rs.BOF = True Or rs.EOF = True Then
                rs.Close()
                rs = Nothing

                'Return the results
                Return 0
            End If

            rs.Fields("customerid").Value = intCustomerID
            rs.Fields("productid").Value = intProductID
            rs.Fields("priceid").Value = intPriceID
            rs.Fields("datepurchased").Value = strDatePurchased
            rs.Fields("dateexpired").Value = strDateExipred
            rs.Fields("serialnum").Value = strSerial
            rs.Fields("quotenum").Value = strQuoteNum
            rs.Fields("salesprice").Value = strSalesPrice
            rs.Fields("salescurrency").Value = strCurrency
            rs.Fields("notes").Value = strNotes
            rs.Fields("deleted").Value = intDeleted
            rs.Update()
            rs.Close()
            rs = Nothing


            'Return the results
            Return intAccProductID

        Catch ex As Exception
            'Report Error
            AdminCustom.AddLog(0, "UpdateAccountProduct: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing


            'Return the results
            Return 0

        End Try
    End Function

    ''' <summary>
    ''' Returns one customers_products row as table "accountproduct". RemotingFormat is not set
    ''' here, so this DataSet keeps the default XML serialization, unlike the other DataSet methods.
    ''' </summary>
    Public Function GetAccountProductForEdit(ByVal intAccProductID As Integer) As Data.DataSet Implements WelraNex.Accounts.GetAccountProductForEdit
        Dim adp As OleDbDataAdapter
        adp = New OleDbDataAdapter

        Dim dts As New DataSet
        Dim rs As New Recordset
        Dim strSQL As String
        ServerConnection.CheckConnection()

        Try
            strSQL = "select * from customers_products where id=" & intAccProductID

            rs = ServerConnection.cn.Execute(strSQL)

            adp.Fill(dts, rs, "accountproduct")

            'Return the results
            Return dts

        Catch ex As Exception
            'REport Error
            AdminCustom.AddLog(0, "GetAccountProductForEdit: " & ex.Message, 0, "")

            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing


            'Return the results
            Return dts

        End Try
    End Function

    ''' <summary>
    ''' Same two-mode soft delete as DeleteAccount, applied to customers_products. Ids listed before
    ''' a bad entry stay deleted while the call returns 0.
    ''' </summary>
    Public Function DeleteAccountProduct(ByVal intItemID As Integer, ByVal strItemsListID As String) As Integer Implements WelraNex.Accounts.DeleteAccountProduct
        ServerConnection.CheckConnection()

        Try

            Dim x As Integer
            Dim Acc() As String

            If intItemID = 0 Then
                'DO for delete select
                Acc = Split(strItemsListID, ",")
                x = Acc.GetLength(0)

                For i = 0 To x - 1
                    If Acc(i) > "" Then
                        ServerConnection.cn.Execute("Update customers_products Set deleted=1 " & _
                                 "Where id=" & CInt(Acc(i)))
                    End If
                Next

                DeleteAccountProduct = 1

                'Return the results
                Return 1

            End If

            ServerConnection.cn.Execute("Update customers_products Set deleted=1 " & _
                                      "Where id=" & intItemID)

            DeleteAccountProduct = 1

            'Return the results
            Return 1

        Catch ex As Exception
            'Report Error
            AdminCustom.AddLog(0, "DeleteAccountProduct: " & ex.Message, 0, "")

            DeleteAccountProduct = 0

            'Return the results
            Return 0


        End Try

    End Function
    ''' <summary>
    ''' Runs caller-built SQL statements joined by semicolons, in order and without a transaction.
    ''' It returns 1 after all have run. It returns 0 for an empty string or on the first failure,
    ''' with any earlier statements already applied.
    ''' </summary>
    Public Function UpdateAccountsCustomFields(ByVal strUpdateQuery As String) As Integer Implements WelraNex.Accounts.UpdateAccountsCustomFields
        ServerConnection.CheckConnection()
        Dim rsCustomFields As New Recordset

        Try


            If strUpdateQuery = "" Then
                Return 0
            End If

            Dim array_query As String()
            ' Split only at the semicolons outside quoted values: a value may hold one
            array_query = System.Text.RegularExpressions.Regex.Split(strUpdateQuery, ";(?=(?:[^']*'[^']*')*[^']*$)")
            Dim cou_query As Integer
            cou_query = array_query.GetLength(0)

            For i = 0 To cou_query - 1
                ' A trailing semicolon produces an empty last element, which this test skips.
                If array_query(i) > "" Then
                    rsCustomFields = ServerConnection.cn.Execute(array_query(i))
                End If
            Next

            Return 1

        Catch ex As Exception
            'Report Error
            AdminCustom.AddLog(0, "UpdateAccountsCustomFields: " & ex.Message, 0, "")

            rsCustomFields = Nothing


            'Return the results
            Return 0
        End Try
    End Function
    Public Function CheckAccountsDuplicateData(ByVal strName As String, ByVal strNumber As String, _
                                               ByVal strEMail As String, ByVal strAddress As String, _
                                                    ByVal strPhone As String, ByVal strFax As String, _
                                                    ByVal strMobile As String) As String Implements WelraNex.Accounts.CheckAccountsDuplicateData

        ' rsFields holds the configured check list. rsCheck is reused for each LIKE query and
        ' closed before the next one.
        Dim rsFields, rsCheck As New Recordset
        Dim strNewVal As String
        strNewVal = ""

        ServerConnection.CheckConnection()

        Try


            ' dupfields_check decides which customers columns are compared. With no rows the
            ' method returns "" and runs no checks.
            rsFields = ServerConnection.cn.Execute("Select * From dupfields_check where tablename='customers' and ischeck=1")

            If rsFields.BOF = True Or rsFields.EOF = True Then
                rsFields.Close()
                rsFields = Nothing

                'Return results
                Return ""
            End If

            ' Labels are appended in the order of the dupfields_check rows. If the name and e-mail
            ' both match, the result is "Account Name Field; E-Mail Field; ". A field listed twice
            ' in dupfields_check adds its label twice.
            Do While Not rsFields.EOF
                ' Closes the previous field's result before the next query, so only one check
                ' recordset is open at a time.
                If rsCheck IsNot Nothing AndAlso rsCheck.State <> ObjectStateEnum.adStateClosed Then rsCheck.Close()
                ' The input goes into LIKE with no % added, so it matches only equal text unless
                ' the input itself contains % or _ wildcards. An empty input skips the check for
                ' that field.
                If rsFields.Fields("fieldname").Value = "customers.customername" AndAlso strName > "" Then
                    rsCheck = ExecuteLikeQuery("select * from customers where customers.customername LIKE ? And customers.deleted=0", strName)

                    If Not (rsCheck.BOF Or rsCheck.EOF) Then
                        strNewVal = strNewVal & "Account Name Field; "
                    End If

                End If

                If rsFields.Fields("fieldname").Value = "customers.customernumber" AndAlso strNumber > "" Then
                    rsCheck = ExecuteLikeQuery("select * from customers where customers.customernumber LIKE ? And customers.deleted=0", strNumber)

                    If Not (rsCheck.BOF Or rsCheck.EOF) Then
                        strNewVal = strNewVal & "Account Number Field; "
                    End If

                End If

                If rsFields.Fields("fieldname").Value = "customers.address" AndAlso strAddress > "" Then
                    rsCheck = ExecuteLikeQuery("select * from customers where customers.address LIKE ? And customers.deleted=0", strAddress)

                    If Not (rsCheck.BOF Or rsCheck.EOF) Then
                        strNewVal = strNewVal & "Address Field; "
                    End If

                End If

                If rsFields.Fields("fieldname").Value = "customers.email" AndAlso strEMail > "" Then
                    rsCheck = ExecuteLikeQuery("select * from customers where customers.email LIKE ? And customers.deleted=0", strEMail)

                    If Not (rsCheck.BOF Or rsCheck.EOF) Then
                        strNewVal = strNewVal & "E-Mail Field; "
                    End If

                End If

                If rsFields.Fields("fieldname").Value = "customers.phone" AndAlso strPhone > "" Then
                    rsCheck = ExecuteLikeQuery("select * from customers where customers.phone LIKE ? And customers.deleted=0", strPhone)

                    If Not (rsCheck.BOF Or rsCheck.EOF) Then
                        strNewVal = strNewVal & "Phone Field; "
                    End If

                End If

                If rsFields.Fields("fieldname").Value = "customers.fax" AndAlso strFax > "" Then
                    rsCheck = ExecuteLikeQuery("select * from customers where customers.fax LIKE ? And customers.deleted=0", strFax)

                    If Not (rsCheck.BOF Or rsCheck.EOF) Then
                        strNewVal = strNewVal & "Fax Field; "
                    End If

                End If

                If rsFields.Fields("fieldname").Value = "customers.mobile" AndAlso strMobile > "" Then
                    rsCheck = ExecuteLikeQuery("select * from customers where customers.mobile LIKE ? And customers.deleted=0", strMobile)

                    If Not (rsCheck.BOF Or rsCheck.EOF) Then
                        strNewVal = strNewVal & "Mobile Field; "
                    End If

                End If

                rsFields.MoveNext()
            Loop

            ' After the loop rsCheck may still hold the last field's result, or nothing if no
            ' configured field had input.
            If rsCheck IsNot Nothing AndAlso rsCheck.State <> ObjectStateEnum.adStateClosed Then rsCheck.Close()
            rsCheck = Nothing

            rsFields.Close()
            rsFields = Nothing

            'Return results
            If strNewVal > "" Then
                Return strNewVal
            End If

            'Return results
            Return ""

        Catch ex As Exception
            'Report Error
            AdminCustom.AddLog(0, "CheckAccountsDuplicateData: " & ex.Message, 0, "")

            ' The handler releases both references without closing them, and returns "", the same
            ' value as "no duplicates found".
            rsFields = Nothing
            rsCheck = Nothing


            'Return the results
            Return ""

        End Try
    End Function

    ''' <summary>
    ''' Finds an account for an e-mail address and returns "id:name", or "0:" when nothing matches
    ''' and "" on error. It first looks for an account whose email contains the whole address.
    ''' Failing that, it looks for an account whose name contains the domain part up to its first
    ''' dot; for example, a domain of "q.r" searches names LIKE "%q%".
    ''' </summary>
    Public Function SearchForAccountID(ByVal strEMail As String) As String Implements WelraNex.Accounts.SearchForAccountID
        Dim rs As New Recordset
        Dim intID As Integer
        Dim strName As String
        ServerConnection.CheckConnection()

        Try

            ' Without ORDER BY, the row that comes first among several matches is up to the
            ' database.
            rs = ExecuteLikeQuery("select * from customers Where customers.email LIKE ? And customers.deleted=0", "%" & strEMail & "%")

            If rs.BOF Or rs.EOF Then
                intID = 0
                strName = ""
            Else
                ' Only the first matching row is read. id converts implicitly to Integer.
                intID = rs.Fields("id").Value
                strName = rs.Fields("customername").Value
            End If
            rs.Close()

            Dim strCustomerName As String
            Dim strPart As String()

            strCustomerName = ""

            If intID = 0 Then
                Try
                    ' An address with no "@" makes strPart(1) throw. The inner Catch turns that
                    ' into an empty name, so the fallback search is skipped and the result stays
                    ' "0:".
                    strPart = Split(strEMail, "@")
                    strPart = Split(strPart(1).ToString(), ".")
                    strCustomerName = strPart(0)
                Catch ex As Exception
                    strCustomerName = ""
                End Try

                If strCustomerName > "" Then
                    rs = ExecuteLikeQuery("select * from customers Where customers.customername LIKE ? And customers.deleted=0", "%" & strCustomerName & "%")

                    If rs.BOF Or rs.EOF Then
                        intID = 0
                        strName = ""
                    Else
                        intID = rs.Fields("id").Value
                        strName = rs.Fields("customername").Value
                    End If
                    rs.Close()


                End If

            End If

            'Return the results
            Return intID & ":" & strName

        Catch ex As Exception
            'Report Error
            AdminCustom.AddLog(0, "SearchForAccountID: " & ex.Message, 0, "")

            ' Reached only for database errors. Address parsing errors are handled by the inner
            ' Try.
            If rs IsNot Nothing AndAlso rs.State <> ObjectStateEnum.adStateClosed Then rs.Close()
            rs = Nothing

            'Return the results
            Return ""

        End Try

    End Function

    'Run a query with one text parameter
    Private Function ExecuteLikeQuery(ByVal strSQL As String, ByVal strValue As String) As Recordset
        ' The command runs on the shared connection. The value is bound to the ? placeholder as a
        ' parameter instead of being spliced into the SQL text, so a quote inside it does not end
        ' a string literal.
        Dim cmd As New Command
        cmd.ActiveConnection = ServerConnection.cn
        cmd.CommandText = strSQL
        ' The parameter is an input Unicode varchar sized one more than the value's length. A
        ' five-character value gets size 6, and an empty value gets size 1.
        cmd.Parameters.Append(cmd.CreateParameter("value", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Len(strValue) + 1, strValue))
        ' Returns the open recordset from Execute. Each caller reads it and closes it.
        Return cmd.Execute()
    End Function

End Class
