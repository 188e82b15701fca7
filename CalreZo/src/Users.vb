Option Strict Off
Imports System.Data.OleDb
Imports ADODB
Imports WelraNex
''' <summary>
''' Handles server-side work on users, user groups, group permissions and per-user options through
''' the WelraNex.Users interface. It derives from MarshalByRefObject, so remote callers use an
''' instance by reference. Each list method sets its DataSet to binary remoting format before
''' returning it. Every method calls CheckConnection before using ServerConnection.cn and then runs
''' ADO queries. On any exception a method writes a line through AdminCustom.AddLog and returns an
''' empty DataSet, 0 or message text instead of rethrowing.
''' </summary>
Public Class Users : Inherits MarshalByRefObject
    Implements WelraNex.Users

    Private Event LibSecurityCalled As WelraNex.Users.LibUsersCalledEventHandler Implements WelraNex.Users.LibUsersCalled

    ''' <summary>
    ''' Connection holder used by every method of this instance. Each method calls CheckConnection
    ''' on it first, before reading cn.
    ''' </summary>
    Dim ServerConnection As New CalreZo.Common
    ''' <summary>
    ''' Log sink for failures and rejected logins. Every call in this class passes 0 as the first
    ''' and third arguments and starts the message with the method name.
    ''' </summary>
    Dim AdminCustom As New CalreZo.AdminCustom

    ''' <summary>
    ''' On success this returns the user's id as text, otherwise a message, so callers must tell the
    ''' two apart, for example by checking whether the result is numeric. Username and password must
    ''' both match a row, and that user must also have a non-zero group and must not be marked
    ''' deleted.
    ''' </summary>
    Public Function RequestLogin(ByVal strUsername As String, ByVal strPassword As String) As String Implements WelraNex.Users.RequestLogin
        Dim RecSet As New Recordset
        ServerConnection.CheckConnection()

        Try
            ' Both text values pass through to_sql with the "text" type before they are placed
            ' into the query. Only the first matching row is examined.
            RecSet = ServerConnection.cn.Execute("select * from users where usernames=" & ServerConnection.to_sql(strUsername, "text") & " and passwords=" & ServerConnection.to_sql(strPassword, "text") & "")

            ' No matching row: the attempt is logged with the username and the current time, then
            ' rejected.
            If RecSet.BOF Or RecSet.EOF Then
                AdminCustom.AddLog(0, "RequestLogin: Bad Username / Password from User " & strUsername & " attempting to login at " & System.DateTime.Now, 0, "DorvoTor Server")
                Return "Invalid Username And Password."
            ElseIf RecSet.Fields("usergroupid").Value = 0 Then
                ' Group 0 means the user has no group. AddUser creates accounts with group 0 and
                ' DeleteUserFromGroup resets to 0, so these users are refused until AddUserToGroup
                ' assigns a group. This branch writes no log entry.
                Return "Invalid Username and Password."
            ElseIf RecSet.Fields("deleted").Value = 1 Then
                ' The user was soft-deleted by DeleteUser or UpdateUser. The answer is the same
                ' message as for a bad password, but this case is logged.
                AdminCustom.AddLog(0, "RequestLogin: Deleted User " & strUsername & " attempted to login at " & System.DateTime.Now, 0, "DorvoTor Server")
                Return "Invalid Username and Password."
            Else
                ' The numeric id is returned as text; for example, id 42 comes back as "42".
                Return CType(RecSet.Fields("id").Value, String)
            End If
        Catch ex As Exception
            ' The error is logged with the username as the last argument, and the raw exception
            ' message is returned. The caller then gets text that is neither an id nor the
            ' invalid-credentials message.
            AdminCustom.AddLog(0, "RequestLogin: " & ex.Message, 0, strUsername)
            Return ex.Message
        End Try
    End Function

    'Retrieve user security permissions information
    Public Function RequestUserSecurity(ByVal intUserID As Integer) As DataSet Implements WelraNex.Users.RequestUserSecurity
        ' This runs two queries in turn: first the user's usergroupid, then every securityper row
        ' for that group, which is returned as table "usersecurity". If the id matches no user,
        ' reading usergroupid at end of file raises an ADO error, and the catch turns that into an
        ' empty DataSet.
        Dim DataAdapter As OleDbDataAdapter = New OleDbDataAdapter
        Dim ds As DataSet = New DataSet
        Dim RecSet As New Recordset
        Dim RecSetSec As New Recordset
        Dim intGroupID As Integer

        ServerConnection.CheckConnection()

        Try
            'Get usergroup of user
            RecSet = ServerConnection.cn.Execute("select * from users where id=" & intUserID)
            ' A user with group 0 gets the securityper rows stored for groupid 0, if any exist.
            intGroupID = CInt(RecSet.Fields("usergroupid").Value)
            RecSet.Close()
            RecSet = Nothing

            ' Binary format makes the DataSet serialize compactly when it crosses the remoting
            ' boundary. Every list method in this class uses the same setting.
            ds.RemotingFormat = SerializationFormat.Binary
            RecSetSec = ServerConnection.cn.Execute("Select * From securityper where groupid=" & intGroupID)
            ' The OleDbDataAdapter overload that takes an ADO Recordset copies its rows into a
            ' DataTable with the given name. Callers look the table up by that name.
            DataAdapter.Fill(ds, RecSetSec, "usersecurity")
            RequestUserSecurity = ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "RequestUserSecurity: " & ex.Message, 0, "")
            RecSet = Nothing
            RecSetSec = Nothing
            ' On error the DataSet returned may be empty, but it is never Nothing.
            RequestUserSecurity = ds
        End Try
    End Function

    Public Function ListUsers(ByVal strFilter As String) As DataSet Implements WelraNex.Users.ListUsers
        Dim DataAdapter As OleDbDataAdapter = New OleDbDataAdapter
        Dim ds As DataSet = New DataSet
        Dim RecSet As New Recordset
        ServerConnection.CheckConnection()

        Try
            ' An empty filter becomes "where deleted=0", which hides soft-deleted users. A
            ' non-empty filter replaces that default completely and is appended after "select *
            ' from users ". It must therefore start with its own "where" and repeat deleted=0 if
            ' that is wanted; for example, "where usergroupid=3" also returns deleted members.
            If strFilter = "" Then
                strFilter = "where deleted=0"
            End If

            ds.RemotingFormat = SerializationFormat.Binary
            RecSet = ServerConnection.cn.Execute("select * from users " & strFilter)
            DataAdapter.Fill(ds, RecSet, "users")
            ListUsers = ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListUsers: " & ex.Message, 0, "")
            ' The recordset is closed only when its state flags include adStateOpen.
            If (RecSet.State And ObjectStateEnum.adStateOpen) <> 0 Then RecSet.Close()
            RecSet = Nothing
            ListUsers = ds
        End Try
    End Function

    Public Function ListUserNames(ByVal strFilter As String) As DataSet Implements WelraNex.Users.ListUserNames
        Dim DataAdapter As OleDbDataAdapter = New OleDbDataAdapter
        Dim ds As DataSet = New DataSet
        Dim RecSet As New Recordset
        ServerConnection.CheckConnection()

        Try
            ' The fixed query already ends in "where isactive=1 ", so a filter has to continue it
            ' with "and" or add an "order by". An empty filter defaults to "and deleted=0". A
            ' custom filter replaces that test, so "order by lastname" also lists active users who
            ' are marked deleted.
            If strFilter = "" Then
                strFilter = "and deleted=0"
            End If

            ds.RemotingFormat = SerializationFormat.Binary
            ' Only these six columns are returned, in table "usernames", and only for users whose
            ' isactive is 1.
            RecSet = ServerConnection.cn.Execute("select id, usernames, firstname, lastname, deleted, isactive from users where isactive=1 " & strFilter)
            DataAdapter.Fill(ds, RecSet, "usernames")
            ListUserNames = ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListUserNames: " & ex.Message, 0, "")
            RecSet = Nothing
            ListUserNames = ds
        End Try
    End Function

    ''' <summary>
    ''' Inserts a user, reads back its generated id, creates a default options row for that id and
    ''' returns the id. On failure it returns 0.
    ''' </summary>
    Public Function AddUser(ByVal strAddUsername As String, ByVal strPassword As String, ByVal intIsActive As Integer, ByVal strFirstName As String, ByVal strLastName As String, ByVal strPhone As String, ByVal strMobile As String, ByVal strEMail As String, ByVal strCompany As String, ByVal strAddress As String, ByVal strNotes As String, ByVal strZIPCode As String, ByVal strState As String) As Integer Implements WelraNex.Users.AddUser
        'Save parameters to field and table  
        Dim RecSet As New Recordset
        Dim strDateCreated As String
        Dim strActionID As String
        ServerConnection.CheckConnection()

        Try
            ' The date is day/month/year without zero padding; for example, the 5th of March gives
            ' "5/3/" followed by the year. It is stored as text in datecreated.
            strDateCreated = (Day(Now) & ("/" & (Month(Now) & ("/" & Year(Now)))))
            ' This query exists only to get an updatable recordset on users for AddNew; the
            ' deleted=0 condition has no effect on the new row. A dynamic cursor with optimistic
            ' locking allows AddNew and Update.
            RecSet.Open("Select * From users Where deleted=0", ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            RecSet.AddNew()

            ' New users start in group 0, and RequestLogin refuses them until AddUserToGroup sets
            ' a group.
            RecSet.Fields("usergroupid").Value = 0
            RecSet.Fields("usernames").Value = strAddUsername
            RecSet.Fields("passwords").Value = strPassword
            RecSet.Fields("isactive").Value = intIsActive
            RecSet.Fields("firstname").Value = strFirstName
            RecSet.Fields("lastname").Value = strLastName
            RecSet.Fields("phone").Value = strPhone
            RecSet.Fields("mobile").Value = strMobile
            RecSet.Fields("email").Value = strEMail
            RecSet.Fields("company").Value = strCompany
            RecSet.Fields("address").Value = strAddress
            RecSet.Fields("notes").Value = strNotes
            RecSet.Fields("iscustomer").Value = 0
            RecSet.Fields("datecreated").Value = strDateCreated
            RecSet.Fields("deleted").Value = 0
            RecSet.Fields("zipcode").Value = strZIPCode
            RecSet.Fields("state").Value = strState
            ' Update writes the row. If anything fails after this point, the row stays in the
            ' table while the method returns 0.
            RecSet.Update()
            RecSet.Close()

            'Retrieve Latest Users unique id
            RecSet = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            ' @@IDENTITY on the same connection gives the last identity value generated there. It
            ' must be read right after the insert and before UpdateUserOptions inserts its own
            ' row.
            strActionID = RecSet.Fields(0).Value
            RecSet = Nothing
            ' The options row that follows is created with these defaults: temp path C:\, both
            ' refresh intervals 1000, calendar "Day View", skin "Blue" and the other flags as
            ' listed.
            strDateCreated = Nothing

            'Update User Options Table
            UpdateUserOptions(strActionID, "C:\", 0, "", 0, 1000, 0, 1000, 1, 1, 0, 0, 1, 1, 0, "", 0, 1, "Day View", 0, 0, 0, 0, 1, "", 1, "", 0, "Blue")

            ' strActionID is text; it converts to Integer here, so "57" becomes 57.
            ' UpdateUserOptions logs its own errors and returns 0, and that result is ignored, so
            ' a failed options row does not change the id returned here.
            AddUser = CType(strActionID, Integer)
        Catch ex As Exception
            AdminCustom.AddLog(0, "AddUser: " & ex.Message, 0, "")
            RecSet = Nothing
            strDateCreated = Nothing
            ' Nothing assigned to an Integer is 0, so callers see 0 on failure.
            AddUser = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Overwrites every editable column of the matching user and returns the id. It returns 0 if no
    ''' row matches or an error occurs. usergroupid, datecreated and deletedby are left untouched.
    ''' </summary>
    Public Function UpdateUser(ByVal intUserID As Integer, ByVal strUsername As String, ByVal strPassword As String, ByVal intIsActive As Integer, ByVal strFirstName As String, ByVal strLastName As String, ByVal strPhone As String, ByVal strMobile As String, ByVal strEMail As String, ByVal strCompany As String, ByVal strAddress As String, ByVal strNotes As String, ByVal intDeleted As Integer, ByVal strZIPCode As String, ByVal strState As String) As Integer Implements WelraNex.Users.UpdateUser
        Dim RecSet As New Recordset
        ServerConnection.CheckConnection()

        Try
            RecSet.Open("Select * From users Where id=" & intUserID, ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            ' No row exists for this id, so nothing changes and 0 is returned.
            If RecSet.BOF Or RecSet.EOF Then
                RecSet.Close()
                RecSet = Nothing
                UpdateUser = Nothing
            Else
                RecSet.Fields("usernames").Value = strUsername
                ' The stored password is replaced by whatever is passed, so a caller who wants to
                ' keep the password must send the current one.
                RecSet.Fields("passwords").Value = strPassword
                RecSet.Fields("isactive").Value = intIsActive
                RecSet.Fields("firstname").Value = strFirstName
                RecSet.Fields("lastname").Value = strLastName
                RecSet.Fields("phone").Value = strPhone
                RecSet.Fields("mobile").Value = strMobile
                RecSet.Fields("email").Value = strEMail
                RecSet.Fields("company").Value = strCompany
                RecSet.Fields("address").Value = strAddress
                RecSet.Fields("notes").Value = strNotes
                ' iscustomer is reset to 0 on every update, whatever its earlier value.
                RecSet.Fields("iscustomer").Value = 0
                ' intDeleted can soft-delete or restore the user here, without touching deletedby.
                RecSet.Fields("deleted").Value = intDeleted
                RecSet.Fields("zipcode").Value = strZIPCode
                RecSet.Fields("state").Value = strState
                RecSet.Update()
                RecSet.Close()
                RecSet = Nothing

                UpdateUser = CType(intUserID, Integer)
            End If
        Catch ex As Exception
            AdminCustom.AddLog(0, "UpdateUser: " & ex.Message, 0, "")
            RecSet = Nothing
            UpdateUser = Nothing
        End Try
    End Function

    ''' <summary>
    ''' An intUserID of 0 selects bulk mode, which uses the comma-separated id list; any other value
    ''' marks just that one id deleted. It returns 1 on success; after an error the result stays at
    ''' its default of 0.
    ''' </summary>
    Public Function DeleteUser(ByVal intUserID As Integer, ByVal strUserListID As String, ByVal intDeletedBy As Integer) As Integer Implements WelraNex.Users.DeleteUser
        'Marks the specified user as deleted. This deleted flag is checked
        'when the user tries to login
        Dim strUsers() As String
        Dim intNumberOfUsers As Integer
        Dim X As Integer
        ServerConnection.CheckConnection()

        Try
            If intUserID = 0 Then 'Delete Multiple
                ' For example, "4,7," splits into "4", "7" and "", and the > "" test skips the
                ' empty entry.
                strUsers = Split(strUserListID, ",")
                intNumberOfUsers = strUsers.GetLength(0)
                For X = 0 To (intNumberOfUsers - 1)
                    If strUsers(X) > "" Then
                        ' CLng throws on a non-numeric entry. Updates already sent for earlier
                        ' entries stay in place, the loop stops and the error is logged.
                        ServerConnection.cn.Execute("update users set deleted=1, deletedby=" & intDeletedBy & " where id=" & CLng(strUsers(X)))
                    End If
                Next X
            Else 'Delete One
                ' There is no check that the id exists: an unknown id updates zero rows and the
                ' method still returns 1.
                ServerConnection.cn.Execute("update users set deleted=1, deletedby=" & intDeletedBy & " where id=" & intUserID)
            End If
            DeleteUser = 1
        Catch ex As Exception
            AdminCustom.AddLog(0, "DeleteUser: " & ex.Message, 0, "")
        End Try
    End Function

    ''' <summary>
    ''' Works like DeleteUser but clears the deleted flag; deletedby is left as it was. The return
    ''' value is never assigned, so callers receive 0 whether or not the update worked.
    ''' </summary>
    Public Function UnDeleteUser(ByVal intUserID As Integer, ByVal strUserListID As String) As Integer Implements WelraNex.Users.UnDeleteUser
        'Strings And Integers
        Dim strUsers() As String
        Dim intNumberOfUsers As Integer
        Dim X As Integer
        ServerConnection.CheckConnection()

        'Error Handler
        Try
            If intUserID = 0 Then
                ' The list is parsed as in DeleteUser: empty entries are skipped, and a
                ' non-numeric entry ends the loop through the catch.
                strUsers = Split(strUserListID, ",")
                intNumberOfUsers = strUsers.GetLength(0)
                For X = 0 To (intNumberOfUsers - 1)
                    If strUsers(X) > "" Then
                        ServerConnection.cn.Execute("update users set deleted=0 where id=" & CLng(strUsers(X)))
                    End If
                Next X
            Else
                ServerConnection.cn.Execute("update users set deleted=0 where id=" & intUserID)
            End If
        Catch ex As Exception
            AdminCustom.AddLog(0, "UnDeleteUser: " & ex.Message, 0, "")
        End Try

    End Function

    ''' <summary>
    ''' Returns table "user" with every column of the matching row, or with no rows when the id is
    ''' unknown.
    ''' </summary>
    Public Function GetUserForEdit(ByVal intUserID As Integer) As DataSet Implements WelraNex.Users.GetUserForEdit
        Dim DataAdapter As OleDbDataAdapter = New OleDbDataAdapter
        Dim ds As DataSet = New DataSet
        Dim RecSet As New Recordset
        ServerConnection.CheckConnection()

        Try
            ds.RemotingFormat = SerializationFormat.Binary
            RecSet = ServerConnection.cn.Execute("select * from users where id=" & intUserID)
            DataAdapter.Fill(ds, RecSet, "user")

            GetUserForEdit = ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "GetUserForEdit: " & ex.Message, 0, "")
            RecSet = Nothing
            GetUserForEdit = ds
        End Try
    End Function
    
    'Retrieve an entire listing of all user groups
    Public Function ListUserGroups(ByVal strFilter As String) As DataSet Implements WelraNex.Users.ListUserGroups
        ' There is no default filter, so an empty strFilter lists every group, including those
        ' DeleteUserGroup set inactive. A non-empty filter must begin with "where".
        Dim DataAdapter As OleDbDataAdapter = New OleDbDataAdapter
        Dim ds As DataSet = New DataSet
        Dim RecSet As New Recordset
        ServerConnection.CheckConnection()

        Try
            ds.RemotingFormat = SerializationFormat.Binary
            RecSet = ServerConnection.cn.Execute("select * from usergroups " & strFilter)
            DataAdapter.Fill(ds, RecSet, "usergroups")
            ListUserGroups = ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListUserGroup: " & ex.Message, 0, "")
            If RecSet IsNot Nothing AndAlso (RecSet.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then RecSet.Close()
            RecSet = Nothing
            ListUserGroups = ds
        End Try
    End Function

    'Retrieve an entire listing of users in the selected user group
    Public Function ListUsersInGroup(ByVal intGroupID As Integer, ByVal strFilter As String) As DataSet Implements WelraNex.Users.ListUsersInGroup
        ' Deleted users are always excluded. strFilter is appended after "deleted=0 ", so it must
        ' start with "and" or "order by".
        Dim DataAdapter As OleDbDataAdapter = New OleDbDataAdapter
        Dim ds As DataSet = New DataSet
        Dim RecSet As New Recordset
        ServerConnection.CheckConnection()

        Try
            ds.RemotingFormat = SerializationFormat.Binary
            RecSet = ServerConnection.cn.Execute("select * from users where usergroupid=" & intGroupID & " and deleted=0 " & strFilter)
            DataAdapter.Fill(ds, RecSet, "usersgroup")
            ListUsersInGroup = ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListUsersInGroup: " & ex.Message, 0, "")
            RecSet = Nothing
            ListUsersInGroup = ds
        End Try

    End Function

    ''' <summary>
    ''' Returns table "usergroup" with zero or one row.
    ''' </summary>
    Public Function GetUserGroupForEdit(ByVal intGroupID As Integer) As DataSet Implements WelraNex.Users.GetUserGroupForEdit
        Dim DataAdapter As OleDbDataAdapter = New OleDbDataAdapter
        Dim ds As DataSet = New DataSet
        Dim RecSet As New Recordset
        ServerConnection.CheckConnection()

        Try
            ds.RemotingFormat = SerializationFormat.Binary
            RecSet = ServerConnection.cn.Execute("select * from usergroups where id=" & intGroupID)
            DataAdapter.Fill(ds, RecSet, "usergroup")
            GetUserGroupForEdit = ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "GetUserGroupForEdit: " & ex.Message, 0, "")
            If RecSet IsNot Nothing AndAlso (RecSet.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then RecSet.Close()
            RecSet = Nothing
            GetUserGroupForEdit = ds
        End Try
    End Function

    'Add user group to database
    Public Function AddUserGroups(ByVal strGroupName As String, ByVal strDescription As String, ByVal intActive As Integer) As Integer Implements WelraNex.Users.AddUserGroups
        'Save parameters To field and Table

        'Strings
        Dim strDateCreated As String
        ' Inserts a group and returns its generated id, or 0 on failure.
        Dim strActionID As String
        Dim RecSet As New Recordset
        ServerConnection.CheckConnection()

        Try
            strDateCreated = (Day(Now) & ("/" & (Month(Now) & ("/" & Year(Now)))))

            ' The isactive=1 condition only provides an updatable recordset for AddNew; the new
            ' row gets intActive whatever that value is.
            RecSet.Open("Select * From usergroups Where isactive=1", ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            RecSet.AddNew()
            RecSet.Fields("groupname").Value = strGroupName
            RecSet.Fields("description").Value = strDescription
            RecSet.Fields("isactive").Value = intActive
            RecSet.Update()
            RecSet.Close()

            ' The new id is read through @@IDENTITY on the same connection, immediately after the
            ' insert, as in AddUser.
            RecSet = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            strActionID = RecSet.Fields(0).Value
            RecSet = Nothing
            strDateCreated = Nothing

            AddUserGroups = CType(strActionID, Integer)
        Catch ex As Exception
            AdminCustom.AddLog(0, "AddUserGroups: " & ex.Message, 0, "")
            RecSet = Nothing
            strDateCreated = Nothing
            AddUserGroups = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Renames or re-describes a group and sets its active flag. It returns the group id, or 0 when
    ''' the id is unknown or an error occurs.
    ''' </summary>
    Public Function UpdateUserGroup(ByVal intUserGroupID As Integer, ByVal strGroupName As String, ByVal strDescription As String, ByVal intActive As Integer) As Integer Implements WelraNex.Users.UpdateUserGroup
        Dim RecSet As New Recordset
        ServerConnection.CheckConnection()

        Try
            RecSet.Open("Select * From usergroups Where id=" & intUserGroupID, ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If RecSet.BOF Or RecSet.EOF Then
                RecSet.Close()
                RecSet = Nothing
                UpdateUserGroup = Nothing
            Else
                RecSet.Fields("groupname").Value = strGroupName
                RecSet.Fields("description").Value = strDescription
                RecSet.Fields("isactive").Value = intActive
                RecSet.Update()
                RecSet.Close()
                RecSet = Nothing

                UpdateUserGroup = CType(intUserGroupID, Integer)
            End If
        Catch ex As Exception
            AdminCustom.AddLog(0, "UpdateUserGroup: " & ex.Message, 0, "")
            RecSet = Nothing
            UpdateUserGroup = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Deactivates groups by setting isactive to 0 and removes no rows. Members keep their
    ''' usergroupid, and RequestLogin only refuses group 0, so they can still log in. The return
    ''' value is never assigned, so callers always receive 0.
    ''' </summary>
    Public Function DeleteUserGroup(ByVal intUserGroupID As Integer, ByVal strUserGroupListID As String) As Integer Implements WelraNex.Users.DeleteUserGroup
        Dim X As Integer
        Dim strUsersGroupList() As String
        Dim intNumberOfUsersGroup As Integer
        ServerConnection.CheckConnection()

        Try
            If intUserGroupID = 0 Then 'Delete Multiple
                ' Same list handling as DeleteUser: comma-separated ids, empty entries skipped,
                ' and the first non-numeric entry stops the loop.
                strUsersGroupList = Split(strUserGroupListID, ",")
                intNumberOfUsersGroup = strUsersGroupList.GetLength(0)
                For X = 0 To (intNumberOfUsersGroup - 1)
                    If strUsersGroupList(X) > "" Then
                        ServerConnection.cn.Execute("update usergroups set isactive=0 where id=" & CLng(strUsersGroupList(X)))
                    End If
                Next X
            Else '   Delete One
                ServerConnection.cn.Execute("update usergroups set isactive=0 where id=" & intUserGroupID)
            End If
        Catch ex As Exception
            AdminCustom.AddLog(0, "DeleteUserGroup: " & ex.Message, 0, "")
        End Try
    End Function

    'Retrieve a list of all the security categories installed in the system
    Public Function ListSecurityCategories(ByVal strFilter As String) As DataSet Implements WelraNex.Users.ListSecurityCategories
        ' Returns only id and categoryname, in table "securitycat". A filter is appended after the
        ' table name, so it must begin with "where" or "order by".
        Dim DataAdapter As OleDbDataAdapter = New OleDbDataAdapter
        Dim ds As DataSet = New DataSet
        Dim RecSet As New Recordset
        ServerConnection.CheckConnection()

        Try
            ds.RemotingFormat = SerializationFormat.Binary
            RecSet = ServerConnection.cn.Execute("Select id, categoryname From securitycat " & strFilter)
            DataAdapter.Fill(ds, RecSet, "securitycat")
            ListSecurityCategories = ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListSecurityCategories: " & ex.Message, 0, "")
            If RecSet IsNot Nothing AndAlso (RecSet.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then RecSet.Close()
            RecSet = Nothing
            ListSecurityCategories = ds
        End Try

    End Function

    'Retrieve a list of all the security categories items installed in the system
    Public Function ListSecurityCategoriesItems(ByVal intCategoryID As Integer, ByVal strFilter As String) As DataSet Implements WelraNex.Users.ListSecurityCategoriesItems
        Dim DataAdapter As OleDbDataAdapter = New OleDbDataAdapter
        Dim ds As DataSet = New DataSet
        Dim RecSet As New Recordset
        ServerConnection.CheckConnection()

        Try
            ds.RemotingFormat = SerializationFormat.Binary
            ' strFilter is joined directly after the category id with no space, so it must begin
            ' with a space, for example " order by itemname". The result is table
            ' "securitycatitem".
            RecSet = ServerConnection.cn.Execute("Select id, itemname, catid From securityitems Where catid=" & intCategoryID & strFilter)
            DataAdapter.Fill(ds, RecSet, "securitycatitem")
            ListSecurityCategoriesItems = ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListSecurityCategoriesItems: " & ex.Message, 0, "")
            If RecSet IsNot Nothing AndAlso (RecSet.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then RecSet.Close()
            RecSet = Nothing
            ListSecurityCategoriesItems = ds
        End Try
    End Function

    'Retrieve a list of all the security categories items permissions installed in the system
    Public Function ListSecurityCategoriesItemsPermissions(ByVal intCategoryID As Integer, ByVal intGroupID As Integer) As DataSet Implements WelraNex.Users.ListSecurityCategoriesItemsPermissions
        Dim DataAdapter As OleDbDataAdapter = New OleDbDataAdapter
        Dim ds As DataSet = New DataSet
        Dim RecSet As New Recordset
        ServerConnection.CheckConnection()

        Try
            ds.RemotingFormat = SerializationFormat.Binary
            ' Because this is an inner join, only items that already have a securityper row for
            ' the group appear. Items never set through UpdateUserGroupPermissions are missing
            ' from the result rather than listed with a default.
            RecSet = ServerConnection.cn.Execute("SELECT securityitems.catid, securityper.itemid, securityper.itempermission, securityper.groupid FROM securityper INNER JOIN securityitems ON securityper.itemid = securityitems.id Where securityitems.catid=" & intCategoryID & " And securityper.groupid=" & intGroupID)
            DataAdapter.Fill(ds, RecSet, "securitycatitemper")
            ListSecurityCategoriesItemsPermissions = ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListSecurityCategoriesItemsPermissions: " & ex.Message, 0, "")
            If RecSet IsNot Nothing AndAlso (RecSet.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then RecSet.Close()
            RecSet = Nothing
            ListSecurityCategoriesItemsPermissions = ds
        End Try
    End Function

    ''' <summary>
    ''' Insert or update: if no row exists for the group and item pair, AddNew creates one;
    ''' otherwise the first matching row is overwritten. It returns 1 on success and 0 on failure.
    ''' </summary>
    Public Function UpdateUserGroupPermissions(ByVal intGroupID As Integer, ByVal intItemID As Integer, ByVal intPermission As Integer) As Integer Implements WelraNex.Users.UpdateUserGroupPermissions
        Dim RecSet As New Recordset
        ServerConnection.CheckConnection()

        Try
            RecSet.Open("Select groupid, itemid, itempermission From securityper Where groupid=" & intGroupID & " and itemid=" & intItemID, ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If RecSet.BOF Or RecSet.EOF Then
                RecSet.AddNew()
            End If
            ' Both key columns are written in either case: a new row needs them, and an existing
            ' row gets the same values back.
            RecSet.Fields("groupid").Value = intGroupID
            RecSet.Fields("itemid").Value = intItemID
            RecSet.Fields("itempermission").Value = intPermission
            RecSet.Update()
            RecSet.Close()
            RecSet = Nothing

            UpdateUserGroupPermissions = 1
        Catch ex As Exception
            AdminCustom.AddLog(0, "UpdateUserGroupPermissions: " & ex.Message, 0, "")
            If RecSet IsNot Nothing AndAlso (RecSet.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then RecSet.Close()
            RecSet = Nothing
            UpdateUserGroupPermissions = 0
        End Try
    End Function

    'Adds the specified user to the selected user group 
    Public Function AddUserToGroup(ByVal intUserID As Integer, ByVal intGroupID As Integer) As Integer Implements WelraNex.Users.AddUserToGroup
        ' A user has a single usergroupid column, so assigning a group moves the user out of any
        ' previous one. The result is the group id, which means a call with group 0 returns 0 even
        ' when it succeeds, the same value as for an unknown user.
        Dim RecSet As New Recordset
        ServerConnection.CheckConnection()

        Try
            RecSet.Open("Select * From users Where id=" & intUserID, ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If RecSet.BOF Or RecSet.EOF Then
                RecSet.Close()
                RecSet = Nothing
                AddUserToGroup = Nothing
            Else
                RecSet.Fields("usergroupid").Value = intGroupID
                RecSet.Update()
                RecSet.Close()
                RecSet = Nothing

                AddUserToGroup = CType(intGroupID, Integer)
            End If
        Catch ex As Exception
            AdminCustom.AddLog(0, "AddUserToGroup: " & ex.Message, 0, "")
            RecSet = Nothing
            AddUserToGroup = Nothing
        End Try
    End Function

    Public Function DeleteUserFromGroup(ByVal intUserID As Integer, ByVal intGroupID As Integer) As Integer Implements WelraNex.Users.DeleteUserFromGroup
        ' The change is made only when the user is currently in intGroupID; otherwise nothing
        ' changes and 0 is returned. After usergroupid is set to 0, RequestLogin refuses the user.
        Dim RecSet As New Recordset
        ServerConnection.CheckConnection()

        Try
            RecSet.Open("Select * From users Where id=" & intUserID & " and usergroupid=" & intGroupID, ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If RecSet.BOF Or RecSet.EOF Then
                RecSet.Close()
                RecSet = Nothing
                DeleteUserFromGroup = Nothing
            Else
                RecSet.Fields("usergroupid").Value = 0
                RecSet.Update()
                RecSet.Close()
                RecSet = Nothing

                DeleteUserFromGroup = CType(intGroupID, Integer)
            End If
        Catch ex As Exception
            AdminCustom.AddLog(0, "DeleteUserFromGroup: " & ex.Message, 0, "")
            RecSet = Nothing
            DeleteUserFromGroup = Nothing
        End Try
    End Function

    Public Function ListUserOptions(ByVal intUserID As Integer) As DataSet Implements WelraNex.Users.ListUserOptions
        Dim DataAdapter As OleDbDataAdapter = New OleDbDataAdapter
        Dim ds As DataSet = New DataSet
        Dim RecSet As New Recordset
        ServerConnection.CheckConnection()

        Try
            ds.RemotingFormat = SerializationFormat.Binary
            ' Returns table "useroptions". AddUser creates one row per new user through
            ' UpdateUserOptions.
            RecSet = ServerConnection.cn.Execute("select * from users_options where userid=" & intUserID)
            DataAdapter.Fill(ds, RecSet, "useroptions")
            ListUserOptions = ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListUserOptions: " & ex.Message, 0, "")
            RecSet = Nothing
            ListUserOptions = ds
        End Try
    End Function

    ''' <summary>
    ''' Insert or update of the user's whole options row. It returns the user id, or 0 on error.
    ''' </summary>
    Public Function UpdateUserOptions(ByVal intUserID As Integer, ByVal strTempPath As String, ByVal intTempFlush As Integer, ByVal strFirstForm As String, ByVal intOutlookRefresh As Integer, ByVal intOutlookRefreshInterval As Integer, ByVal intSupportRefresh As Integer, ByVal intSupportRefreshInterval As Integer, ByVal intListViewMDI As Integer, ByVal intListViewMAX As Integer, ByVal intEditViewMDI As Integer, ByVal intEditViewMAX As Integer, ByVal intSendMail As Integer, ByVal intACCActive As Integer, ByVal intACCPartner As Integer, ByVal strACCCountry As String, ByVal intACCCatID As Integer, ByVal intCONActive As Integer, ByVal strCALView As String, ByVal intACTPrivate As Integer, ByVal intACTType As Integer, ByVal intTODOPublic As Integer, ByVal intTODOCompleted As Integer, ByVal intLEDActive As Integer, ByVal strLEDCountry As String, ByVal intOPPActive As Integer, ByVal strOPPCountry As String, ByVal intREPPublic As Integer, ByVal strSkinType As String) As Integer Implements WelraNex.Users.UpdateUserOptions
        Dim RecSet As New Recordset
        ServerConnection.CheckConnection()

        Try
            RecSet.Open("Select * From users_options Where userid=" & intUserID, ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If RecSet.BOF Or RecSet.EOF Then
                RecSet.AddNew()
            End If
            RecSet.Fields("userid").Value = intUserID
            RecSet.Fields("tempdirpath").Value = strTempPath
            RecSet.Fields("flushtempdir").Value = intTempFlush
            RecSet.Fields("firstformtoshow").Value = strFirstForm
            RecSet.Fields("outlookrefresh").Value = intOutlookRefresh
            RecSet.Fields("outlookrefreshinterval").Value = intOutlookRefreshInterval
            RecSet.Fields("supportrefresh").Value = intSupportRefresh
            RecSet.Fields("supportrefreshinterval").Value = intSupportRefreshInterval
            ' These four columns always get 1, 1, 0 and 0, whatever the ListView and EditView
            ' arguments hold.
            RecSet.Fields("listviewmdi").Value = 1
            RecSet.Fields("listviewmax").Value = 1
            RecSet.Fields("editviewmdi").Value = 0
            RecSet.Fields("editviewmax").Value = 0
            RecSet.Fields("send_mail").Value = intSendMail
            RecSet.Fields("customer_active").Value = intACCActive
            RecSet.Fields("customer_partner").Value = intACCPartner
            RecSet.Fields("customer_country").Value = strACCCountry
            RecSet.Fields("customer_cat").Value = intACCCatID
            RecSet.Fields("contacts_active").Value = intCONActive
            RecSet.Fields("calendar_view").Value = strCALView
            RecSet.Fields("activities_private").Value = intACTPrivate
            RecSet.Fields("activities_type").Value = intACTType
            RecSet.Fields("todo_public").Value = intTODOPublic
            RecSet.Fields("todo_completed").Value = intTODOCompleted
            RecSet.Fields("leads_active").Value = intLEDActive
            RecSet.Fields("leads_country").Value = strLEDCountry
            RecSet.Fields("opps_active").Value = intOPPActive
            RecSet.Fields("opps_country").Value = strOPPCountry
            RecSet.Fields("reports_public").Value = intREPPublic
            RecSet.Fields("skin_type").Value = strSkinType
            RecSet.Update()
            RecSet.Close()
            RecSet = Nothing

            UpdateUserOptions = CType(intUserID, Integer)
        Catch ex As Exception
            AdminCustom.AddLog(0, "UpdateUserOptions: " & ex.Message, 0, "")
            RecSet = Nothing
            UpdateUserOptions = 0
        End Try
    End Function

    ''' <summary>
    ''' Updates only skin_type. When the user has no options row, a new one is created with just
    ''' userid and skin_type given, and no value is supplied for the other columns. It returns the
    ''' user id, or 0 on error.
    ''' </summary>
    Public Function UpdateUserOptionsSkin(ByVal intUserID As Integer, ByVal strSkinType As String) As Integer Implements WelraNex.Users.UpdateUserOptionsSkin
        Dim RecSet As New Recordset
        ServerConnection.CheckConnection()

        Try
            RecSet.Open("Select * From users_options Where userid=" & intUserID, ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If RecSet.BOF Or RecSet.EOF Then
                RecSet.AddNew()
            End If
            RecSet.Fields("userid").Value = intUserID
            RecSet.Fields("skin_type").Value = strSkinType
            RecSet.Update()
            RecSet.Close()
            RecSet = Nothing

            UpdateUserOptionsSkin = CType(intUserID, Integer)
        Catch ex As Exception
            AdminCustom.AddLog(0, "UpdateUserOptionsSkin: " & ex.Message, 0, "")
            RecSet = Nothing
            UpdateUserOptionsSkin = 0
        End Try
    End Function
End Class
