' Stand-in for the ADODB COM library (ActiveX Data Objects), which does not exist here.
' It hands on to MySqlConnector against MariaDB: Connection takes the code's MySQL ODBC
' connection string and keeps one open connection, so "SELECT @@IDENTITY" after an Update sees
' the insert; Recordset runs its SQL for real, walks the rows it read and writes AddNew/Update
' back through MySqlDataAdapter and MySqlCommandBuilder. Only the members the code calls.
Imports MySqlConnector

Public Enum CursorTypeEnum
    adOpenDynamic = 2
End Enum

Public Enum LockTypeEnum
    adLockReadOnly = 1
    adLockOptimistic = 3
End Enum

Public Enum ObjectStateEnum
    adStateClosed = 0
    adStateOpen = 1
End Enum

Public Enum CursorLocationEnum
    adUseServer = 2
    adUseClient = 3
End Enum

Public Enum DataTypeEnum
    adVarWChar = 202
End Enum

Public Enum ParameterDirectionEnum
    adParamInput = 1
End Enum

Public Class Connection
    Private objConnection As MySqlConnection

    Public Property ConnectionString As String
    ''' <summary>
    ''' Kept only: nothing here reads it, whereas in ADO it chooses between a client-side and a
    ''' server-side cursor.
    ''' </summary>
    Public Property CursorLocation As CursorLocationEnum

    ''' <summary>What ADO answers for a connection made through an ODBC driver.</summary>
    Public ReadOnly Property Provider As String
        Get
            Return "MSDASQL.1"
        End Get
    End Property

    Public ReadOnly Property State As ObjectStateEnum
        Get
            If objConnection IsNot Nothing AndAlso objConnection.State = ConnectionState.Open Then
                Return ObjectStateEnum.adStateOpen
            End If
            Return ObjectStateEnum.adStateClosed
        End Get
    End Property

    Friend ReadOnly Property MySqlConnection As MySqlConnection
        Get
            If State = ObjectStateEnum.adStateClosed Then
                Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
            End If
            Return objConnection
        End Get
    End Property

    Public Sub Open()
        If State = ObjectStateEnum.adStateOpen Then
            Throw New InvalidOperationException("Operation is not allowed when the object is open.")
        End If
        objConnection = New MySqlConnection(ToMySqlConnectionString(ConnectionString))
        objConnection.Open()
    End Sub

    Public Sub Close()
        MySqlConnection.Close()
        objConnection = Nothing
    End Sub

    ''' <summary>Runs the statement; rows come back as an open Recordset, other statements as a closed one.</summary>
    Public Function Execute(ByVal CommandText As String, Optional ByRef RecordsAffected As Object = Nothing) As Recordset
        Dim rs As New Recordset
        ' Fill counts only rows read, so for INSERT, UPDATE or DELETE RecordsAffected comes back
        ' 0, where ADO gives the number of rows the statement changed.
        RecordsAffected = rs.Open(New MySqlCommand(CommandText, MySqlConnection), LockTypeEnum.adLockReadOnly)
        Return rs
    End Function

    ''' <summary>
    ''' Maps "DRIVER={MySQL ODBC 3.51 Driver};SERVER=..;Port=..;Option=..;DATABASE=..;UID=..;PWD=..;"
    ''' onto MySqlConnector. Jet and SQL Server (OLE DB providers) do not exist here.
    ''' </summary>
    Private Shared Function ToMySqlConnectionString(ByVal strConnection As String) As String
        Dim builder As New MySqlConnectionStringBuilder
        Dim bMySqlDriver As Boolean = False
        For Each strPart As String In Split(strConnection & "", ";")
            Dim intEquals As Integer = InStr(strPart, "=")
            If intEquals = 0 Then Continue For
            Dim strValue As String = Trim(Mid(strPart, intEquals + 1))
            Select Case UCase(Trim(Left(strPart, intEquals - 1)))
                Case "DRIVER" : bMySqlDriver = InStr(UCase(strValue), "MYSQL") > 0
                Case "SERVER" : builder.Server = strValue
                Case "PORT" : If strValue <> "" Then builder.Port = CUInt(strValue)
                Case "DATABASE" : builder.Database = strValue
                Case "UID" : builder.UserID = strValue
                Case "PWD" : builder.Password = strValue
            End Select
        Next
        If Not bMySqlDriver Then
            Throw New ArgumentException("Provider cannot be found: only the MySQL ODBC driver is served here (MariaDB). Connection string: " & Split(strConnection & "", ";")(0))
        End If
        Return builder.ConnectionString
    End Function
End Class

Public Class Recordset
    Private objTable As DataTable
    Private objAdapter As MySqlDataAdapter
    Private intPosition As Integer

    Public Sub Open(ByVal Source As String, ByVal ActiveConnection As Connection, ByVal CursorType As CursorTypeEnum, ByVal LockType As LockTypeEnum)
        ' CursorType is ignored and Fill reads every row into memory at once, so rows others
        ' change after opening are not seen, unlike ADO's dynamic cursor.
        Open(New MySqlCommand(Source, ActiveConnection.MySqlConnection), LockType)
    End Sub

    ''' <summary>Runs the command and answers the number of rows read.</summary>
    Friend Function Open(ByVal command As MySqlCommand, ByVal LockType As LockTypeEnum) As Integer
        If objTable IsNot Nothing Then
            Throw New InvalidOperationException("Operation is not allowed when the object is open.")
        End If
        Dim table As New DataTable
        Dim adapter As New MySqlDataAdapter(command)
        Open = adapter.Fill(table)
        ' A statement that returns no rows leaves the recordset closed, as ADO does.
        If table.Columns.Count = 0 Then Exit Function
        If LockType <> LockTypeEnum.adLockReadOnly Then
            Dim builder As New MySqlCommandBuilder(adapter)
            ' Update matches rows by key alone, so another user's change to the same row is
            ' overwritten without error, where ADO's optimistic lock reports the conflict.
            builder.ConflictOption = ConflictOption.OverwriteChanges
        End If
        objAdapter = adapter
        objTable = table
        intPosition = 0
    End Function

    Public Sub Close()
        CheckOpen()
        objTable = Nothing
        objAdapter = Nothing
    End Sub

    Public ReadOnly Property State As ObjectStateEnum
        Get
            If objTable Is Nothing Then Return ObjectStateEnum.adStateClosed
            Return ObjectStateEnum.adStateOpen
        End Get
    End Property

    Public ReadOnly Property EOF As Boolean
        Get
            CheckOpen()
            Return intPosition >= objTable.Rows.Count
        End Get
    End Property

    Public ReadOnly Property BOF As Boolean
        Get
            CheckOpen()
            Return objTable.Rows.Count = 0 OrElse intPosition < 0
        End Get
    End Property

    Public Sub MoveNext()
        If EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
        intPosition += 1
    End Sub

    Public Sub AddNew()
        CheckOpen()
        objTable.Rows.Add(objTable.NewRow())
        intPosition = objTable.Rows.Count - 1
    End Sub

    ''' <summary>Writes the added or changed rows back to the table they were read from.</summary>
    Public Sub Update()
        CheckOpen()
        objAdapter.Update(objTable)
    End Sub

    Public ReadOnly Property Fields As Fields
        Get
            CheckOpen()
            Return New Fields(Me)
        End Get
    End Property

    Friend ReadOnly Property Table As DataTable
        Get
            Return objTable
        End Get
    End Property

    Friend ReadOnly Property CurrentRow As DataRow
        Get
            If BOF OrElse EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
            Return objTable.Rows(intPosition)
        End Get
    End Property

    Private Sub CheckOpen()
        If objTable Is Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
    End Sub
End Class

''' <summary>The name the COM interop gives the creatable recordset.</summary>
Public Class RecordsetClass
    Inherits Recordset
End Class

''' <summary>A statement with positional (?) parameters.</summary>
Public Class Command
    Public Property ActiveConnection As Connection
    Public Property CommandText As String
    Public ReadOnly Property Parameters As New Parameters

    Public Function CreateParameter(ByVal Name As String, ByVal Type As DataTypeEnum, ByVal Direction As ParameterDirectionEnum, ByVal Size As Integer, ByVal Value As Object) As MySqlParameter
        ' Only the value is kept; name, type, direction and size are dropped, so the parameter
        ' binds by its position and takes the type MySqlConnector infers from the value, where ADO
        ' applies the given type and size.
        Return New MySqlParameter With {.Value = Value}
    End Function

    Public Function Execute() As Recordset
        Dim command As New MySqlCommand(CommandText, ActiveConnection.MySqlConnection)
        command.Parameters.AddRange(Parameters.ToArray())
        Dim rs As New Recordset
        rs.Open(command, LockTypeEnum.adLockReadOnly)
        Return rs
    End Function
End Class

Public Class Parameters
    Inherits List(Of MySqlParameter)

    Public Sub Append(ByVal Parameter As MySqlParameter)
        Add(Parameter)
    End Sub
End Class

Public Class Fields
    Private ReadOnly rs As Recordset

    Friend Sub New(ByVal objRecordset As Recordset)
        rs = objRecordset
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return rs.Table.Columns.Count
        End Get
    End Property

    ''' <summary>A field by its name or its position.</summary>
    Default Public ReadOnly Property Item(ByVal Index As Object) As Field
        Get
            Dim column As DataColumn
            If TypeOf Index Is String Then
                column = rs.Table.Columns(CStr(Index))
            Else
                column = rs.Table.Columns(CInt(Index))
            End If
            If column Is Nothing Then Throw New IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal: " & CStr(Index))
            Return New Field(rs, column)
        End Get
    End Property
End Class

Public Class Field
    Private ReadOnly rs As Recordset
    Private ReadOnly column As DataColumn

    Friend Sub New(ByVal objRecordset As Recordset, ByVal objColumn As DataColumn)
        rs = objRecordset
        column = objColumn
    End Sub

    Public ReadOnly Property Name As String
        Get
            Return column.ColumnName
        End Get
    End Property

    ''' <summary>The .NET type of the field's values.</summary>
    Public ReadOnly Property DataType As Type
        Get
            Return column.DataType
        End Get
    End Property

    Public Property Value As Object
        Get
            Return rs.CurrentRow(column)
        End Get
        Set(ByVal objValue As Object)
            If objValue Is Nothing Then objValue = DBNull.Value
            rs.CurrentRow(column) = objValue
        End Set
    End Property
End Class
