Imports ADODB
Imports System.Data.OleDb
Imports System.Data

''' <summary>
''' Remotable class (MarshalByRefObject) that reads and writes knowledge-base articles for
''' WelraNex.Knowledgebase callers. Every method calls CheckConnection before using the shared
''' ServerConnection.cn. Errors are logged through AdminCustom.AddLog and come back as 0, an empty
''' string or an unfilled DataSet rather than as exceptions.
''' </summary>
Public Class Knowledgebase
    Inherits MarshalByRefObject
    Implements WelraNex.Knowledgebase
    Private Event LibCalled As WelraNex.Knowledgebase.LibKnowledgebaseCalledEventHandler Implements WelraNex.Knowledgebase.LibKnowledgebaseCalled
    Dim ServerConnection As New Common()
    Dim AdminCustom As New AdminCustom()
    ''' <summary>
    ''' strFilter is appended as-is after the join, so it must be empty or start with a clause such
    ''' as WHERE or ORDER BY. Because of the INNER JOIN, kb rows whose productid matches no product
    ''' are left out.
    ''' </summary>
    Public Function ListKB(ByVal strFilter As String) As DataSet Implements WelraNex.Knowledgebase.ListKB
        Dim oleda As New OleDbDataAdapter()
        Dim ds As New DataSet
        Dim rs As Recordset = New RecordsetClass()
        ServerConnection.CheckConnection()
        Try
            ' Sets binary serialization so the DataSet crosses the remoting boundary in binary
            ' form rather than XML.
            ds.RemotingFormat = SerializationFormat.Binary
            rs = ServerConnection.cn.Execute("SELECT kb.id, kb.productid, products.name, kb.kb_num, kb.title, kb.article, kb.url, kb.datecreated, kb.createdby, kb.deleted FROM products INNER JOIN kb ON products.id = kb.productid " & strFilter)
            ' This overload of OleDbDataAdapter.Fill copies the rows of the ADODB recordset into a
            ' DataTable named "kb".
            oleda.Fill(ds, rs, "kb")
            Return ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "ListKb: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            ' On failure the caller still gets a DataSet, which may hold no "kb" table or only
            ' part of one.
            Return ds
        End Try
    End Function
    ''' <summary>
    ''' Inserts one article and returns its new id, or 0 on any error. The id passes through the
    ''' string strResults and is converted implicitly to the Integer return type.
    ''' </summary>
    Public Function AddKB(ByVal strKBNum As String, ByVal intProductID As Integer, ByVal strTitle As String, ByVal strArticle As String, ByVal strURL As String, ByVal intCurrentUser As Integer, ByVal intDeleted As Integer, ByVal intLinkCaseID As Integer) As Integer Implements WelraNex.Knowledgebase.AddKB
        Dim rs As Recordset = New RecordsetClass()
        Dim strDate As String
        ServerConnection.CheckConnection()
        Try
            Dim strResults As String
            ' Builds an unpadded day/month/year string, so the 5th of March becomes "5/3/"
            ' followed by the year.
            strDate = Date.Now.Day & "/" & Date.Now.Month & "/" & Date.Now.Year
            ' The WHERE clause only narrows which rows are loaded. What matters is the dynamic,
            ' optimistically locked cursor, which makes AddNew/Update possible.
            rs.Open("Select * From kb Where deleted=" & intDeleted, ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rs.AddNew()
            rs.Fields("kb_num").Value = strKBNum
            rs.Fields("productid").Value = intProductID
            rs.Fields("title").Value = strTitle
            rs.Fields("article").Value = strArticle
            rs.Fields("url").Value = strURL
            rs.Fields("createdby").Value = intCurrentUser
            rs.Fields("datecreated").Value = strDate
            rs.Fields("deleted").Value = intDeleted
            rs.Update()
            rs.Close()
            ' Must run after Update and on the same connection, because @@IDENTITY returns the
            ' last identity value generated on that connection.
            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            strResults = rs.Fields(0).Value
            rs = Nothing
            strDate = Nothing
            ' Linking to a case happens only for positive case ids. The link's own return value is
            ' ignored.
            If intLinkCaseID > 0 Then
                LinkSupportCaseKB(strResults, intLinkCaseID)
            End If
            Return strResults
        Catch ex As Exception
            AdminCustom.AddLog(0, "AddKB: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            strDate = Nothing
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Links a KB article to a support case and returns the new link row's id. It returns 0 when
    ''' either id is zero, when the KB id is negative, when the pair is already linked, or on error.
    ''' A negative case id is not rejected.
    ''' </summary>
    Public Function LinkSupportCaseKB(ByVal intKBID As Integer, ByVal intCaseID As Integer) As Integer
        Dim rs As Recordset = New RecordsetClass()
        Dim strDate As String
        Dim strQuery As String = ""
        ServerConnection.CheckConnection()
        ' Exit Function here returns the Integer default of 0, before the Try block is entered.
        If intCaseID = 0 Then
            Exit Function
        End If
        If intKBID = 0 Then
            Exit Function
        End If
        Try
            Dim strResults As String
            If intKBID > 0 Then
                strQuery = "Select * From supportcases_linked Where kbid=" & intKBID & " And caseid=" & intCaseID
            End If
            If strQuery = "" Then
                Return 0
            End If
            rs.Open(strQuery, ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            ' An empty result means no link exists yet. An existing row ends the call with 0, so
            ' the same pair is never linked twice.
            If (rs.BOF = True Or rs.EOF = True) Then
            Else
                rs.Close()
                Exit Function
            End If
            rs.Close()

            strDate = Date.Now.Day & "/" & Date.Now.Month & "/" & Date.Now.Year
            ' Reopens with an updatable cursor only so AddNew has a recordset to insert into. The
            ' kbid filter does not affect the new row.
            rs.Open("Select * From supportcases_linked where kbid=" & intKBID, ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rs.AddNew()
            rs.Fields("caseid").Value = intCaseID
            rs.Fields("kbid").Value = intKBID
            rs.Fields("datecreated").Value = strDate
            rs.Update()
            rs.Close()
            rs = ServerConnection.cn.Execute("SELECT @@IDENTITY")
            strResults = rs.Fields(0).Value
            rs = Nothing
            strDate = Nothing
            Return strResults
        Catch ex As Exception
            AdminCustom.AddLog(0, "LinkSupportCaseKB: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            strDate = Nothing
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Overwrites every editable column of one article. It returns intKBID on success and 0 when
    ''' the id is missing or the update fails. createdby is replaced with the current user, and
    ''' datecreated is left unchanged.
    ''' </summary>
    Public Function UpdateKB(ByVal intKBID As Integer, ByVal strKBNum As String, ByVal intProductID As Integer, ByVal strTitle As String, ByVal strArticle As String, ByVal strURL As String, ByVal intCurrentUser As Integer, ByVal intDeleted As Integer) As Integer Implements WelraNex.Knowledgebase.UpdateKB
        Dim rs As Recordset = New RecordsetClass()
        ServerConnection.CheckConnection()
        Try
            rs.Open("Select * From kb Where id=" & intKBID, ServerConnection.cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If (rs.BOF = True Or rs.EOF = True) Then
                rs.Close()
                rs = Nothing
                Return 0
            End If
            rs.Fields("kb_num").Value = strKBNum
            rs.Fields("productid").Value = intProductID
            rs.Fields("title").Value = strTitle
            rs.Fields("article").Value = strArticle
            rs.Fields("url").Value = strURL
            rs.Fields("createdby").Value = intCurrentUser
            rs.Fields("deleted").Value = intDeleted
            rs.Update()
            rs.Close()
            rs = Nothing
            Return intKBID
        Catch ex As Exception
            AdminCustom.AddLog(0, "UpdateKB: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Soft-deletes by setting deleted=1. A nonzero intKBID deletes that single id. A zero intKBID
    ''' switches to strKBListID, a comma-separated list. It returns 1 even when no row matched.
    ''' </summary>
    Public Function DeleteKB(ByVal intKBID As Integer, ByVal strKBListID As String) As Integer Implements WelraNex.Knowledgebase.DeleteKB
        ServerConnection.CheckConnection()
        Try
            If intKBID = 0 Then
                Dim strArray() As String = Split(strKBListID, ",")
                Dim intTotal As Integer = strArray.GetLength(0)
                Dim intLoop As Integer
                For intLoop = 0 To intTotal - 1
                    ' String comparison with "" skips empty entries, and TryParse skips
                    ' non-numeric ones. For example, "3,,x,7" updates ids 3 and 7 only.
                    If strArray(intLoop) > "" Then
                        Dim intID As Integer
                        If Integer.TryParse(strArray(intLoop), intID) Then
                            ServerConnection.cn.Execute("Update kb Set deleted=1 Where id=" & intID)
                        End If
                    End If
                Next
                Return 1
            Else
                ServerConnection.cn.Execute("Update kb Set deleted=1 Where id=" & intKBID)
                Return 1
            End If
        Catch ex As Exception
            AdminCustom.AddLog(0, "DeleteKB: " & ex.Message, 0, "")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns every column of one kb row by id, including rows marked deleted. An unknown id
    ''' yields an empty "kb" table.
    ''' </summary>
    Public Function GetKBForEdit(ByVal intKBID As Integer) As DataSet Implements WelraNex.Knowledgebase.GetKBForEdit
        Dim oleda As New OleDbDataAdapter()
        Dim ds As New DataSet
        Dim rs As Recordset = New RecordsetClass()
        ServerConnection.CheckConnection()
        Try
            ds.RemotingFormat = SerializationFormat.Binary
            rs = ServerConnection.cn.Execute("select * from kb where id=" & intKBID)
            oleda.Fill(ds, rs, "kb")
            Return ds
        Catch ex As Exception
            AdminCustom.AddLog(0, "GetKBForEdit: " & ex.Message, 0, "")
            If rs IsNot Nothing AndAlso (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            rs = Nothing
            Return ds
        End Try
    End Function
    ''' <summary>
    ''' Reads the dupfields_check rows enabled for table kb, then checks each configured field that
    ''' has a non-empty input against non-deleted articles. It appends a label for each match, so a
    ''' matching number and URL give "KB Number Field; URL Field; ". It returns "" when nothing is
    ''' configured, nothing matches, or an error occurs.
    ''' </summary>
    Public Function CheckKBDuplicateData(ByVal strKBNumber As String, ByVal strTitle As String, ByVal strURL As String) As String Implements WelraNex.Knowledgebase.CheckKBDuplicateData
        Dim rs As Recordset = New RecordsetClass()
        Dim rs1 As Recordset = New RecordsetClass()
        Dim strFinalResult As String = ""
        ServerConnection.CheckConnection()
        Try
            rs = ServerConnection.cn.Execute("Select * From dupfields_check where tablename='kb' and ischeck=1")
            If (rs.BOF = True Or rs.EOF = True) Then
                rs.Close()
                rs = Nothing
                Return ""
            End If
            While rs.EOF = False
                ' Field names are compared as exact "table.column" strings. Rows naming any other
                ' field trigger no query.
                If rs.Fields("fieldname").Value = "kb.kb_num" Then
                    If strKBNumber > "" Then
                        ' Doubling single quotes keeps the value inside the SQL literal. Because
                        ' LIKE is used, any % or _ in the input still acts as a wildcard.
                        rs1 = ServerConnection.cn.Execute("select * from kb where kb.kb_num LIKE '" & Replace(strKBNumber, "'", "''") & "' And kb.deleted=0")
                        If (rs1.BOF = True Or rs1.EOF = True) Then
                        Else
                            strFinalResult = strFinalResult & "KB Number Field; "
                        End If
                    End If
                End If
                If rs.Fields("fieldname").Value = "kb.title" Then
                    If strTitle > "" Then
                        rs1 = ServerConnection.cn.Execute("select * from kb where kb.title LIKE '" & Replace(strTitle, "'", "''") & "' And kb.deleted=0")
                        If (rs1.BOF = True Or rs1.EOF = True) Then
                        Else
                            strFinalResult = strFinalResult & "Title Field; "
                        End If
                    End If
                End If
                If rs.Fields("fieldname").Value = "kb.url" Then
                    If strURL > "" Then
                        rs1 = ServerConnection.cn.Execute("select * from kb where kb.url LIKE '" & Replace(strURL, "'", "''") & "' And kb.deleted=0")
                        If (rs1.BOF = True Or rs1.EOF = True) Then
                        Else
                            strFinalResult = strFinalResult & "URL Field; "
                        End If
                    End If
                End If
                ' rs1 may still be the unopened recordset, or one closed on an earlier pass, so
                ' its state is checked before calling Close.
                If rs1.State <> ObjectStateEnum.adStateClosed Then rs1.Close()
                rs.MoveNext()
            End While
            ' Repeats the state check after the loop before releasing rs1.
            If rs1.State <> ObjectStateEnum.adStateClosed Then rs1.Close()
            rs1 = Nothing
            rs.Close()
            rs = Nothing
            If strFinalResult > "" Then
                Return strFinalResult
            Else
                Return ""
            End If
        Catch ex As Exception
            AdminCustom.AddLog(0, "CheckKBDuplicateData: " & ex.Message, 0, "")
            rs = Nothing
            rs1 = Nothing
            Return ""
        End Try
    End Function
End Class
