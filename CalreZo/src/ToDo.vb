Option Strict Off
Option Explicit On 
Imports System.Data.OleDb
Imports WelraNex

Public Class ToDo
    Inherits MarshalByRefObject
    Implements WelraNex.ToDo

    Private Event LibCalled As WelraNex.ToDo.LibToDoCalledEventHandler Implements WelraNex.ToDo.LibToDoCalled
    ''' <summary>
    ''' Holds the ADO connection cn that every method uses; each method calls CheckConnection on it
    ''' first, so cn is ready before any query runs.
    ''' </summary>
    Dim ServerConnection As New Common

    ''' <summary>
    ''' Every Catch block in this class calls AddLog on this object, passing a message prefixed with
    ''' the method name.
    ''' </summary>
    Dim AdminCustom As New AdminCustom

    Function ListToDoImportance(ByVal strFilter As String) As DataSet Implements WelraNex.ToDo.ListToDoImportance
        Dim da As New OleDbDataAdapter
        Dim dsToDoImportance As New DataSet
        Dim rdToDoImportance As New ADODB.Recordset
        Dim strSQL As String

        Call ServerConnection.CheckConnection()

        Try
            ' Binary format makes the returned DataSet serialize in binary form when it crosses
            ' the remoting boundary.
            dsToDoImportance.RemotingFormat = SerializationFormat.Binary
            strSQL = "select * from todo_importance " & strFilter & " order by ordervalue"
            rdToDoImportance = ServerConnection.cn.Execute(strSQL)

            da.Fill(dsToDoImportance, rdToDoImportance, "todoimportance")

            Return dsToDoImportance

        Catch objException1 As Exception
            'Log Activity
            Call AdminCustom.AddLog(0, "ListToDoImportance: " & objException1.Message, 0, "")
            ' The recordset is closed only if the open bit is set in State. The data set is
            ' returned either way, so on failure callers get an empty or partly filled set rather
            ' than an error.
            If (rdToDoImportance.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rdToDoImportance.Close()
            rdToDoImportance = Nothing
            Return dsToDoImportance
        End Try
    End Function

    ''' <summary>
    ''' The INNER JOIN on users drops to-do rows whose assignedto has no matching user. The LEFT
    ''' OUTER JOIN keeps rows without a matching importance and gives them a null importancename.
    ''' strFilter follows the joins unchanged, so it can carry both WHERE and ORDER BY; without it
    ''' the row order is not set.
    ''' </summary>
    Function ListToDo(ByVal strFilter As String) As DataSet Implements WelraNex.ToDo.ListToDo
        Dim da As New OleDbDataAdapter
        Dim dsToDo As New DataSet
        Dim rdToDo As New ADODB.Recordset
        Dim strSQL As String

        Call ServerConnection.CheckConnection()

        Try
            dsToDo.RemotingFormat = SerializationFormat.Binary
            strSQL = "SELECT todo_list.id,todo_list.summary" & _
                    ",todo_list.description,todo_list.ispublic,todo_list.assignedto" & _
                    ",todo_list.createdby,todo_list.datecreated,todo_list.datedue" & _
                    ",todo_list.timedue,todo_list.completed,todo_list.datecompleted" & _
                    ",todo_list.completedby,todo_list.deleted,todo_list.importanceid" & _
                    ", users.usernames , todo_importance.importancename" & _
                    " FROM (todo_list INNER JOIN users ON todo_list.assignedto" & _
                    " = users.id) LEFT OUTER JOIN todo_importance ON " & _
                    "todo_list.importanceid = todo_importance.id " & strFilter
            rdToDo = ServerConnection.cn.Execute(strSQL)
            da.Fill(dsToDo, rdToDo, "todo")
            Return dsToDo
        Catch objException1 As Exception
            'Log Activity
            Call AdminCustom.AddLog(0, "ListToDo: " & objException1.Message, 0, "")
            If (rdToDo.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rdToDo.Close()
            rdToDo = Nothing
            Return dsToDo
        End Try
    End Function

    ''' <summary>
    ''' Inserts a row through AddNew on an updatable recordset, then reads the identity generated
    ''' for it. It returns the new id, or 0 on any error.
    ''' </summary>
    Function AddToDo(ByVal strSummary As String, ByVal strDescription As String, ByVal intIsPublic As Integer, ByVal intAssignedTo As Integer, ByVal intCreatedBy As Integer, ByVal strDateDue As String, ByVal strTimeDue As String, ByVal intCompleted As Integer, ByVal intImportanceID As Integer, ByVal strDateCompleted As String, ByVal intDeleted As Integer) As Integer Implements WelraNex.ToDo.AddToDo
        Dim rd As New ADODB.Recordset
        Dim strSQL As String
        Dim strDateCreated As String
        Dim strNewToDoID As String

        'Database Connection
        Call ServerConnection.CheckConnection()

        Try
            ' The creation date is stored as unpadded text in day/month/year order, so the fifth
            ' day of the third month becomes "5/3/" followed by the year.
            strDateCreated = Date.Now.Day & "/" & Date.Now.Month & "/" & Date.Now.Year

            ' A dynamic, optimistic-lock cursor is needed for AddNew and Update to work. The WHERE
            ' on deleted only limits which rows are loaded; the new row is appended whatever the
            ' filter.
            rd.Open("Select * From todo_list Where deleted=" & intDeleted, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rd.AddNew()
            rd.Fields("summary").Value = strSummary
            rd.Fields("description").Value = strDescription
            rd.Fields("ispublic").Value = intIsPublic
            rd.Fields("assignedto").Value = intAssignedTo
            rd.Fields("createdby").Value = intCreatedBy
            rd.Fields("datecreated").Value = strDateCreated
            rd.Fields("description").Value = strDescription
            rd.Fields("dateDue").Value = strDateDue
            rd.Fields("timeDue").Value = strTimeDue
            rd.Fields("completed").Value = intCompleted
            rd.Fields("importanceid").Value = intImportanceID
            rd.Fields("datecompleted").Value = strDateCompleted
            rd.Fields("deleted").Value = intDeleted
            ' Update writes the new row. The recordset is then closed and reused for the identity
            ' query.
            rd.Update()
            rd.Close()

            ' @@IDENTITY gives the last identity value produced on this connection, so it has to
            ' run on the same cn straight after the insert.
            strSQL = "SELECT @@IDENTITY"
            rd = ServerConnection.cn.Execute(strSQL)

            ' The value is kept as a string and returned from an Integer function; Option Strict
            ' Off allows the implicit conversion on return.
            strNewToDoID = rd.Fields(0).Value
            rd.Close()
            rd = Nothing
            strDateCreated = Nothing

            'Return
            Return strNewToDoID

        Catch objException1 As Exception
            'Log Activity
            Call AdminCustom.AddLog(0, "AddToDo: " & objException1.Message, 0, "")
            If rd IsNot Nothing AndAlso (rd.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rd.Close()
            rd = Nothing
            strDateCreated = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Overwrites the editable columns of the row whose id is intToDoID. createdby and datecreated
    ''' are not written, even though intCreatedBy is passed in. It returns intToDoID on success, or
    ''' 0 when no row matches or an error occurs.
    ''' </summary>
    Function UpdateToDo(ByVal intToDoID As Integer, ByVal strSummary As String, ByVal strDescription As String, ByVal intIsPublic As Integer, ByVal intAssignedTo As Integer, ByVal intCreatedBy As Integer, ByVal strDateDue As String, ByVal strTimeDue As String, ByVal intCompleted As Integer, ByVal intImportanceID As Integer, ByVal strDateCompleted As String, ByVal intDeleted As Integer) As Integer Implements WelraNex.ToDo.UpdateToDo
        Dim rd As New ADODB.Recordset
        Dim strSQL As String

        'Database Connection
        Call ServerConnection.CheckConnection()

        Try
            rd.Open("Select * From todo_list Where id=" & intToDoID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' BOF or EOF on a freshly opened recordset means no row has this id, so nothing is
            ' updated and 0 is returned.
            If rd.BOF Or rd.EOF Then
                rd.Close()
                rd = Nothing
                Return 0
            End If

            rd.Fields("summary").Value = strSummary
            rd.Fields("description").Value = strDescription
            rd.Fields("ispublic").Value = intIsPublic
            rd.Fields("assignedto").Value = intAssignedTo
            rd.Fields("description").Value = strDescription
            rd.Fields("dateDue").Value = strDateDue
            rd.Fields("timeDue").Value = strTimeDue
            rd.Fields("completed").Value = intCompleted
            rd.Fields("importanceid").Value = intImportanceID
            rd.Fields("datecompleted").Value = strDateCompleted
            rd.Fields("deleted").Value = intDeleted
            rd.Update()
            rd.Close()
            rd = Nothing

            Return intToDoID

        Catch objException1 As Exception
            'Log Activity
            Call AdminCustom.AddLog(0, "UpdateToDo: " & objException1.Message, 0, "")
            If (rd.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rd.Close()
            rd = Nothing
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Changes only dateDue and timeDue on the row with id intToDoID; strSummary is accepted but
    ''' not written. It returns the id, or 0 when no row matches or an error occurs.
    ''' </summary>
    Function UpdateToDoDateTime(ByVal intToDoID As Integer, ByVal strSummary As String, ByVal strDateDue As String, ByVal strTimeDue As String) As Integer Implements WelraNex.ToDo.UpdateToDoDateTime
        Dim rd As New ADODB.Recordset
        Dim strSQL As String

        'Database Connection
        Call ServerConnection.CheckConnection()

        Try
            rd.Open("Select * From todo_list Where id=" & intToDoID, ServerConnection.cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rd.BOF Or rd.EOF Then
                rd.Close()
                rd = Nothing
                Return 0
            End If
            rd.Fields("dateDue").Value = strDateDue
            rd.Fields("timeDue").Value = strTimeDue
            rd.Update()
            rd.Close()
            rd = Nothing

            Return intToDoID

        Catch objException1 As Exception
            'Log Activity
            Call AdminCustom.AddLog(0, "UpdateToDoDateTime: " & objException1.Message, 0, "")
            If rd IsNot Nothing AndAlso (rd.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rd.Close()
            rd = Nothing
            Return 0
        End Try
    End Function

    Function GetToDoForEdit(ByVal intToDoID As Integer) As DataSet Implements WelraNex.ToDo.GetToDoForEdit
        Dim da As New OleDbDataAdapter
        Dim dsToDo As New DataSet
        Dim rdToDo As New ADODB.Recordset
        Dim strSQL As String

        Call ServerConnection.CheckConnection()

        Try
            dsToDo.RemotingFormat = SerializationFormat.Binary
            strSQL = "select * from todo_list where id=" & intToDoID
            rdToDo = ServerConnection.cn.Execute(strSQL)


            da.Fill(dsToDo, rdToDo, "todo")

            Return dsToDo

        Catch objException1 As Exception
            'Log Activity
            Call AdminCustom.AddLog(0, "GetToDoForEdit: " & objException1.Message, 0, "")
            If rdToDo IsNot Nothing AndAlso (rdToDo.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rdToDo.Close()
            rdToDo = Nothing
            Return dsToDo
        End Try
    End Function

    ''' <summary>
    ''' Marks rows as deleted by setting deleted=1 instead of removing them. A nonzero intToDoID
    ''' targets that single id; when intToDoID is 0, strToDoListID is read as a comma-separated list
    ''' of ids.
    ''' </summary>
    Function DeleteToDo(ByVal intToDoID As Integer, ByVal strToDoListID As String) As Integer Implements WelraNex.ToDo.DeleteToDo
        Dim strSQL As String
        Dim intTotalValue As Integer
        Dim i As Integer

        Call ServerConnection.CheckConnection()

        Try
            If intToDoID = 0 Then
                ' For example, "4,7," splits into "4", "7" and "". The empty piece fails the > ""
                ' test, so two updates run. A non-numeric piece makes CLng throw, and updates
                ' already executed stay applied while 0 is returned.
                Dim strBadChars() As String = Split(strToDoListID, ",")
                intTotalValue = strBadChars.GetLength(0)

                For i = 0 To intTotalValue - 1
                    If strBadChars(i) > "" Then
                        strSQL = "Update todo_list Set deleted=1" & " Where id=" & CLng(strBadChars(i))
                        ServerConnection.cn.Execute(strSQL)
                    End If
                Next

                ' Returns 1 even when the list held no ids or no row matched.
                Return 1
            Else
                strSQL = "Update todo_list Set deleted=1" & " Where id=" & intToDoID
                ServerConnection.cn.Execute(strSQL)

                Return 1
            End If

        Catch objException1 As Exception
            'Log Activity
            Call AdminCustom.AddLog(0, "DeleteToDo: " & objException1.Message, 0, "")
            Return 0
        End Try
    End Function

    Function CheckToDoDuplicateData(ByVal strSummary As String, ByVal strDescription As String) As String Implements WelraNex.ToDo.CheckToDoDuplicateData
        Dim rd As New ADODB.Recordset
        Dim rd1 As New ADODB.Recordset
        Dim strSQL As String
        Dim strDuplicateField As String

        strDuplicateField = ""
        Call ServerConnection.CheckConnection()

        Try
            rd = ServerConnection.cn.Execute("Select * From dupfields_check where tablename='todo_list' and ischeck=1")
            If rd.BOF Or rd.EOF Then
                rd.Close()
                rd = Nothing
                Return ""
            End If

            Do While Not rd.EOF
                If rd.Fields("fieldname").Value = "todo_list.summary" Then
                    ' Not <= "" is true only for a non-empty string, because VB string comparison
                    ' treats Nothing as empty; an empty summary skips the lookup.
                    If Not strSummary <= "" Then
                        ' Single quotes are doubled so the value stays one SQL literal. The
                        ' comparison uses LIKE, so any % or _ in the input act as wildcards.
                        rd1 = ServerConnection.cn.Execute("select * from todo_list where todo_list.summary LIKE '" & Replace(strSummary, "'", "''") & "' And todo_list.deleted=0")
                        If Not rd1.BOF And Not rd1.EOF Then
                            strDuplicateField &= "Summary Field; "
                        End If
                    End If
                End If

                If rd.Fields("fieldname").Value = "todo_list.description" Then
                    If Not strDescription <= "" Then
                        ' The recordset left open by the summary check is closed before rd1 is
                        ' reused for the description query.
                        If (rd1.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rd1.Close()
                        rd1 = ServerConnection.cn.Execute("select * from todo_list where todo_list.description LIKE '" & Replace(strDescription, "'", "''") & "' And todo_list.deleted=0")
                        If Not rd1.BOF And Not rd1.EOF Then
                            strDuplicateField &= "Description Field; "
                        End If
                    End If
                End If

                ' Moves on to the next configured field; the loop ends when the configuration
                ' recordset reaches EOF.
                rd.MoveNext()
            Loop
            rd1.Close()
            rd1 = Nothing
            rd.Close()
            rd = Nothing

            ' A non-empty result lists every configured field that matched, each label ending in
            ' "; ".
            If strDuplicateField > "" Then
                CheckToDoDuplicateData = strDuplicateField
            Else
                CheckToDoDuplicateData = ""
            End If
        Catch objException1 As Exception
            'Log Activity
            Call AdminCustom.AddLog(0, "CheckToDoDuplicateData: " & objException1.Message, 0, "")
            rd = Nothing
            rd1 = Nothing
            Return ""
        End Try
    End Function
End Class
