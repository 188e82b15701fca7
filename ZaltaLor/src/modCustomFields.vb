' Fills a combo box with the list values stored for one custom field in the given table, in
' ordervalue order, behind a blank first entry whose id is 0.
Imports WelraNex
Module modCustomFields
    Public Sub LoadCustomComboValues(ByVal cboBox As ComboBox, ByVal strTableDB As String, ByVal intFieldID As Integer)
        Dim dstTable As New Data.DataTable
        Dim rowEntry As Data.DataRow
        dstTable.Columns.Add("id")
        dstTable.Columns.Add("listvalue")

        Dim dstValue As Data.DataSet = frmMain.AdminCustom.QueryDB("Select * From " & strTableDB & " Where fieldid= " & intFieldID & " Order By ordervalue")
        Dim rowValue As Data.DataRow

        ' Unbinding first lets Items.Clear run, and the box stays hidden until the new source is
        ' bound.
        cboBox.DataSource = Nothing
        cboBox.Items.Clear()
        cboBox.Visible = False

        ' The blank row is added first, so it sits at index 0 ahead of every stored value.
        rowEntry = dstTable.NewRow
        rowEntry("id") = 0
        rowEntry("listvalue") = " "
        dstTable.Rows.Add(rowEntry)
        For Each rowValue In dstValue.Tables("query").Rows
            rowEntry = dstTable.NewRow
            rowEntry("id") = rowValue("id").ToString
            rowEntry("listvalue") = rowValue("listvalue").ToString
            dstTable.Rows.Add(rowEntry)
        Next

        cboBox.DataSource = dstTable
        cboBox.DisplayMember = "listvalue"
        cboBox.ValueMember = "id"
        cboBox.Visible = True

        dstValue = Nothing
        dstTable = Nothing
        rowEntry = Nothing

    End Sub
End Module
