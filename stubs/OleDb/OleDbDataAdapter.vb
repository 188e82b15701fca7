' Stand-in for System.Data.OleDb.OleDbDataAdapter: Mono's OleDb throws "OleDb is not
' implemented". Compiled into CalreZo (a type in source wins over the referenced one), so the
' code's Fill(DataSet, ADODB recordset, table) fills the table from the ADODB stand-in's
' recordset, from its current row to its end, as the real adapter reads an ADO recordset.
Namespace Global.System.Data.OleDb
    Friend Class OleDbDataAdapter
        Public Function Fill(ByVal dataSet As DataSet, ByVal ADODBRecordSet As Object, ByVal srcTable As String) As Integer
            Dim rs As ADODB.Recordset = CType(ADODBRecordSet, ADODB.Recordset)
            Dim table As DataTable = dataSet.Tables(srcTable)
            If table Is Nothing Then table = dataSet.Tables.Add(srcTable)
            Dim intField As Integer
            For intField = 0 To rs.Fields.Count - 1
                If Not table.Columns.Contains(rs.Fields(intField).Name) Then
                    table.Columns.Add(rs.Fields(intField).Name, rs.Fields(intField).DataType)
                End If
            Next
            Dim intRows As Integer = 0
            Do Until rs.EOF
                Dim row As DataRow = table.NewRow()
                For intField = 0 To rs.Fields.Count - 1
                    row(rs.Fields(intField).Name) = rs.Fields(intField).Value
                Next
                table.Rows.Add(row)
                intRows += 1
                rs.MoveNext()
            Loop
            Return intRows
        End Function
    End Class
End Namespace
