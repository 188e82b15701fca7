Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Convert
Imports System.Array
Imports System.Math

''' <summary>
''' Server-side administration object for the lookup, attachment, template, custom-field, folder and
''' duplicate-check tables. Because it inherits MarshalByRefObject, callers in another application
''' domain get a proxy, and the methods run where the object lives. The methods share one
''' convention: a failure is written to mslog through AddLog and reported by value, never thrown.
''' Add methods return the new identity, Update methods return the id they were given, and
''' Delete/Activate methods return 1. Every failure yields 0, an empty DataSet or a fixed default
''' string.
''' </summary>
Public Class AdminCustom
    Inherits System.MarshalByRefObject
    Implements WelraNex.AdminCustom

    Private Event LibCalled As WelraNex.AdminCustom.LibAdminCustomCalledEventHandler Implements WelraNex.AdminCustom.LibAdminCustomCalled

#Region "ServerConnection"
    Private ServerConnection As New Common

#End Region

#Region " Public Functions "

#Region "Administration - Server Log - Functions"
    ''' <summary>
    ''' Returns the log rows not flagged as deleted in a DataSet table named "mslog". It fills the
    ''' DataSet by executing the query on the shared connection and handing the resulting ADO
    ''' recordset to OleDbDataAdapter.Fill. If the query fails, the error is itself logged through
    ''' AddLog and the DataSet is returned without that table.
    ''' </summary>
    Public Function ListServerLog(ByVal strFilter As String) As System.Data.DataSet Implements WelraNex.AdminCustom.ListServerLog
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            ' strFilter is pasted directly after "deleted=0 ", so it must begin with a connective
            ' or clause. For example, "and errorlevel=0 order by logdate" gives "select * from
            ' mslog where deleted=0 and errorlevel=0 order by logdate". An empty filter returns
            ' every non-deleted row.
            rs = ServerConnection.cn.Execute("select * from mslog where deleted=0 " & strFilter)
            da.Fill(ds, rs, "mslog")
            Return ds
        Catch ex As Exception
            ' AddLog swallows its own errors, so a failing insert into mslog cannot replace this
            ' method's empty-DataSet result with an exception.
            AddLog(0, "ListServerLog: " & ex.Message, 0, "")
            Return ds
        End Try
    End Function
    ''' <summary>
    ''' Writes one row to mslog with the given level, message, error number and user name, and the
    ''' deleted flag set to 0, which is what ListServerLog selects on. Every catch block in this
    ''' class calls it with level 0, error number 0 and an empty user name, prefixing the message
    ''' with the method name. Any failure inside the Try is discarded, so logging never turns one
    ''' error into another.
    ''' </summary>
    Public Sub AddLog(ByVal intLevel As Integer, ByVal strMessage As String, ByVal intErrorNumber As Integer, ByVal strUsername As String) Implements WelraNex.AdminCustom.AddLog
        Dim strCurrentDate As String
        Dim strSQL As String

        'check the global connection is active
        ServerConnection.CheckConnection()

        'Make this totaly error tolerant
        Try
            ' The date is built month first with no zero padding. For example, month 3 and day 5
            ' produce "3/5/" followed by the year. The string is then inserted as a quoted
            ' literal, so the database must read it in month/day/year order.
            strCurrentDate = System.DateTime.Now.Month & "/" & System.DateTime.Now.Day & "/" & System.DateTime.Now.Year
            'Single quotes are doubled for the insert statement
            strSQL = "Insert Into mslog (logdate, errorlevel, message, errornumber, username, deleted) Values ('" & strCurrentDate & "', " & intLevel & ", '" & Replace(strMessage, "'", "''") & "'," & intErrorNumber & ", '" & Replace(strUsername, "'", "''") & "',0)"
            ' The result of Execute is not kept, because an insert returns no rows. Any error,
            ' including a message too long for its column, ends in the empty Catch.
            ServerConnection.cn.Execute(strSQL)
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Administration - Country Codes - Functions"
    ''' <summary>
    ''' Returns id, country_name and isactive from countries in a DataSet table named "countries".
    ''' Inactive rows are included unless the filter excludes them. On failure the error is logged,
    ''' the recordset is closed if it was opened, and the DataSet is returned without the table.
    ''' </summary>
    Public Function ListCountries(ByVal strFilter As String) As System.Data.DataSet Implements WelraNex.AdminCustom.ListCountries
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            If strFilter = "" Then
                strFilter = ""
            End If
            ' Here the filter follows the table name directly, unlike ListServerLog. It must
            ' therefore supply its own clause, e.g. "where isactive=1 order by country_name",
            ' which gives "select id, country_name, isactive from countries where isactive=1 order
            ' by country_name".
            rs = ServerConnection.cn.Execute("select id, country_name, isactive from countries " & strFilter)
            da.Fill(ds, rs, "countries")
            Return ds
        Catch ex As Exception
            AddLog(0, "ListCountries: " & ex.Message, 0, "")
            ' rs was created at declaration, so it is never Nothing here. If Execute itself
            ' failed, rs still holds that unopened object, and the state test skips the Close.
            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function
    Public Function AddCountry(ByVal strCountryName As String, ByVal intIsActive As Integer) As Integer Implements WelraNex.AdminCustom.AddCountry
        Dim rs As New ADODB.Recordset
        Dim strNewID As String

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            ' The where clause only limits which existing rows are fetched into the dynamic,
            ' optimistically locked cursor. AddNew appends a row whatever the filter, so
            ' intIsActive here does not affect which row is added.
            rs.Open("Select * From countries Where isactive=" & intIsActive, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rs.AddNew()

            rs.Fields("country_name").Value = strCountryName
            rs.Fields("isactive").Value = intIsActive

            ' Update writes the pending row to the table. It must finish before the identity query
            ' below, or there is no new key to read.
            rs.Update()
            rs.Close()

            ' @@IDENTITY reports the last identity value generated on this connection. That is why
            ' it runs on the same cn straight after Update: another insert on this connection
            ' between the two calls would make it return that row's id instead.
            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            ' strNewID is a String. A NULL identity (DBNull) cannot be converted to String, so
            ' that case raises an exception and ends in the catch with a result of 0, the same
            ' value used for every other failure.
            strNewID = rs.Fields(0).Value
            rs = Nothing
            Return CInt(strNewID)
        Catch ex As Exception
            AddLog(0, "AddCountry: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Overwrites the name and active flag of one country and returns intCountryID, or 0 if no row
    ''' has that id or the write fails. The value 0 alone does not tell the caller which of the two
    ''' happened.
    ''' </summary>
    Public Function UpdateCountry(ByVal intCountryID As Integer, ByVal strCountryName As String, ByVal intIsActive As Integer) As Integer Implements WelraNex.AdminCustom.UpdateCountry
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            ' Opening with a dynamic cursor and optimistic locking makes the fetched row editable
            ' in place. Update below then writes the changed fields back.
            rs.Open("Select * From countries Where id=" & intCountryID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' An empty result sets both BOF and EOF. The method then closes the recordset and
            ' returns 0 before any field is touched, since writing to a field with no current row
            ' would raise an error.
            If rs.BOF Or rs.EOF Then
                rs.Close()
                rs = Nothing
                Return 0
            End If

            rs.Fields("country_name").Value = strCountryName
            rs.Fields("isactive").Value = intIsActive

            rs.Update()
            rs.Close()
            rs = Nothing
            Return intCountryID
        Catch ex As Exception
            AddLog(0, "UpdateCountry: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Sets isactive=0 on one country or on a list of countries, keeping the rows in the table. A
    ''' nonzero intCountryID updates just that id and ignores strCountryListID. An intCountryID of 0
    ''' switches to the comma-separated list. The result is 1 after the updates and 0 if any
    ''' statement fails.
    ''' </summary>
    Public Function InactivateCountry(ByVal intCountryID As Integer, ByVal strCountryListID As String) As Integer Implements WelraNex.AdminCustom.InactivateCountry
        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            If intCountryID = 0 Then
                'multi delete is true
                Dim strItemArr() As String
                Dim intCount As Integer
                ' The list is split on commas only. For example, "3,7," yields "3", "7" and "",
                ' and the empty trailing item is skipped by the test below. An empty list yields a
                ' single empty item, so nothing is updated and the call still returns 1.
                strItemArr = Split(strCountryListID, ",")
                intCount = strItemArr.GetLength(0)

                Dim i As Integer
                For i = 0 To (intCount - 1)
                    ' This string comparison is true for any non-empty item, so only empty items,
                    ' such as those produced by doubled or trailing commas, are skipped.
                    If strItemArr(i) > "" Then
                        ' CInt turns each item into a number before it reaches the SQL, so text
                        ' such as "x" raises an exception rather than entering the statement. The
                        ' statements are not wrapped in a transaction. For example, "3,x,7"
                        ' deactivates 3, then fails on "x", logs the error and returns 0, leaving
                        ' 7 unchanged.
                        ServerConnection.cn.Execute("update countries set isactive=0 where id=" & CInt(strItemArr(i)))
                    End If
                Next
            Else
                'single delete
                ServerConnection.cn.Execute("update countries set isactive=0 where id=" & intCountryID)
            End If

            ' The value 1 only means no statement raised an error. An id that matches no row
            ' updates nothing and still counts as success.
            Return 1
        Catch ex As Exception
            AddLog(0, "InactivateCountry: " & ex.Message, 0, "")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Mirror of InactivateCountry that sets isactive=1. It uses the same single-id or comma-list
    ''' selection, the same skipping of empty items, the same CInt conversion that aborts the
    ''' remaining items on bad input, and the same 1/0 result.
    ''' </summary>
    Public Function ActivateCountry(ByVal intCountryID As Integer, ByVal strCountryListID As String) As Integer Implements WelraNex.AdminCustom.ActivateCountry
        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            If intCountryID = 0 Then
                'multi delete is true
                Dim strItemArr() As String
                Dim intCount As Integer
                strItemArr = Split(strCountryListID, ",")
                intCount = strItemArr.GetLength(0)

                Dim i As Integer
                For i = 0 To (intCount - 1)
                    If strItemArr(i) > "" Then
                        ServerConnection.cn.Execute("update countries set isactive=1 where id=" & CInt(strItemArr(i)))
                    End If
                Next
            Else
                'single delete
                ServerConnection.cn.Execute("update countries set isactive=1 where id=" & intCountryID)
            End If

            Return 1
        Catch ex As Exception
            AddLog(0, "ActivateCountry: " & ex.Message, 0, "")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Returns every column of the country with the given id, in a table named "country" rather
    ''' than the "countries" name used by ListCountries. An unknown id gives a table with no rows,
    ''' not an error.
    ''' </summary>
    Public Function GetCountryForEdit(ByVal intCountryID As Integer) As System.Data.DataSet Implements WelraNex.AdminCustom.GetCountryForEdit
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            rs = ServerConnection.cn.Execute("select * from countries where id=" & intCountryID)
            da.Fill(ds, rs, "country")
            Return ds
        Catch ex As Exception
            AddLog(0, "GetCountryForEdit: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function
#End Region

#Region "Administration - currency - Functions"
    ''' <summary>
    ''' Same shape as ListCountries, over currency_types: id, currency_name and isactive go into a
    ''' table named "currency". The filter text is placed straight after the table name, so it must
    ''' start with its own where or order by clause.
    ''' </summary>
    Public Function ListCurrency(ByVal strFilter As String) As System.Data.DataSet Implements WelraNex.AdminCustom.ListCurrency
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            If strFilter = "" Then
                strFilter = ""
            End If
            rs = ServerConnection.cn.Execute("select id, currency_name, isactive from currency_types " & strFilter)
            da.Fill(ds, rs, "currency")
            Return ds
        Catch ex As Exception
            AddLog(0, "ListCurrency: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function
    ''' <summary>
    ''' Inserts a currency through an updatable recordset and returns the new identity, or 0 on
    ''' failure. As in AddCountry, the isactive filter on the open only narrows the rows fetched,
    ''' and the identity must be read on the same connection right after Update.
    ''' </summary>
    Public Function AddCurrency(ByVal strCurrencyName As String, ByVal intIsActive As Integer) As Integer Implements WelraNex.AdminCustom.AddCurrency
        Dim rs As New ADODB.Recordset
        Dim strNewID As String

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            rs.Open("Select * From currency_types Where isactive=" & intIsActive, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rs.AddNew()

            'values
            rs.Fields("currency_name").Value = strCurrencyName
            rs.Fields("isactive").Value = intIsActive

            rs.Update()
            rs.Close()

            ' The same same-connection @@IDENTITY read as AddCountry. A NULL result fails the
            ' String assignment and returns 0.
            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            strNewID = rs.Fields(0).Value
            rs = Nothing
            Return CInt(strNewID)
        Catch ex As Exception
            AddLog(0, "AddCurrency: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Overwrites currency_name and isactive for one currency row. It returns intCurrencyID, or 0
    ''' when the id matches no row (detected by BOF/EOF before any write) or when the update fails.
    ''' </summary>
    Public Function UpdateCurrency(ByVal intCurrencyID As Integer, ByVal strCurrencyName As String, ByVal intIsActive As Integer) As Integer Implements WelraNex.AdminCustom.UpdateCurrency
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            rs.Open("Select * From currency_types Where id=" & intCurrencyID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.BOF Or rs.EOF Then
                rs.Close()
                rs = Nothing
                Return 0
            End If

            rs.Fields("currency_name").Value = strCurrencyName
            rs.Fields("isactive").Value = intIsActive

            rs.Update()
            rs.Close()
            rs = Nothing
            Return intCurrencyID
        Catch ex As Exception
            AddLog(0, "UpdateCurrency: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Sets isactive=0 on currency_types, either for intCurrencyID or, when that is 0, for each id
    ''' in the comma-separated list. Each item goes through CInt, so a non-numeric item stops the
    ''' loop part way and returns 0. Earlier items stay changed.
    ''' </summary>
    Public Function InactivateCurrency(ByVal intCurrencyID As Integer, ByVal strCurrencyListID As String) As Integer Implements WelraNex.AdminCustom.InactivateCurrency
        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            If intCurrencyID = 0 Then
                'multi delete is true
                Dim strItemArr() As String
                Dim intCount As Integer
                strItemArr = Split(strCurrencyListID, ",")
                intCount = strItemArr.GetLength(0)

                Dim i As Integer
                For i = 0 To (intCount - 1)
                    If strItemArr(i) > "" Then
                        ServerConnection.cn.Execute("update currency_types set isactive=0 where id=" & CInt(strItemArr(i)))
                    End If
                Next
            Else
                'single delete
                ServerConnection.cn.Execute("update currency_types set isactive=0 where id=" & intCurrencyID)
            End If

            Return 1
        Catch ex As Exception
            AddLog(0, "InactivateCurrency: " & ex.Message, 0, "")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Sets isactive=1 on currency_types with the same single-or-list rule as InactivateCurrency.
    ''' An id that matches nothing still returns 1, and a bad list item returns 0 after the items
    ''' before it were already updated.
    ''' </summary>
    Public Function ActivateCurrency(ByVal intCurrencyID As Integer, ByVal strCurrencyListID As String) As Integer Implements WelraNex.AdminCustom.ActivateCurrency
        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            If intCurrencyID = 0 Then
                'multi delete is true
                Dim strItemArr() As String
                Dim intCount As Integer
                strItemArr = Split(strCurrencyListID, ",")
                intCount = strItemArr.GetLength(0)

                Dim i As Integer
                For i = 0 To (intCount - 1)
                    If strItemArr(i) > "" Then
                        ServerConnection.cn.Execute("update currency_types set isactive=1 where id=" & CInt(strItemArr(i)))
                    End If
                Next
            Else
                'single delete
                ServerConnection.cn.Execute("update currency_types set isactive=1 where id=" & intCurrencyID)
            End If

            Return 1
        Catch ex As Exception
            AddLog(0, "ActivateCurrency: " & ex.Message, 0, "")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Returns all columns of one currency row in a table named "currency", the same table name
    ''' ListCurrency uses. An unknown id yields an empty table.
    ''' </summary>
    Public Function GetCurrencyForEdit(ByVal intCurrencyID As Integer) As System.Data.DataSet Implements WelraNex.AdminCustom.GetCurrencyForEdit
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            rs = ServerConnection.cn.Execute("select * from currency_types where id=" & intCurrencyID)
            da.Fill(ds, rs, "currency")
            Return ds
        Catch ex As Exception
            AddLog(0, "GetCurrencyForEdit: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function
#End Region

#Region "Attachments Functions"
    ''' <summary>
    ''' Lists the attachments linked to one parent item in a table named "attachment". The six
    ''' recognised attachment tables each name their link column differently, so each has its own
    ''' query. That column always sits fifth in the select list, after id, filename, filesize and
    ''' category. The fileblob column is left out, so the list carries no file contents.
    ''' ExtractAttachment is the method that returns them.
    ''' </summary>
    Public Function ListAttachments(ByVal strTableName As String, ByVal intItemID As Integer) As System.Data.DataSet Implements WelraNex.AdminCustom.ListAttachments
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            ' The name is lower-cased before matching, so "Contacts_Attach" and "contacts_attach"
            ' select the same query. Only these six exact names are accepted, and the text never
            ' reaches the SQL itself.
            Select Case LCase(strTableName)
                Case "activities_attach"
                    rs = ServerConnection.cn.Execute("Select id, filename, filesize, category, activityid, description From activities_attach Where activityid =" & intItemID)
                Case "contacts_attach"
                    rs = ServerConnection.cn.Execute("Select id, filename, filesize, category, contactid, description From contacts_attach Where contactid =" & intItemID)
                Case "customers_attach"
                    rs = ServerConnection.cn.Execute("Select id, filename, filesize, category, customerid, description From customers_attach Where customerid =" & intItemID)
                Case "oppertunities_attach"
                    rs = ServerConnection.cn.Execute("Select id, filename, filesize, category, oppertunityid, description From oppertunities_attach Where oppertunityid =" & intItemID)
                Case "product_attach"
                    rs = ServerConnection.cn.Execute("Select id, filename, filesize, category, productid, description From product_attach Where productid =" & intItemID)
                Case "supportcase_attach"
                    rs = ServerConnection.cn.Execute("Select id, filename, filesize, category, caseid, description From supportcase_attach Where caseid =" & intItemID)
                ' An unrecognised table name returns the empty DataSet straight away, without a
                ' log entry. The caller therefore cannot tell it apart from an item that has no
                ' attachments.
                Case Else
                    Return ds
            End Select

            ' Fill copies the recordset rows into a DataTable named "attachment" inside ds. The
            ' same table name is used by GetAttachmentForEdit, so callers can read either result
            ' the same way.
            da.Fill(ds, rs, "attachment")

            Return ds
        Catch ex As Exception
            AddLog(0, "ListAttachments: " & strTableName & ": " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function
    ''' <summary>
    ''' Stores a new attachment row, including the file contents passed in strArray, in one of the
    ''' six attachment tables. It returns the new id, or 0 for an unknown table name or any failure.
    ''' The row is written through an updatable recordset, so filename, description and the binary
    ''' array need no SQL quoting.
    ''' </summary>
    Public Function AddAttachment(ByVal strTableName As String, ByVal intItemID As Integer, ByVal strFileName As String, ByVal strFileSize As String, ByVal strCategory As String, ByVal strDescription As String, ByVal strArray As Array) As Integer Implements WelraNex.AdminCustom.AddAttachment
        Dim rs As New ADODB.Recordset
        Dim strNewID As String

        'check the global connection is active
        ServerConnection.CheckConnection()


        Try
            Select Case LCase(strTableName)
                Case "activities_attach"
                    ' "Where id =0" fetches an empty, updatable recordset that still carries the
                    ' full column list with its link column. Existing attachments need not be read
                    ' just to append one, as long as no row in the table has id 0.
                    rs.Open("Select id, filename, filesize, category, activityid, description, fileblob From activities_attach Where id =0", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                Case "contacts_attach"
                    rs.Open("Select id, filename, filesize, category, contactid, description, fileblob From contacts_attach Where id =0", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                Case "customers_attach"
                    rs.Open("Select id, filename, filesize, category, customerid, description, fileblob From customers_attach Where id =0", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                Case "oppertunities_attach"
                    rs.Open("Select id, filename, filesize, category, oppertunityid, description, fileblob From oppertunities_attach Where id =0", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                Case "product_attach"
                    rs.Open("Select id, filename, filesize, category, productid, description, fileblob From product_attach Where id =0", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                Case "supportcase_attach"
                    rs.Open("Select id, filename, filesize, category, caseid, description, fileblob From supportcase_attach Where id =0", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                ' Unknown table names return 0 before anything is opened, so no log entry is
                ' written for them.
                Case Else
                    Return 0
            End Select

            rs.AddNew()

            rs.Fields("filename").Value = strFileName
            rs.Fields("filesize").Value = strFileSize
            rs.Fields("category").Value = strCategory
            ' The link column is set by position because its name differs per table (activityid,
            ' contactid, customerid, oppertunityid, productid, caseid). Index 4 is correct only
            ' while every select above keeps id, filename, filesize and category ahead of that
            ' column. Reordering the list would store intItemID in the wrong field.
            rs.Fields(4).Value = intItemID
            rs.Fields("description").Value = strDescription
            ' The whole array is assigned to the field in one step and written by the Update
            ' below.
            rs.Fields("fileblob").Value = strArray

            rs.Update()
            rs.Close()

            ' The new key comes from @@IDENTITY on the same connection, right after Update, as in
            ' the other Add methods. Clearing strArray afterwards only drops this method's
            ' reference to the array.
            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            strNewID = rs.Fields(0).Value
            rs = Nothing
            strArray = Nothing
            Return CInt(strNewID)
        Catch ex As Exception
            AddLog(0, "AddAttachment: " & strTableName & ": " & ex.Message, 0, "")
            ' This check compares State for equality with adStateOpen. Most other catch blocks in
            ' this class test the open bit with And instead.
            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            rs = Nothing
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Changes only the category and description of an existing attachment. Filename, size, link
    ''' column and stored file stay as they were. It returns intAttachmentID, or 0 for an unknown
    ''' table name, a missing id, or a failed write.
    ''' </summary>
    Public Function UpdateAttachment(ByVal strTableName As String, ByVal intAttachmentID As Integer, ByVal strCategory As String, ByVal strDescription As String) As Integer Implements WelraNex.AdminCustom.UpdateAttachment
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            Select Case LCase(strTableName)
                Case "activities_attach"
                    rs.Open("Select id, filename, filesize, category, activityid, description, fileblob From activities_attach Where id =" & intAttachmentID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                Case "contacts_attach"
                    rs.Open("Select id, filename, filesize, category, contactid, description, fileblob From contacts_attach Where id =" & intAttachmentID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                Case "customers_attach"
                    rs.Open("Select id, filename, filesize, category, customerid, description, fileblob From customers_attach Where id =" & intAttachmentID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                Case "oppertunities_attach"
                    rs.Open("Select id, filename, filesize, category, oppertunityid, description, fileblob From oppertunities_attach Where id =" & intAttachmentID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                Case "product_attach"
                    rs.Open("Select id, filename, filesize, category, productid, description, fileblob From product_attach Where id =" & intAttachmentID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                Case "supportcase_attach"
                    rs.Open("Select id, filename, filesize, category, caseid, description, fileblob From supportcase_attach Where id =" & intAttachmentID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                Case Else
                    Return 0
            End Select

            ' When the id is not in the chosen table, both BOF and EOF are set. The method closes
            ' the recordset and returns 0 without attempting an edit.
            If rs.BOF Or rs.EOF Then
                rs.Close()
                rs = Nothing
                Return 0
            End If

            rs.Fields("category").Value = strCategory
            rs.Fields("description").Value = strDescription

            rs.Update()
            rs.Close()
            rs = Nothing
            Return intAttachmentID
        Catch ex As Exception
            AddLog(0, "UpdateAttachment: " & strTableName & ": " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Permanently deletes one attachment row, file contents included, from the named table. It
    ''' returns 1 whenever the delete statement runs without error, even if no row had that id. It
    ''' returns 0 for an unknown table name or a failed statement.
    ''' </summary>
    Public Function DeleteAttachment(ByVal strTableName As String, ByVal intAttachmentID As Integer) As Integer Implements WelraNex.AdminCustom.DeleteAttachment
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            Select Case LCase(strTableName)
                Case "activities_attach"
                    rs = ServerConnection.cn.Execute("delete From activities_attach Where id =" & intAttachmentID)
                Case "contacts_attach"
                    rs = ServerConnection.cn.Execute("delete From contacts_attach Where id =" & intAttachmentID)
                Case "customers_attach"
                    rs = ServerConnection.cn.Execute("delete From customers_attach Where id =" & intAttachmentID)
                Case "oppertunities_attach"
                    rs = ServerConnection.cn.Execute("delete From oppertunities_attach Where id =" & intAttachmentID)
                Case "product_attach"
                    rs = ServerConnection.cn.Execute("delete From product_attach Where id =" & intAttachmentID)
                Case "supportcase_attach"
                    rs = ServerConnection.cn.Execute("delete From supportcase_attach Where id =" & intAttachmentID)
                Case Else
                    Return 0
            End Select
            Return 1
        Catch ex As Exception
            AddLog(0, "DeleteAttachment: " & strTableName & ": " & ex.Message, 0, "")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Returns one attachment row including fileblob, in a table named "attachmentfile", so the
    ''' caller can rebuild the stored file from it. The table name is checked against the same six
    ''' names as the other attachment methods. An unknown name or a missing id gives a DataSet
    ''' without rows.
    ''' </summary>
    Public Function ExtractAttachment(ByVal strTableName As String, ByVal intFileID As Integer) As System.Data.DataSet Implements WelraNex.AdminCustom.ExtractAttachment
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            Select Case LCase(strTableName)
                Case "activities_attach"
                    rs = ServerConnection.cn.Execute("Select id, filename, filesize, category, activityid, description, fileblob From activities_attach Where id =" & intFileID)
                Case "contacts_attach"
                    rs = ServerConnection.cn.Execute("Select id, filename, filesize, category, contactid, description, fileblob From contacts_attach Where id =" & intFileID)
                Case "customers_attach"
                    rs = ServerConnection.cn.Execute("Select id, filename, filesize, category, customerid, description, fileblob From customers_attach Where id =" & intFileID)
                Case "oppertunities_attach"
                    rs = ServerConnection.cn.Execute("Select id, filename, filesize, category, oppertunityid, description, fileblob From oppertunities_attach Where id =" & intFileID)
                Case "product_attach"
                    rs = ServerConnection.cn.Execute("Select id, filename, filesize, category, productid, description, fileblob From product_attach Where id =" & intFileID)
                Case "supportcase_attach"
                    rs = ServerConnection.cn.Execute("Select id, filename, filesize, category, caseid, description, fileblob From supportcase_attach Where id =" & intFileID)
                Case Else
                    Return ds
            End Select

            da.Fill(ds, rs, "attachmentfile")

            Return ds
        Catch ex As Exception
            AddLog(0, "ExtractAttachment: " & strTableName & ": " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function
    ''' <summary>
    ''' Returns the metadata of one attachment, without fileblob, in a table named "attachment". The
    ''' columns are the same as in ListAttachments, but the row is selected by attachment id instead
    ''' of by parent item.
    ''' </summary>
    Public Function GetAttachmentForEdit(ByVal strTableName As String, ByVal intAttachID As Integer) As System.Data.DataSet Implements WelraNex.AdminCustom.GetAttachmentForEdit
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            Select Case LCase(strTableName)
                Case "activities_attach"
                    rs = ServerConnection.cn.Execute("Select id, filename, filesize, category, activityid, description From activities_attach Where id =" & intAttachID)
                Case "contacts_attach"
                    rs = ServerConnection.cn.Execute("Select id, filename, filesize, category, contactid, description From contacts_attach Where id =" & intAttachID)
                Case "customers_attach"
                    rs = ServerConnection.cn.Execute("Select id, filename, filesize, category, customerid, description From customers_attach Where id =" & intAttachID)
                Case "oppertunities_attach"
                    rs = ServerConnection.cn.Execute("Select id, filename, filesize, category, oppertunityid, description From oppertunities_attach Where id =" & intAttachID)
                Case "product_attach"
                    rs = ServerConnection.cn.Execute("Select id, filename, filesize, category, productid, description From product_attach Where id =" & intAttachID)
                Case "supportcase_attach"
                    rs = ServerConnection.cn.Execute("Select id, filename, filesize, category, caseid, description From supportcase_attach Where id =" & intAttachID)
                Case Else
                    Return ds
            End Select

            da.Fill(ds, rs, "attachment")

            Return ds
        Catch ex As Exception
            AddLog(0, "GetAttachmentForEdit: " & strTableName & ": " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function
    ''' <summary>
    ''' Returns the distinct category values already used in one attachment table, in a table named
    ''' "attachcat". GROUP BY yields one row per category, and rows whose category is NULL are
    ''' collected into a single NULL row.
    ''' </summary>
    Public Function ListAttachmentCategory(ByVal strTableName As String) As System.Data.DataSet Implements WelraNex.AdminCustom.ListAttachmentCategory
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            Select Case LCase(strTableName)
                Case "activities_attach"
                    rs = ServerConnection.cn.Execute("Select category From activities_attach group by category")
                Case "contacts_attach"
                    rs = ServerConnection.cn.Execute("Select category From contacts_attach group by category")
                Case "customers_attach"
                    rs = ServerConnection.cn.Execute("Select category From customers_attach group by category")
                Case "oppertunities_attach"
                    rs = ServerConnection.cn.Execute("Select category From oppertunities_attach group by category")
                Case "product_attach"
                    rs = ServerConnection.cn.Execute("Select category From product_attach group by category")
                Case "supportcase_attach"
                    rs = ServerConnection.cn.Execute("Select category From supportcase_attach group by category")
                Case Else
                    Return ds
            End Select

            da.Fill(ds, rs, "attachcat")

            Return ds
        Catch ex As Exception
            AddLog(0, "ListAttachmentCategory: " & strTableName & ": " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function
#End Region

#Region "Administration - EMail Template - Functions"
    ''' <summary>
    ''' Returns every column of mailtemplate in a table named "templates". The filter text is
    ''' appended straight after the table name, so it must carry its own where or order by clause,
    ''' e.g. "where userid=4" becomes "select * from mailtemplate where userid=4".
    ''' </summary>
    Public Function ListEMailTemplates(ByVal strFilter As String) As System.Data.DataSet Implements WelraNex.AdminCustom.ListEMailTemplates
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            If strFilter = "" Then
                strFilter = ""
            End If
            rs = ServerConnection.cn.Execute("select * from mailtemplate " & strFilter)
            da.Fill(ds, rs, "templates")
            Return ds
        Catch ex As Exception
            AddLog(0, "ListEMailTemplates: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function
    ''' <summary>
    ''' Adds a mail template (name, description, subject, body and owning user id) and returns its
    ''' new id, or 0 on failure. Writing through recordset fields lets the subject and body contain
    ''' quotes without escaping.
    ''' </summary>
    Public Function AddEMailTemplate(ByVal strTemplateName As String, ByVal strTemplateDescription As String, ByVal strMailSubject As String, ByVal strMailBody As String, ByVal intUserID As Integer) As Integer Implements WelraNex.AdminCustom.AddEMailTemplate
        Dim rs As New ADODB.Recordset
        Dim strNewID As String

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            ' The open has no where clause, so the dynamic cursor is opened over the whole
            ' mailtemplate table before AddNew appends the new row.
            rs.Open("Select * From mailtemplate", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rs.AddNew()

            'values
            rs.Fields("templatename").Value = strTemplateName
            rs.Fields("templatedescription").Value = strTemplateDescription
            rs.Fields("mailsubject").Value = strMailSubject
            rs.Fields("mailbody").Value = strMailBody
            rs.Fields("userid").Value = intUserID

            rs.Update()
            rs.Close()

            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            strNewID = rs.Fields(0).Value
            rs = Nothing
            Return CInt(strNewID)
        Catch ex As Exception
            AddLog(0, "AddEMailTemplate: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Overwrites all five editable template columns of one row, including userid. It returns
    ''' intTemplateID, or 0 when no row has that id or the write fails.
    ''' </summary>
    Public Function UpdateEMailTemplate(ByVal intTemplateID As Integer, ByVal strTemplateName As String, ByVal strTemplateDescription As String, ByVal strMailSubject As String, ByVal strMailBody As String, ByVal intUserID As Integer) As Integer Implements WelraNex.AdminCustom.UpdateEMailTemplate
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            rs.Open("Select * From mailtemplate Where id=" & intTemplateID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.BOF Or rs.EOF Then
                rs.Close()
                rs = Nothing
                Return 0
            End If

            rs.Fields("templatename").Value = strTemplateName
            rs.Fields("templatedescription").Value = strTemplateDescription
            rs.Fields("mailsubject").Value = strMailSubject
            rs.Fields("mailbody").Value = strMailBody
            rs.Fields("userid").Value = intUserID

            rs.Update()
            rs.Close()
            rs = Nothing
            Return intTemplateID
        Catch ex As Exception
            AddLog(0, "UpdateEMailTemplate: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Permanently deletes mail templates, unlike the country and currency methods, which only flip
    ''' isactive. It uses the same selection rule: a nonzero intTemplateID deletes that row, and 0
    ''' switches to the comma-separated list. A non-numeric item stops the loop and returns 0 after
    ''' earlier deletions have already been made.
    ''' </summary>
    Public Function DeleteEMailTemplate(ByVal intTemplateID As Integer, ByVal strTemplateListID As String) As Integer Implements WelraNex.AdminCustom.DeleteEMailTemplate
        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            If intTemplateID = 0 Then
                'multi delete is true
                Dim strItemArr() As String
                Dim intCount As Integer
                strItemArr = Split(strTemplateListID, ",")
                intCount = strItemArr.GetLength(0)

                Dim i As Integer
                For i = 0 To (intCount - 1)
                    If strItemArr(i) > "" Then
                        ServerConnection.cn.Execute("delete from mailtemplate Where id=" & CInt(strItemArr(i)))
                    End If
                Next
            Else
                'single delete
                ServerConnection.cn.Execute("delete from mailtemplate Where id=" & intTemplateID)
            End If

            Return 1
        Catch ex As Exception
            AddLog(0, "DeleteEMailTemplate: " & ex.Message, 0, "")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Returns all columns of one template in a table named "mailtemplate". An unknown id gives an
    ''' empty table.
    ''' </summary>
    Public Function GetEMailTemplateForEdit(ByVal intTemplateID As Integer) As System.Data.DataSet Implements WelraNex.AdminCustom.GetEMailTemplateForEdit
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            rs = ServerConnection.cn.Execute("select * from mailtemplate where id=" & intTemplateID)
            da.Fill(ds, rs, "mailtemplate")
            Return ds
        Catch ex As Exception
            AddLog(0, "GetEMailTemplateForEdit: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function
#End Region

#Region "Administration - Query Database - Functions"
    ''' <summary>
    ''' Runs whatever SQL text the caller passes and returns its rows in a table named "query". An
    ''' empty string returns an empty DataSet without touching the database. Any error is logged and
    ''' also yields the DataSet without that table.
    ''' </summary>
    Public Function QueryDB(ByVal strSQLQuery As String) As System.Data.DataSet Implements WelraNex.AdminCustom.QueryDB
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            If strSQLQuery = "" Then
                Return ds
            Else
                rs = ServerConnection.cn.Execute(strSQLQuery)
            End If

            ' Fill reads the recordset that Execute returned. Only a statement that produces rows
            ' gives the table any content.
            da.Fill(ds, rs, "query")
            Return ds
        Catch ex As Exception
            AddLog(0, "QueryDB: " & ex.Message, 0, "")
            rs = Nothing
            Return ds
        End Try
    End Function
    ''' <summary>
    ''' Runs a statement whose rows are not needed and reports the outcome as text. It returns an
    ''' empty string after a statement that raised no error, "No Query String" for empty input, and
    ''' "Query Error - " followed by the provider's message on failure. The same message is also
    ''' written to mslog.
    ''' </summary>
    Public Function QueryExecuteDB(ByVal strSQLQuery As String) As String Implements WelraNex.AdminCustom.QueryExecuteDB
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            If strSQLQuery = "" Then
                Return "No Query String"
            Else
                ' The recordset returned by Execute is discarded, so any rows the statement
                ' produces are not passed back to the caller.
                rs = ServerConnection.cn.Execute(strSQLQuery)
            End If

            rs = Nothing
            Return ""
        Catch ex As Exception
            AddLog(0, "QueryExecuteDB: " & ex.Message, 0, "")
            rs = Nothing
            Return "Query Error - " & ex.Message
        End Try
    End Function
#End Region

#Region "Administration - Main List Values - Functions"
    ''' <summary>
    ''' Returns one of the five ordered list tables (id, its name column, ordervalue), sorted by
    ''' ordervalue, in a table named "listvalues". The name column differs per table: typename,
    ''' importancename, statusname or catname. Callers must therefore read it by position or handle
    ''' each name.
    ''' </summary>
    Public Function ListLisValues(ByVal strDBTable As String) As System.Data.DataSet Implements WelraNex.AdminCustom.ListLisValues
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            If strDBTable = "" Then
                Return ds
            Else
                ' The match is case-sensitive, since strDBTable is not lower-cased as in the
                ' attachment methods. There is no Case Else, so an unrecognised name reaches Fill
                ' with the unopened Recordset created at the top.
                Select Case strDBTable
                    Case "activities_types"
                        rs = ServerConnection.cn.Execute("select id, typename, ordervalue from activities_types order by ordervalue")
                    Case "todo_importance"
                        rs = ServerConnection.cn.Execute("select id, importancename, ordervalue from todo_importance order by ordervalue")
                    Case "oppertunities_status"
                        rs = ServerConnection.cn.Execute("select id, statusname, ordervalue from oppertunities_status order by ordervalue")
                    Case "supportcase_status"
                        rs = ServerConnection.cn.Execute("select id, statusname, ordervalue from supportcase_status order by ordervalue")
                    Case "customers_cat"
                        rs = ServerConnection.cn.Execute("select id, catname, ordervalue from customers_cat order by ordervalue")
                End Select
            End If

            da.Fill(ds, rs, "listvalues")
            Return ds
        Catch ex As Exception
            AddLog(0, "ListLisValues: " & strDBTable & ": " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function

    ''' <summary>
    ''' Appends a value and its sort position to one of the five list tables and returns the new id.
    ''' It returns 0 for an unknown table name or a failure. Each case opens the table, adds the
    ''' row, writes and closes it before the shared identity read below.
    ''' </summary>
    Public Function AddListValues(ByVal strDBTable As String, ByVal strValue As String, ByVal intOrderValue As Integer) As Integer Implements WelraNex.AdminCustom.AddListValues
        Dim rs As New ADODB.Recordset
        Dim strNewID As String

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            Select Case strDBTable
                Case "activities_types"
                    rs.Open("select id, typename, ordervalue from activities_types", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.AddNew()
                    rs.Fields("typename").Value = strValue
                    rs.Fields("ordervalue").Value = intOrderValue
                    rs.Update()
                    rs.Close()
                Case "todo_importance"
                    rs.Open("select id, importancename, ordervalue from todo_importance", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.AddNew()
                    rs.Fields("importancename").Value = strValue
                    rs.Fields("ordervalue").Value = intOrderValue
                    rs.Update()
                    rs.Close()
                Case "oppertunities_status"
                    rs.Open("select id, statusname, ordervalue from oppertunities_status", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.AddNew()
                    rs.Fields("statusname").Value = strValue
                    rs.Fields("ordervalue").Value = intOrderValue
                    rs.Update()
                    rs.Close()
                Case "supportcase_status"
                    rs.Open("select id, statusname, ordervalue from supportcase_status", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.AddNew()
                    rs.Fields("statusname").Value = strValue
                    rs.Fields("ordervalue").Value = intOrderValue
                    rs.Update()
                    rs.Close()
                Case "customers_cat"
                    rs.Open("select id, catname, ordervalue from customers_cat", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.AddNew()
                    rs.Fields("catname").Value = strValue
                    rs.Fields("ordervalue").Value = intOrderValue
                    rs.Update()
                    rs.Close()
                Case Else
                    Return 0
            End Select

            ' All five cases fall through to this one @@IDENTITY read. It returns the key of
            ' whichever row the case just inserted, because nothing else runs on the connection in
            ' between.
            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            strNewID = rs.Fields(0).Value
            rs = Nothing
            Return CInt(strNewID)
        Catch ex As Exception
            AddLog(0, "AddListValues: " & strDBTable & ": " & ex.Message, 0, "")
            rs = Nothing
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Renames one list value and changes its ordervalue. It returns intValueID on success. It
    ''' returns 0 when the table name is unknown, when no row has that id (caught by the BOF/EOF
    ''' test inside each case), or when the write fails.
    ''' </summary>
    Public Function UpdateLisValues(ByVal strDBTable As String, ByVal intValueID As Integer, ByVal strValue As String, ByVal intOrderValue As Integer) As Integer Implements WelraNex.AdminCustom.UpdateLisValues
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            Select Case strDBTable
                Case "activities_types"
                    rs.Open("select id, typename, ordervalue from activities_types where id=" & intValueID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rs.BOF Or rs.EOF Then
                        rs.Close()
                        rs = Nothing
                        Return 0
                    End If
                    rs.Fields("typename").Value = strValue
                    rs.Fields("ordervalue").Value = intOrderValue
                    rs.Update()
                    rs.Close()
                Case "todo_importance"
                    rs.Open("select id, importancename, ordervalue from todo_importance where id=" & intValueID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rs.BOF Or rs.EOF Then
                        rs.Close()
                        rs = Nothing
                        Return 0
                    End If
                    rs.Fields("importancename").Value = strValue
                    rs.Fields("ordervalue").Value = intOrderValue
                    rs.Update()
                    rs.Close()
                Case "oppertunities_status"
                    rs.Open("select id, statusname, ordervalue from oppertunities_status where id=" & intValueID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rs.BOF Or rs.EOF Then
                        rs.Close()
                        rs = Nothing
                        Return 0
                    End If
                    rs.Fields("statusname").Value = strValue
                    rs.Fields("ordervalue").Value = intOrderValue
                    rs.Update()
                    rs.Close()
                Case "supportcase_status"
                    rs.Open("select id, statusname, ordervalue from supportcase_status where id=" & intValueID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rs.BOF Or rs.EOF Then
                        rs.Close()
                        rs = Nothing
                        Return 0
                    End If
                    rs.Fields("statusname").Value = strValue
                    rs.Fields("ordervalue").Value = intOrderValue
                    rs.Update()
                    rs.Close()
                Case "customers_cat"
                    rs.Open("select id, catname, ordervalue from customers_cat where id=" & intValueID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rs.BOF Or rs.EOF Then
                        rs.Close()
                        rs = Nothing
                        Return 0
                    End If
                    rs.Fields("catname").Value = strValue
                    rs.Fields("ordervalue").Value = intOrderValue
                    rs.Update()
                    rs.Close()
                Case Else
                    Return 0
            End Select

            ' This is reached only after one of the five cases updated and closed its recordset.
            ' Every other path has already returned.
            rs = Nothing
            Return intValueID
        Catch ex As Exception
            AddLog(0, "UpdateLisValues: " & strDBTable & ": " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Permanently deletes one list value and returns 1 if the statement ran. It does not check
    ''' whether other rows still point at the value. CheckDeleteLisValues reports that, and any such
    ''' check is up to the caller.
    ''' </summary>
    Public Function DeleteLisValues(ByVal strDBTable As String, ByVal intValueID As Integer) As Integer Implements WelraNex.AdminCustom.DeleteLisValues
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            Select Case strDBTable
                Case "activities_types"
                    rs = ServerConnection.cn.Execute("delete from activities_types where id=" & intValueID)
                Case "todo_importance"
                    rs = ServerConnection.cn.Execute("delete from todo_importance where id=" & intValueID)
                Case "oppertunities_status"
                    rs = ServerConnection.cn.Execute("delete from oppertunities_status where id=" & intValueID)
                Case "supportcase_status"
                    rs = ServerConnection.cn.Execute("delete from supportcase_status where id=" & intValueID)
                Case "customers_cat"
                    rs = ServerConnection.cn.Execute("delete from customers_cat where id=" & intValueID)
                Case Else
                    Return 0
            End Select

            Return 1
        Catch ex As Exception
            AddLog(0, "DeleteLisValues: " & strDBTable & ": " & ex.Message, 0, "")
            Return 0
        End Try
    End Function
    Public Function CheckDeleteLisValues(ByVal strDBTable As String, ByVal intValueID As Integer) As Integer Implements WelraNex.AdminCustom.CheckDeleteLisValues
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            Select Case strDBTable
                Case "activities_types"
                    ' For example, if two activities have typeid 5, this query for value 5 returns
                    ' two rows, EOF is false and the method returns 1. With no such activities,
                    ' BOF and EOF are both set and it returns 0.
                    rs.Open("select id, typeid from activities where typeid=" & intValueID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rs.BOF Or rs.EOF Then
                        rs.Close()
                        rs = Nothing
                        Return 0
                    Else
                        rs.Close()
                        rs = Nothing
                        Return 1
                    End If
                Case "todo_importance"
                    rs.Open("select id, importanceid from todo_list where importanceid=" & intValueID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rs.BOF Or rs.EOF Then
                        rs.Close()
                        rs = Nothing
                        Return 0
                    Else
                        rs.Close()
                        rs = Nothing
                        Return 1
                    End If
                Case "oppertunities_status"
                    rs.Open("select id, statusid from oppertunities where statusid=" & intValueID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rs.BOF Or rs.EOF Then
                        rs.Close()
                        rs = Nothing
                        Return 0
                    Else
                        rs.Close()
                        rs = Nothing
                        Return 1
                    End If
                Case "supportcase_status"
                    rs.Open("select id, statusid from supportcases where statusid=" & intValueID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rs.BOF Or rs.EOF Then
                        rs.Close()
                        rs = Nothing
                        Return 0
                    Else
                        rs.Close()
                        rs = Nothing
                        Return 1
                    End If
                Case "customers_cat"
                    rs.Open("select id, catid from customers where catid=" & intValueID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rs.BOF Or rs.EOF Then
                        rs.Close()
                        rs = Nothing
                        Return 0
                    Else
                        rs.Close()
                        rs = Nothing
                        Return 1
                    End If
                Case Else
                    Return 0
            End Select
        Catch ex As Exception
            AddLog(0, "CheckDeleteLisValues: " & strDBTable & ": " & ex.Message, 0, "")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Returns one list value row (id, its name column, ordervalue) in a table named "listvalue".
    ''' Table names match case-sensitively and there is no Case Else, as in ListLisValues.
    ''' </summary>
    Public Function GetListValueEdit(ByVal strDBTable As String, ByVal intValueID As Integer) As System.Data.DataSet Implements WelraNex.AdminCustom.GetListValueEdit
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            Select Case strDBTable
                Case "activities_types"
                    rs = ServerConnection.cn.Execute("select id, typename, ordervalue from activities_types where id=" & intValueID)
                Case "todo_importance"
                    rs = ServerConnection.cn.Execute("select id, importancename, ordervalue from todo_importance where id=" & intValueID)
                Case "oppertunities_status"
                    rs = ServerConnection.cn.Execute("select id, statusname, ordervalue from oppertunities_status where id=" & intValueID)
                Case "supportcase_status"
                    rs = ServerConnection.cn.Execute("select id, statusname, ordervalue from supportcase_status where id=" & intValueID)
                Case "customers_cat"
                    rs = ServerConnection.cn.Execute("select id, catname, ordervalue from customers_cat where id=" & intValueID)
            End Select

            da.Fill(ds, rs, "listvalue")
            Return ds
        Catch ex As Exception
            AddLog(0, "GetListValueEdit: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function
#End Region

#Region "Search Functions"
    ''' <summary>
    ''' Runs a caller-built search made of one or more SQL statements separated by semicolons. All
    ''' their rows are collected in a single table named "searchresults". An empty query returns an
    ''' empty DataSet.
    ''' </summary>
    Public Function ListSearch(ByVal strSearchQuery As String) As System.Data.DataSet Implements WelraNex.AdminCustom.ListSearch
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            If strSearchQuery = "" Then
                Return ds
            Else
                'parse the string and execute each section, split only at the semicolons outside
                'quoted values: a searched text may hold one
                Dim strItemArr() As String
                Dim intCount As Integer
                ' The lookahead accepts a semicolon only if an even number of single quotes
                ' follows it up to the end of the string, which places it outside any quoted
                ' literal. For example, in "select * from a where n='x;y'; select * from b", the
                ' first semicolon has one quote after it and is kept. The second has none after
                ' it, so the text splits into two statements. A doubled '' inside a literal counts
                ' as two quotes and keeps the parity right.
                strItemArr = System.Text.RegularExpressions.Regex.Split(strSearchQuery, ";(?=(?:[^']*'[^']*')*[^']*$)")
                intCount = strItemArr.GetLength(0)

                Dim i As Integer
                For i = 0 To (intCount - 1)
                    ' A trailing semicolon produces an empty final item, and this test skips it
                    ' instead of executing empty text.
                    If strItemArr(i) > "" Then
                        rs = ServerConnection.cn.Execute(strItemArr(i))
                        ' Every statement fills the same "searchresults" table, so rows from later
                        ' statements are added after earlier ones. Columns that only a later
                        ' statement returns are added to the table as well. If one statement
                        ' fails, the DataSet returned from the catch still holds the rows of the
                        ' statements that ran before it.
                        da.Fill(ds, rs, "searchresults")
                    End If
                Next
            End If

            ' Reached after every item was executed, or at once for a query made only of empty
            ' items.
            Return ds
        Catch ex As Exception
            AddLog(0, "ListSearch: " & ex.Message, 0, "")
            rs = Nothing
            Return ds
        End Try
    End Function
#End Region

#Region "Administration - Custom Fields & Listvalues - Functions"
    ''' <summary>
    ''' Returns all columns of one of the four custom-field definition tables, sorted by ordervalue,
    ''' in a table named "customfields". The name must match one of the four cases exactly. Any
    ''' other non-empty name reaches Fill with the unopened Recordset created at the top.
    ''' </summary>
    Public Function ListCustomFields(ByVal strDBTable As String) As System.Data.DataSet Implements WelraNex.AdminCustom.ListCustomFields
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            If strDBTable = "" Then
                Return ds
            Else
                Select Case strDBTable
                    Case "contacts_cusfields"
                        rs = ServerConnection.cn.Execute("Select * From contacts_cusfields Order By ordervalue")
                    Case "customers_cusfields"
                        rs = ServerConnection.cn.Execute("Select * From customers_cusfields Order By ordervalue")
                    Case "oppertunities_cusfields"
                        rs = ServerConnection.cn.Execute("Select * From oppertunities_cusfields Order By ordervalue")
                    Case "supportcase_cusfields"
                        rs = ServerConnection.cn.Execute("Select * From supportcase_cusfields Order By ordervalue")
                End Select

                da.Fill(ds, rs, "customfields")

                Return ds
            End If
        Catch ex As Exception
            AddLog(0, "ListCustomFields: " & strDBTable & ": " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function
    ''' <summary>
    ''' Adds a custom field definition (name, code, type, format, size and sort order) to one of the
    ''' four definition tables. It returns its new identity, or 0 for an unknown table name or a
    ''' failure. The four cases differ only in the table opened.
    ''' </summary>
    Public Function AddCustomField(ByVal strDBTable As String, ByVal strFieldName As String, ByVal strFieldCode As String, ByVal strFieldType As String, ByVal intOrder As Integer, ByVal strFieldFormat As String, ByVal strFieldSize As String) As Integer Implements WelraNex.AdminCustom.AddCustomField
        Dim rs As New ADODB.Recordset
        Dim strNewID As String

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            Select Case strDBTable
                Case "contacts_cusfields"
                    rs.Open("select * from contacts_cusfields", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.AddNew()
                    rs.Fields("fieldname").Value = strFieldName
                    rs.Fields("fieldcode").Value = strFieldCode
                    rs.Fields("fieldtype").Value = strFieldType
                    rs.Fields("fieldformat").Value = strFieldFormat
                    rs.Fields("fieldsize").Value = strFieldSize
                    rs.Fields("ordervalue").Value = intOrder
                    rs.Update()
                    rs.Close()
                Case "customers_cusfields"
                    rs.Open("select * from customers_cusfields", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.AddNew()
                    rs.Fields("fieldname").Value = strFieldName
                    rs.Fields("fieldcode").Value = strFieldCode
                    rs.Fields("fieldtype").Value = strFieldType
                    rs.Fields("fieldformat").Value = strFieldFormat
                    rs.Fields("fieldsize").Value = strFieldSize
                    rs.Fields("ordervalue").Value = intOrder
                    rs.Update()
                    rs.Close()
                Case "oppertunities_cusfields"
                    rs.Open("select * from oppertunities_cusfields", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.AddNew()
                    rs.Fields("fieldname").Value = strFieldName
                    rs.Fields("fieldcode").Value = strFieldCode
                    rs.Fields("fieldtype").Value = strFieldType
                    rs.Fields("fieldformat").Value = strFieldFormat
                    rs.Fields("fieldsize").Value = strFieldSize
                    rs.Fields("ordervalue").Value = intOrder
                    rs.Update()
                    rs.Close()
                Case "supportcase_cusfields"
                    rs.Open("select * from supportcase_cusfields", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.AddNew()
                    rs.Fields("fieldname").Value = strFieldName
                    rs.Fields("fieldcode").Value = strFieldCode
                    rs.Fields("fieldtype").Value = strFieldType
                    rs.Fields("fieldformat").Value = strFieldFormat
                    rs.Fields("fieldsize").Value = strFieldSize
                    rs.Fields("ordervalue").Value = intOrder
                    rs.Update()
                    rs.Close()
                Case Else
                    Return 0
            End Select

            ' Shared identity read for whichever case inserted a row. It must stay directly after
            ' the Select so no other statement runs on the connection in between.
            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            strNewID = rs.Fields(0).Value
            rs = Nothing
            Return CInt(strNewID)
        Catch ex As Exception
            AddLog(0, "AddCustomField: " & strDBTable & ": " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Overwrites every editable column of one custom field definition and returns intFieldID, or 0
    ''' on an unknown table or a failure. Unlike UpdateCountry, these cases do not test BOF/EOF
    ''' before writing.
    ''' </summary>
    Public Function UpdateCustomField(ByVal strDBTable As String, ByVal intFieldID As Integer, ByVal strFieldName As String, ByVal strFieldCode As String, ByVal strFieldType As String, ByVal intOrder As Integer, ByVal strFieldFormat As String, ByVal strFieldSize As String) As Integer Implements WelraNex.AdminCustom.UpdateCustomField
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            Select Case strDBTable
                Case "contacts_cusfields"
                    rs.Open("select * from contacts_cusfields where id=" & intFieldID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    ' When intFieldID matches no row, the recordset has no current record and
                    ' setting a field raises an ADO error. The catch then logs it and returns 0,
                    ' so a missing id still ends as 0, but through the error path.
                    rs.Fields("FieldName").Value = strFieldName
                    rs.Fields("FieldCode").Value = strFieldCode
                    rs.Fields("FieldType").Value = strFieldType
                    rs.Fields("FieldFormat").Value = strFieldFormat
                    rs.Fields("FieldSize").Value = strFieldSize
                    rs.Fields("ordervalue").Value = intOrder
                    rs.Update()
                    rs.Close()
                Case "customers_cusfields"
                    rs.Open("select * from customers_cusfields where id=" & intFieldID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.Fields("FieldName").Value = strFieldName
                    rs.Fields("FieldCode").Value = strFieldCode
                    rs.Fields("FieldType").Value = strFieldType
                    rs.Fields("FieldFormat").Value = strFieldFormat
                    rs.Fields("FieldSize").Value = strFieldSize
                    rs.Fields("ordervalue").Value = intOrder
                    rs.Update()
                    rs.Close()
                Case "oppertunities_cusfields"
                    rs.Open("select * from oppertunities_cusfields where id=" & intFieldID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.Fields("FieldName").Value = strFieldName
                    rs.Fields("FieldCode").Value = strFieldCode
                    rs.Fields("FieldType").Value = strFieldType
                    rs.Fields("FieldFormat").Value = strFieldFormat
                    rs.Fields("FieldSize").Value = strFieldSize
                    rs.Fields("ordervalue").Value = intOrder
                    rs.Update()
                    rs.Close()
                Case "supportcase_cusfields"
                    rs.Open("select * from supportcase_cusfields where id=" & intFieldID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.Fields("FieldName").Value = strFieldName
                    rs.Fields("FieldCode").Value = strFieldCode
                    rs.Fields("FieldType").Value = strFieldType
                    rs.Fields("FieldFormat").Value = strFieldFormat
                    rs.Fields("FieldSize").Value = strFieldSize
                    rs.Fields("ordervalue").Value = intOrder
                    rs.Update()
                    rs.Close()
                Case Else
                    Return 0
            End Select

            rs = Nothing
            Return intFieldID
        Catch ex As Exception
            AddLog(0, "UpdateCustomField: " & strDBTable & ": " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Permanently deletes one custom field definition. Only the definition row is removed here.
    ''' Its list values in the matching *_cusfieldlist table are left for
    ''' DeleteCustomFieldsListValue. An unrecognised table name falls through the Select without
    ''' running anything and still returns 1.
    ''' </summary>
    Public Function DeleteCustomFields(ByVal strDBTable As String, ByVal intValueID As Integer) As Integer Implements WelraNex.AdminCustom.DeleteCustomFields
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            Select Case strDBTable
                Case "contacts_cusfields"
                    rs = ServerConnection.cn.Execute("delete from contacts_cusfields where id=" & intValueID)
                Case "customers_cusfields"
                    rs = ServerConnection.cn.Execute("delete from customers_cusfields where id=" & intValueID)
                Case "oppertunities_cusfields"
                    rs = ServerConnection.cn.Execute("delete from oppertunities_cusfields where id=" & intValueID)
                Case "supportcase_cusfields"
                    rs = ServerConnection.cn.Execute("delete from supportcase_cusfields where id=" & intValueID)
            End Select

            Return 1
        Catch ex As Exception
            AddLog(0, "DeleteCustomFields: " & strDBTable & ": " & ex.Message, 0, "")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Returns all columns of one custom field definition in a table named "customfield". As in the
    ''' other custom-field readers, there is no Case Else for unknown names.
    ''' </summary>
    Public Function GetCustomFieldEdit(ByVal strDBTable As String, ByVal intValueID As Integer) As System.Data.DataSet Implements WelraNex.AdminCustom.GetCustomFieldEdit
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            Select Case strDBTable
                Case "contacts_cusfields"
                    rs = ServerConnection.cn.Execute("select * from contacts_cusfields where id=" & intValueID)
                Case "customers_cusfields"
                    rs = ServerConnection.cn.Execute("select * from customers_cusfields where id=" & intValueID)
                Case "oppertunities_cusfields"
                    rs = ServerConnection.cn.Execute("select * from oppertunities_cusfields where id=" & intValueID)
                Case "supportcase_cusfields"
                    rs = ServerConnection.cn.Execute("select * from supportcase_cusfields where id=" & intValueID)
            End Select

            da.Fill(ds, rs, "customfield")
            Return ds
        Catch ex As Exception
            AddLog(0, "GetCustomFieldEdit: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function
    ''' <summary>
    ''' Lists the selectable values of one custom field, sorted by ordervalue, in a table named
    ''' "customfieldlistvalues". The caller passes the definition table name and the field id. Each
    ''' name selects the matching *_cusfieldlist table, whose rows are tied to the field through
    ''' fieldid.
    ''' </summary>
    Public Function ListCustomFieldListValues(ByVal strDBTable As String, ByVal intValueID As Integer) As System.Data.DataSet Implements WelraNex.AdminCustom.ListCustomFieldListValues
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            If strDBTable = "" Then
                Return ds
            Else
                Select Case strDBTable
                    Case "contacts_cusfields"
                        rs = ServerConnection.cn.Execute("Select * From contacts_cusfieldlist Where fieldid =" & intValueID & " Order By ordervalue")
                    Case "customers_cusfields"
                        rs = ServerConnection.cn.Execute("Select * From customers_cusfieldlist Where fieldid =" & intValueID & " Order By ordervalue")
                    Case "oppertunities_cusfields"
                        rs = ServerConnection.cn.Execute("Select * From oppertunities_cusfieldlist Where fieldid =" & intValueID & " Order By ordervalue")
                    Case "supportcase_cusfields"
                        rs = ServerConnection.cn.Execute("Select * From supportcase_cusfieldlist Where fieldid =" & intValueID & " Order By ordervalue")
                End Select

                da.Fill(ds, rs, "customfieldlistvalues")
                Return ds
            End If
        Catch ex As Exception
            AddLog(0, "ListCustomFieldListValues: " & strDBTable & ": " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function
    ''' <summary>
    ''' Adds one selectable value for a custom field and returns its new id, or 0 on failure.
    ''' strDBTable names the definition table (e.g. "contacts_cusfields"), and the row is written to
    ''' the list table that goes with it. intFieldID is stored in fieldid as the link back to the
    ''' definition.
    ''' </summary>
    Public Function AddCustomFieldListValue(ByVal strDBTable As String, ByVal intFieldID As Integer, ByVal strValue As String, ByVal intOrderValue As Integer) As Integer Implements WelraNex.AdminCustom.AddCustomFieldListValue
        Dim rs As New ADODB.Recordset
        Dim strNewID As String

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            Select Case strDBTable
                Case "contacts_cusfields"
                    rs.Open("select * from contacts_cusfieldlist", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.AddNew()
                    rs.Fields("fieldid").Value = intFieldID
                    rs.Fields("listvalue").Value = strValue
                    rs.Fields("ordervalue").Value = intOrderValue
                    rs.Update()
                    rs.Close()
                Case "customers_cusfields"
                    rs.Open("select * from customers_cusfieldlist", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.AddNew()
                    rs.Fields("fieldid").Value = intFieldID
                    rs.Fields("listvalue").Value = strValue
                    rs.Fields("ordervalue").Value = intOrderValue
                    rs.Update()
                    rs.Close()
                Case "oppertunities_cusfields"
                    rs.Open("select * from oppertunities_cusfieldlist", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.AddNew()
                    rs.Fields("fieldid").Value = intFieldID
                    rs.Fields("listvalue").Value = strValue
                    rs.Fields("ordervalue").Value = intOrderValue
                    rs.Update()
                    rs.Close()
                Case "supportcase_cusfields"
                    rs.Open("select * from supportcase_cusfieldlist", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.AddNew()
                    rs.Fields("fieldid").Value = intFieldID
                    rs.Fields("listvalue").Value = strValue
                    rs.Fields("ordervalue").Value = intOrderValue
                    rs.Update()
                    rs.Close()
                Case Else
                    Return 0
            End Select

            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            strNewID = rs.Fields(0).Value
            rs = Nothing
            Return CInt(strNewID)
        Catch ex As Exception
            AddLog(0, "AddCustomFieldListValue: " & strDBTable & ": " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Rewrites one list value, including its fieldid, so it can also be moved to a different
    ''' custom field. It returns intValueID, or 0 on an unknown table name or failure. There is no
    ''' row check first, so a missing id fails on the first field assignment and is logged.
    ''' </summary>
    Public Function UpdateCustomFieldListValue(ByVal strDBTable As String, ByVal intValueID As Integer, ByVal intFieldID As Integer, ByVal strValue As String, ByVal intOrderValue As Integer) As Integer Implements WelraNex.AdminCustom.UpdateCustomFieldListValue
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            Select Case strDBTable
                Case "contacts_cusfields"
                    rs.Open("select * from contacts_cusfieldlist where id=" & intValueID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.Fields("fieldid").Value = intFieldID
                    rs.Fields("listvalue").Value = strValue
                    rs.Fields("ordervalue").Value = intOrderValue
                    rs.Update()
                    rs.Close()
                Case "customers_cusfields"
                    rs.Open("select * from customers_cusfieldlist where id=" & intValueID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.Fields("fieldid").Value = intFieldID
                    rs.Fields("listvalue").Value = strValue
                    rs.Fields("ordervalue").Value = intOrderValue
                    rs.Update()
                    rs.Close()
                Case "oppertunities_cusfields"
                    rs.Open("select * from oppertunities_cusfieldlist where id=" & intValueID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.Fields("fieldid").Value = intFieldID
                    rs.Fields("listvalue").Value = strValue
                    rs.Fields("ordervalue").Value = intOrderValue
                    rs.Update()
                    rs.Close()
                Case "supportcase_cusfields"
                    rs.Open("select * from supportcase_cusfieldlist where id=" & intValueID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.Fields("fieldid").Value = intFieldID
                    rs.Fields("listvalue").Value = strValue
                    rs.Fields("ordervalue").Value = intOrderValue
                    rs.Update()
                    rs.Close()
                Case Else
                    Return 0
            End Select

            rs = Nothing
            Return intValueID
        Catch ex As Exception
            AddLog(0, "UpdateCustomFieldListValue: " & strDBTable & ": " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Permanently deletes one list value from the list table that matches the given definition
    ''' table name. It returns 1 whenever no error occurs, including for an id that matches nothing
    ''' or an unrecognised table name.
    ''' </summary>
    Public Function DeleteCustomFieldsListValue(ByVal strDBTable As String, ByVal intValueID As Integer) As Integer Implements WelraNex.AdminCustom.DeleteCustomFieldsListValue
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            Select Case strDBTable
                Case "contacts_cusfields"
                    rs = ServerConnection.cn.Execute("delete from contacts_cusfieldlist where id=" & intValueID)
                Case "customers_cusfields"
                    rs = ServerConnection.cn.Execute("delete from customers_cusfieldlist where id=" & intValueID)
                Case "oppertunities_cusfields"
                    rs = ServerConnection.cn.Execute("delete from oppertunities_cusfieldlist where id=" & intValueID)
                Case "supportcase_cusfields"
                    rs = ServerConnection.cn.Execute("delete from supportcase_cusfieldlist where id=" & intValueID)
            End Select

            Return 1
        Catch ex As Exception
            AddLog(0, "DeleteCustomFieldsListValue: " & strDBTable & ": " & ex.Message, 0, "")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Returns one list value row in a table named "customfield", the same table name
    ''' GetCustomFieldEdit uses for definitions, so callers must keep track of which of the two they
    ''' asked for.
    ''' </summary>
    Public Function GetCustomFieldListValueEdit(ByVal strDBTable As String, ByVal intValueID As Integer) As System.Data.DataSet Implements WelraNex.AdminCustom.GetCustomFieldListValueEdit
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            Select Case strDBTable
                Case "contacts_cusfields"
                    rs = ServerConnection.cn.Execute("select * from contacts_cusfieldlist where id=" & intValueID)
                Case "customers_cusfields"
                    rs = ServerConnection.cn.Execute("select * from customers_cusfieldlist where id=" & intValueID)
                Case "oppertunities_cusfields"
                    rs = ServerConnection.cn.Execute("select * from oppertunities_cusfieldlist where id=" & intValueID)
                Case "supportcase_cusfields"
                    rs = ServerConnection.cn.Execute("select * from supportcase_cusfieldlist where id=" & intValueID)
            End Select

            da.Fill(ds, rs, "customfield")
            Return ds
        Catch ex As Exception
            AddLog(0, "GetCustomFieldListValueEdit: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function
#End Region

#Region "Administration - Folders List Values - Functions"
    ''' <summary>
    ''' Returns all rows of one of the three folder tables, sorted by ordervalue, in a table named
    ''' "adminfolders". The empty-name check comes first. Any other unrecognised name reaches Fill
    ''' with the unopened Recordset created at the top.
    ''' </summary>
    Public Function ListAdminFolders(ByVal strDBTable As String) As System.Data.DataSet Implements WelraNex.AdminCustom.ListAdminFolders
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            If strDBTable = "" Then
                Return ds
            Else
                Select Case strDBTable
                    Case "leads_folders"
                        rs = ServerConnection.cn.Execute("Select * From leads_folders Order By ordervalue")
                    Case "oppertunities_folders"
                        rs = ServerConnection.cn.Execute("Select * From oppertunities_folders Order By ordervalue")
                    Case "supportcase_folders"
                        rs = ServerConnection.cn.Execute("Select * From supportcase_folders Order By ordervalue")
                End Select

                da.Fill(ds, rs, "adminfolders")

                Return ds
            End If
        Catch ex As Exception
            AddLog(0, "ListAdminFolders: " & strDBTable & ": " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function
    ''' <summary>
    ''' Creates a folder row with its parent id, name, stored query text, custom-query flag, owning
    ''' user and sort position, and returns the new id or 0. The query text is stored as a field
    ''' value, so quotes inside it are kept as written rather than breaking this statement.
    ''' </summary>
    Public Function AddAdminFolders(ByVal strDBTable As String, ByVal intParentID As Integer, ByVal strFolderName As String, ByVal strQuery As String, ByVal intUserID As Integer, ByVal intOrderValue As Integer, ByVal intUseCustomQuery As Integer) As Integer Implements WelraNex.AdminCustom.AddAdminFolders
        Dim rs As New ADODB.Recordset
        Dim strNewID As String

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            Select Case strDBTable
                Case "leads_folders"
                    rs.Open("select * from leads_folders", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.AddNew()
                    rs.Fields("parentid").Value = intParentID
                    rs.Fields("foldername").Value = strFolderName
                    rs.Fields("query").Value = strQuery
                    rs.Fields("usecustomquery").Value = intUseCustomQuery
                    rs.Fields("userid").Value = intUserID
                    rs.Fields("ordervalue").Value = intOrderValue
                    rs.Update()
                    rs.Close()
                Case "oppertunities_folders"
                    rs.Open("select * from oppertunities_folders", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.AddNew()
                    rs.Fields("parentid").Value = intParentID
                    rs.Fields("foldername").Value = strFolderName
                    rs.Fields("query").Value = strQuery
                    rs.Fields("usecustomquery").Value = intUseCustomQuery
                    rs.Fields("userid").Value = intUserID
                    rs.Fields("ordervalue").Value = intOrderValue
                    rs.Update()
                    rs.Close()
                Case "supportcase_folders"
                    rs.Open("select * from supportcase_folders", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.AddNew()
                    rs.Fields("parentid").Value = intParentID
                    rs.Fields("foldername").Value = strFolderName
                    rs.Fields("query").Value = strQuery
                    rs.Fields("usecustomquery").Value = intUseCustomQuery
                    rs.Fields("userid").Value = intUserID
                    rs.Fields("ordervalue").Value = intOrderValue
                    rs.Update()
                    rs.Close()
                Case Else
                    Return 0
            End Select

            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            strNewID = rs.Fields(0).Value
            rs = Nothing
            Return CInt(strNewID)
        Catch ex As Exception
            AddLog(0, "AddAdminFolders: " & strDBTable & ": " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Overwrites every editable column of one folder, including parentid, so the folder can be
    ''' moved under another parent. It returns intFolderID, or 0 on failure. A missing id fails at
    ''' the first field assignment because there is no BOF/EOF check.
    ''' </summary>
    Public Function UpdateAdminFolder(ByVal strDBTable As String, ByVal intFolderID As Integer, ByVal intParentID As Integer, ByVal strFolderName As String, ByVal strQuery As String, ByVal intUserID As Integer, ByVal intOrderValue As Integer, ByVal intUseCustomQuery As Integer) As Integer Implements WelraNex.AdminCustom.UpdateAdminFolder
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            Select Case strDBTable
                Case "leads_folders"
                    rs.Open("select * from leads_folders where id=" & intFolderID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.Fields("parentid").Value = intParentID
                    rs.Fields("foldername").Value = strFolderName
                    rs.Fields("query").Value = strQuery
                    rs.Fields("usecustomquery").Value = intUseCustomQuery
                    rs.Fields("userid").Value = intUserID
                    rs.Fields("ordervalue").Value = intOrderValue
                    rs.Update()
                    rs.Close()
                Case "oppertunities_folders"
                    rs.Open("select * from oppertunities_folders where id=" & intFolderID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.Fields("parentid").Value = intParentID
                    rs.Fields("foldername").Value = strFolderName
                    rs.Fields("query").Value = strQuery
                    rs.Fields("usecustomquery").Value = intUseCustomQuery
                    rs.Fields("userid").Value = intUserID
                    rs.Fields("ordervalue").Value = intOrderValue
                    rs.Update()
                    rs.Close()
                Case "supportcase_folders"
                    rs.Open("select * from supportcase_folders where id=" & intFolderID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.Fields("parentid").Value = intParentID
                    rs.Fields("foldername").Value = strFolderName
                    rs.Fields("query").Value = strQuery
                    rs.Fields("usecustomquery").Value = intUseCustomQuery
                    rs.Fields("userid").Value = intUserID
                    rs.Fields("ordervalue").Value = intOrderValue
                    rs.Update()
                    rs.Close()
                Case Else
                    Return 0
            End Select

            rs = Nothing
            Return intFolderID
        Catch ex As Exception
            AddLog(0, "UpdateAdminFolder: " & strDBTable & ": " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Deletes one folder row only. Rows in the matching *_folders_rest table and folders whose
    ''' parentid points at it are not touched here. An unrecognised table name runs nothing and
    ''' still returns 1.
    ''' </summary>
    Public Function DeleteAdminFolder(ByVal strDBTable As String, ByVal intFolderID As Integer) As Integer Implements WelraNex.AdminCustom.DeleteAdminFolder
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            Select Case strDBTable
                Case "leads_folders"
                    rs = ServerConnection.cn.Execute("delete from leads_folders where id=" & intFolderID)
                Case "oppertunities_folders"
                    rs = ServerConnection.cn.Execute("delete from oppertunities_folders where id=" & intFolderID)
                Case "supportcase_folders"
                    rs = ServerConnection.cn.Execute("delete from supportcase_folders where id=" & intFolderID)
            End Select

            Return 1
        Catch ex As Exception
            AddLog(0, "DeleteAdminFolder: " & strDBTable & ": " & ex.Message, 0, "")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Returns all columns of one folder in a table named "adminfolder". An unknown id gives an
    ''' empty table.
    ''' </summary>
    Public Function GetAdminFolderEdit(ByVal strDBTable As String, ByVal intFolderID As Integer) As System.Data.DataSet Implements WelraNex.AdminCustom.GetAdminFolderEdit
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            Select Case strDBTable
                Case "leads_folders"
                    rs = ServerConnection.cn.Execute("select * from leads_folders where id=" & intFolderID)
                Case "oppertunities_folders"
                    rs = ServerConnection.cn.Execute("select * from oppertunities_folders where id=" & intFolderID)
                Case "supportcase_folders"
                    rs = ServerConnection.cn.Execute("select * from supportcase_folders where id=" & intFolderID)
            End Select

            da.Fill(ds, rs, "adminfolder")
            Return ds
        Catch ex As Exception
            AddLog(0, "GetAdminFolderEdit: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function
#End Region

#Region "Administration - Folders Rest Values - Functions"
    ''' <summary>
    ''' Lists the condition rows stored for one folder in a table named "adminfoldersrest". The
    ''' caller passes the folder table name (e.g. "leads_folders") and the folder id. The rows come
    ''' from the matching *_folders_rest table, filtered by folderid.
    ''' </summary>
    Public Function ListAdminFoldersRest(ByVal intFolderID As Integer, ByVal strDBTable As String) As System.Data.DataSet Implements WelraNex.AdminCustom.ListAdminFoldersRest
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            If strDBTable = "" Then
                Return ds
            Else
                Select Case strDBTable
                    Case "leads_folders"
                        rs = ServerConnection.cn.Execute("Select * From leads_folders_rest where folderid=" & intFolderID)
                    Case "oppertunities_folders"
                        rs = ServerConnection.cn.Execute("Select * From oppertunities_folders_rest where folderid=" & intFolderID)
                    Case "supportcase_folders"
                        rs = ServerConnection.cn.Execute("Select * From supportcase_folders_rest where folderid=" & intFolderID)
                End Select

                da.Fill(ds, rs, "adminfoldersrest")

                Return ds
            End If
        Catch ex As Exception
            AddLog(0, "ListAdminFoldersRest: " & strDBTable & ": " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function
    ''' <summary>
    ''' Adds one condition to a folder: the field name, the operator type, the compared value and
    ''' the and/or joiner, linked through folderid. It returns the new row's identity, or 0 on an
    ''' unknown folder table or failure.
    ''' </summary>
    Public Function AddAdminFoldersRest(ByVal strDBTable As String, ByVal intFolderID As Integer, ByVal strFieldName As String, ByVal strOperatorType As String, ByVal strRestValue As String, ByVal strAndOrValue As String) As Integer Implements WelraNex.AdminCustom.AddAdminFoldersRest
        Dim rs As New ADODB.Recordset
        Dim strNewID As String

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            Select Case strDBTable
                Case "leads_folders"
                    rs.Open("select * from leads_folders_rest", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.AddNew()
                    rs.Fields("folderid").Value = intFolderID
                    rs.Fields("fieldname").Value = strFieldName
                    rs.Fields("operatortype").Value = strOperatorType
                    rs.Fields("restvalue").Value = strRestValue
                    rs.Fields("andorvalue").Value = strAndOrValue
                    rs.Update()
                    rs.Close()
                Case "oppertunities_folders"
                    rs.Open("select * from oppertunities_folders_rest", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.AddNew()
                    rs.Fields("folderid").Value = intFolderID
                    rs.Fields("fieldname").Value = strFieldName
                    rs.Fields("operatortype").Value = strOperatorType
                    rs.Fields("restvalue").Value = strRestValue
                    rs.Fields("andorvalue").Value = strAndOrValue
                    rs.Update()
                    rs.Close()
                Case "supportcase_folders"
                    rs.Open("select * from supportcase_folders_rest", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.AddNew()
                    rs.Fields("folderid").Value = intFolderID
                    rs.Fields("fieldname").Value = strFieldName
                    rs.Fields("operatortype").Value = strOperatorType
                    rs.Fields("restvalue").Value = strRestValue
                    rs.Fields("andorvalue").Value = strAndOrValue
                    rs.Update()
                    rs.Close()
                Case Else
                    Return 0
            End Select

            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            strNewID = rs.Fields(0).Value
            rs = Nothing
            Return CInt(strNewID)
        Catch ex As Exception
            AddLog(0, "AddAdminFoldersRest: " & strDBTable & ": " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Overwrites all columns of one condition row, including folderid, and returns intRestID, or 0
    ''' on failure. As with the other updates in this region, a missing id is detected only by the
    ''' error raised on the first field assignment.
    ''' </summary>
    Public Function UpdateAdminFolderRest(ByVal strDBTable As String, ByVal intRestID As Integer, ByVal intFolderID As Integer, ByVal strFieldName As String, ByVal strOperatorType As String, ByVal strRestValue As String, ByVal strAndOrValue As String) As Integer Implements WelraNex.AdminCustom.UpdateAdminFolderRest
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            Select Case strDBTable
                Case "leads_folders"
                    rs.Open("select * from leads_folders_rest where id=" & intRestID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.Fields("folderid").Value = intFolderID
                    rs.Fields("fieldname").Value = strFieldName
                    rs.Fields("operatortype").Value = strOperatorType
                    rs.Fields("restvalue").Value = strRestValue
                    rs.Fields("andorvalue").Value = strAndOrValue
                    rs.Update()
                    rs.Close()
                Case "oppertunities_folders"
                    rs.Open("select * from oppertunities_folders_rest where id=" & intRestID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.Fields("folderid").Value = intFolderID
                    rs.Fields("fieldname").Value = strFieldName
                    rs.Fields("operatortype").Value = strOperatorType
                    rs.Fields("restvalue").Value = strRestValue
                    rs.Fields("andorvalue").Value = strAndOrValue
                    rs.Update()
                    rs.Close()
                Case "supportcase_folders"
                    rs.Open("select * from supportcase_folders_rest where id=" & intRestID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.Fields("folderid").Value = intFolderID
                    rs.Fields("fieldname").Value = strFieldName
                    rs.Fields("operatortype").Value = strOperatorType
                    rs.Fields("restvalue").Value = strRestValue
                    rs.Fields("andorvalue").Value = strAndOrValue
                    rs.Update()
                    rs.Close()
                Case Else
                    Return 0
            End Select

            rs = Nothing
            Return intRestID
        Catch ex As Exception
            AddLog(0, "UpdateAdminFolderRest: " & strDBTable & ": " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Deletes one condition row from the rest table that goes with the given folder table. It
    ''' returns 1 even when nothing matched or the name was not recognised.
    ''' </summary>
    Public Function DeleteAdminFolderRest(ByVal strDBTable As String, ByVal intRestID As Integer) As Integer Implements WelraNex.AdminCustom.DeleteAdminFolderRest
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            Select Case strDBTable
                Case "leads_folders"
                    rs = ServerConnection.cn.Execute("delete from leads_folders_rest where id=" & intRestID)
                Case "oppertunities_folders"
                    rs = ServerConnection.cn.Execute("delete from oppertunities_folders_rest where id=" & intRestID)
                Case "supportcase_folders"
                    rs = ServerConnection.cn.Execute("delete from supportcase_folders_rest where id=" & intRestID)
            End Select

            Return 1
        Catch ex As Exception
            AddLog(0, "DeleteAdminFolderRest: " & strDBTable & ": " & ex.Message, 0, "")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Returns all columns of one condition row in a table named "adminfolderrest".
    ''' </summary>
    Public Function GetAdminFolderRestEdit(ByVal strDBTable As String, ByVal intRestID As Integer) As System.Data.DataSet Implements WelraNex.AdminCustom.GetAdminFolderRestEdit
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            Select Case strDBTable
                Case "leads_folders"
                    rs = ServerConnection.cn.Execute("select * from leads_folders_rest where id=" & intRestID)
                Case "oppertunities_folders"
                    rs = ServerConnection.cn.Execute("select * from oppertunities_folders_rest where id=" & intRestID)
                Case "supportcase_folders"
                    rs = ServerConnection.cn.Execute("select * from supportcase_folders_rest where id=" & intRestID)
            End Select

            da.Fill(ds, rs, "adminfolderrest")
            Return ds
        Catch ex As Exception
            AddLog(0, "GetAdminFolderRestEdit: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function
#End Region

#Region "Administration - Multi Assign - Functions"
    ''' <summary>
    ''' Reassigns one record or a comma-separated list of records to intAssignToUserID in the table
    ''' the caller names. The "activities" table is updated through its userid column and any other
    ''' table through assignedto. A nonzero intItemID updates that row alone, and 0 switches to the
    ''' list, where each item must convert with CInt. It returns 1 after the updates and 0 on the
    ''' first failure, leaving earlier items reassigned.
    ''' </summary>
    Public Function MultiAssign(ByVal intItemID As Integer, ByVal strItemListID As String, ByVal intAssignToUserID As Integer, ByVal strDBTable As String) As Integer Implements WelraNex.AdminCustom.MultiAssign
        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            ' The table name comes from the caller and cannot be checked against a fixed list
            ' here, so it is wrapped as a quoted identifier by QuoteTableName before being placed
            ' in the UPDATE text.
            Dim strTableName As String = QuoteTableName(strDBTable)

            If intItemID = 0 Then
                'multi assign is true
                Dim strItemArr() As String
                Dim intCount As Integer
                strItemArr = Split(strItemListID, ",")
                intCount = strItemArr.GetLength(0)

                Dim i As Integer
                For i = 0 To (intCount - 1)
                    If strItemArr(i) > "" Then
                        ' The comparison uses the raw, case-sensitive strDBTable, so "Activities"
                        ' is treated as another table and its assignedto column is updated instead
                        ' of userid.
                        If strDBTable = "activities" Then
                            ServerConnection.cn.Execute("Update " & strTableName & " Set userid=" & intAssignToUserID & " Where id=" & CInt(strItemArr(i)))
                        Else
                            ServerConnection.cn.Execute("Update " & strTableName & " Set assignedto=" & intAssignToUserID & " Where id=" & CInt(strItemArr(i)))
                        End If
                    End If
                Next
            Else
                If strDBTable = "activities" Then
                    ServerConnection.cn.Execute("Update " & strTableName & " Set userid=" & intAssignToUserID & " Where id=" & intItemID)
                Else
                    ServerConnection.cn.Execute("Update " & strTableName & " Set assignedto=" & intAssignToUserID & " Where id=" & intItemID)
                End If
            End If

            ' Success only means no statement raised an error. Ids that match no row are silently
            ' left as they are.
            Return 1
        Catch ex As Exception
            AddLog(0, "MultiAssign: " & strDBTable & " - " & ex.Message, 0, "")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Wraps a table name as a delimited identifier for the connected database. The choice is made
    ''' on the provider name alone: any provider containing "msdasql", that is any source reached
    ''' through the OLE DB provider for ODBC, gets backticks. Every other provider gets square
    ''' brackets. Doubling the closing delimiter keeps a name containing it from ending the
    ''' identifier early.
    ''' </summary>
    Private Function QuoteTableName(ByVal strName As String) As String
        ' MySQL, reached through its ODBC driver, quotes names with backticks.
        If InStr(LCase(ServerConnection.cn.Provider), "msdasql") > 0 Then
            Return "`" & Replace(strName, "`", "``") & "`"
        End If
        ' For example, "leads" becomes "[leads]", and "a]b" becomes "[a]]b]", which the database
        ' reads back as the single name a]b.
        Return "[" & Replace(strName, "]", "]]") & "]"
    End Function
#End Region

#Region "Administration - Duplicate Fields Check - Functions"
    ''' <summary>
    ''' Returns the duplicate-check settings stored for one table name in a table named "dupfields".
    ''' Unlike the list methods above, the name is not checked against fixed cases. It is matched as
    ''' a quoted string value in dupfields_check.
    ''' </summary>
    Public Function ListDuplicateFields(ByVal strDBTable As String) As System.Data.DataSet Implements WelraNex.AdminCustom.ListDuplicateFields
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            If strDBTable = "" Then
                Return ds
            Else
                ' Doubling single quotes keeps the name a single literal. For example, "o'brien"
                ' is sent as tablename='o''brien', and the database compares it with o'brien.
                rs = ServerConnection.cn.Execute("Select * From dupfields_check where tablename='" & Replace(strDBTable, "'", "''") & "'")

                da.Fill(ds, rs, "dupfields")

                Return ds
            End If
        Catch ex As Exception
            AddLog(0, "ListDuplicateFields: " & strDBTable & ": " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function
    ''' <summary>
    ''' Adds a duplicate-check entry (table name, field name, heading and check flag) to
    ''' dupfields_check and returns its identity, or 0 on failure. The table name is stored as plain
    ''' data and is not checked against any list.
    ''' </summary>
    Public Function AddDuplicateField(ByVal strDBTable As String, ByVal strFieldName As String, ByVal strFieldHeading As String, ByVal intIsCheck As Integer) As Integer Implements WelraNex.AdminCustom.AddDuplicateField
        Dim rs As New ADODB.Recordset
        Dim strNewID As String

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            rs.Open("select * from dupfields_check", ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rs.AddNew()
            rs.Fields("tablename").Value = strDBTable
            rs.Fields("fieldname").Value = strFieldName
            rs.Fields("fieldheading").Value = strFieldHeading
            rs.Fields("ischeck").Value = intIsCheck
            rs.Update()
            rs.Close()
            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            strNewID = rs.Fields(0).Value
            rs = Nothing
            Return CInt(strNewID)
        Catch ex As Exception
            AddLog(0, "AddDuplicateField: " & strDBTable & ": " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Overwrites all four columns of one dupfields_check row, including tablename, and returns
    ''' intFieldID or 0. A missing id fails at the first field assignment and is logged.
    ''' </summary>
    Public Function UpdateDuplicateField(ByVal strDBTable As String, ByVal intFieldID As Integer, ByVal strFieldName As String, ByVal strFieldHeading As String, ByVal intIsCheck As Integer) As Integer Implements WelraNex.AdminCustom.UpdateDuplicateField
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            rs.Open("select * from dupfields_check where id=" & intFieldID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rs.Fields("tablename").Value = strDBTable
            rs.Fields("fieldname").Value = strFieldName
            rs.Fields("fieldheading").Value = strFieldHeading
            rs.Fields("ischeck").Value = intIsCheck
            rs.Update()
            rs.Close()
            rs = Nothing
            Return intFieldID
        Catch ex As Exception
            AddLog(0, "UpdateDuplicateField: " & strDBTable & ": " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Permanently deletes one duplicate-check row by id. It returns 1 if the statement ran,
    ''' whether or not the row existed.
    ''' </summary>
    Public Function DeleteDuplicateFields(ByVal intFieldID As Integer) As Integer Implements WelraNex.AdminCustom.DeleteDuplicateFields
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            rs = ServerConnection.cn.Execute("delete from dupfields_check where id=" & intFieldID)
            Return 1
        Catch ex As Exception
            AddLog(0, "DeleteDuplicateFields: " & ex.Message, 0, "")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Returns all columns of one duplicate-check row in a table named "dupfield".
    ''' </summary>
    Public Function GetDuplicateFieldEdit(ByVal intFieldID As Integer) As System.Data.DataSet Implements WelraNex.AdminCustom.GetDuplicateFieldEdit
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            rs = ServerConnection.cn.Execute("select * from dupfields_check where id=" & intFieldID)
            da.Fill(ds, rs, "dupfield")
            Return ds
        Catch ex As Exception
            AddLog(0, "GetDuplicateFieldEdit: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function
#End Region

#Region "StartUpKeyMetrics Function"
    ''' <summary>
    ''' Returns four counts for one user as a comma-separated string, in the order leads,
    ''' opportunities, customers, contacts, each followed by a comma. Each count covers rows that
    ''' are active, not deleted and assigned to intUserID. For example, 4 leads, 2 opportunities, no
    ''' customers and 7 contacts give "4,2,0,7,". The four queries run one after another on the same
    ''' recordset variable.
    ''' </summary>
    Public Function StartupKeyMetrics(ByVal intUserID As Integer) As String Implements WelraNex.AdminCustom.StartupKeyMetrics
        Dim rs As New ADODB.Recordset
        Dim strItems As String

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            ' COUNT without GROUP BY returns one row even when nothing matches, so the field holds
            ' 0 for a user with no leads rather than the recordset being empty.
            rs = ServerConnection.cn.Execute("select count(id) as leads from leads where isactive=1 and deleted=0 and assignedto=" & intUserID)

            If rs.BOF Or rs.EOF Then
                strItems = "0,"
            Else
                strItems = rs.Fields("leads").Value & ","
            End If
            rs.Close()

            rs = ServerConnection.cn.Execute("select count(id) as opps from oppertunities where isactive=1 and deleted=0 and assignedto=" & intUserID)

            If rs.BOF Or rs.EOF Then
                strItems &= "0,"
            Else
                strItems &= rs.Fields("opps").Value & ","
            End If
            rs.Close()

            rs = ServerConnection.cn.Execute("select count(id) as cus from customers where isactive=1 and deleted=0 and assignedto=" & intUserID)

            If rs.BOF Or rs.EOF Then
                strItems &= "0,"
            Else
                strItems &= rs.Fields("cus").Value & ","
            End If
            rs.Close()

            rs = ServerConnection.cn.Execute("select count(id) as con from contacts where isactive=1 and deleted=0 and assignedto=" & intUserID)

            If rs.BOF Or rs.EOF Then
                strItems &= "0,"
            Else
                strItems &= rs.Fields("con").Value & ","
            End If
            rs.Close()

            ' The trailing comma is part of the format. Splitting the string on commas therefore
            ' yields five items, with the last one empty.
            Return strItems
        Catch ex As Exception
            AddLog(0, "StartupKeyMetrics: " & ex.Message, 0, "")
            rs = Nothing
            ' On failure the method returns the same four-count shape filled with zeros, so a
            ' caller that parses the string keeps working. The caller cannot tell this result from
            ' a user who really has none of each. Counts gathered before the failure are
            ' discarded.
            Return "0,0,0,0,"
        End Try
    End Function
#End Region

#Region "ListSalesFunnel Function"
    ''' <summary>
    ''' Builds a three-row table for a sales funnel: active leads, active opportunities, and active
    ''' opportunities with stwon=1. The third count is therefore a subset of the second. A positive
    ''' intUserID limits every count to that assignee. Zero or a negative id counts across all
    ''' users.
    ''' </summary>
    Public Function ListSalesFunnel(ByVal intUserID As Integer) As System.Data.DataTable Implements WelraNex.AdminCustom.ListSalesFunnel
        Dim dt As New System.Data.DataTable
        Dim intLeads As Integer
        Dim intOpps As Integer
        Dim intWonOpps As Integer
        Dim rs As New ADODB.Recordset

        'check the global connection is active
        ServerConnection.CheckConnection()

        Try
            ' The same test is repeated before each of the three queries, so all three counts
            ' always use the same scope, either one user or everyone.
            If intUserID > 0 Then
                rs = ServerConnection.cn.Execute("select count(id) as leads from leads where isactive=1 and deleted=0 and assignedto=" & intUserID)
            Else
                rs = ServerConnection.cn.Execute("select count(id) as leads from leads where isactive=1 and deleted=0")
            End If

            If rs.BOF Or rs.EOF Then
                intLeads = 0
            Else
                intLeads = rs.Fields("leads").Value
            End If
            rs.Close()

            If intUserID > 0 Then
                rs = ServerConnection.cn.Execute("select count(id) as opps from oppertunities where isactive=1 and deleted=0 and assignedto=" & intUserID)
            Else
                rs = ServerConnection.cn.Execute("select count(id) as opps from oppertunities where isactive=1 and deleted=0")
            End If

            If rs.BOF Or rs.EOF Then
                intOpps = 0
            Else
                intOpps = rs.Fields("opps").Value
            End If
            rs.Close()

            If intUserID > 0 Then
                ' Adding stwon=1 to the active-opportunity filter counts the won ones. For
                ' example, with 10 active opportunities of which 3 have stwon=1, the table shows
                ' Opportunities 10 and Won Opps 3.
                rs = ServerConnection.cn.Execute("select count(id) as opps from oppertunities where isactive=1 and deleted=0 and stwon=1 and assignedto=" & intUserID)
            Else
                rs = ServerConnection.cn.Execute("select count(id) as opps from oppertunities where isactive=1 and deleted=0 and stwon=1")
            End If

            If rs.BOF Or rs.EOF Then
                intWonOpps = 0
            Else
                intWonOpps = rs.Fields("opps").Value
            End If
            rs.Close()

            'Now update the datatable for the results
            dt.Columns.Add("Type", GetType(System.String))
            ' The columns are added only after all three queries have succeeded. A failing query
            ' therefore returns a table with no columns and no rows, not a table of zeros.
            dt.Columns.Add("Value", GetType(System.Int32))

            dt.Rows.Add(New Object() {"Leads", intLeads})
            dt.Rows.Add(New Object() {"Opportunities", intOpps})
            dt.Rows.Add(New Object() {"Won Opps", intWonOpps})

            'Return data table values
            Return dt

        Catch ex As Exception
            ' The error is logged and dt is returned as it stands. Because the columns and rows
            ' are added only after the last query, a query failure leaves it empty.
            AddLog(0, "ListSalesFunnel: " & ex.Message, 0, "")
            rs = Nothing
            Return dt
        End Try
    End Function
#End Region

#End Region

End Class
