' Stand-in for the HTMLReportEngine report writer. It writes the first table of the report's
' DataSet as an HTML file: the title, a table with the report's fields as columns, the rows
' grouped by the sections (a section and its sub-section), with a total row of the total fields
' under each section that asks for it and at the end of the report when asked.
Imports System.Collections
Imports System.Net
Imports System.Text

Public Enum ALIGN
    LEFT
    CENTER
    RIGHT
End Enum

Public Class Field
    Public Property FieldName As String = ""
    Public Property HeaderName As String = ""
    Public Property Width As Integer
    Public Property Alignment As ALIGN = ALIGN.LEFT
    Public Property isTotalField As Boolean
End Class

Public Class Section
    Public Property GroupBy As String = ""
    Public Property TitlePrefix As String = ""
    Public Property IncludeTotal As Boolean
    Public Property SubSection As Section
End Class

Public Class Report
    Public Property ReportSource As DataSet
    Public Property ReportTitle As String = ""
    Public Property ReportFont As String = ""
    Public Property IncludeTotal As Boolean
    Public ReadOnly Property ReportFields As New ArrayList
    Public ReadOnly Property TotalFields As New ArrayList
    Public ReadOnly Property Sections As New ArrayList

    Public Sub SaveReport(ByVal strFileName As String)
        Dim html As New StringBuilder
        html.AppendLine("<html><head><title>" & WebUtility.HtmlEncode(ReportTitle) & "</title></head>")
        html.AppendLine("<body style=""font-family: " & WebUtility.HtmlEncode(ReportFont) & """>")
        html.AppendLine("<h1>" & WebUtility.HtmlEncode(ReportTitle) & "</h1>")
        html.AppendLine("<table border=""1"" cellspacing=""0"" cellpadding=""3"">")
        html.Append("<tr>")
        For Each objField As Field In ReportFields
            html.Append("<th" & WidthAttribute(objField) & ">" & WebUtility.HtmlEncode(objField.HeaderName) & "</th>")
        Next
        html.AppendLine("</tr>")
        Dim rows As New List(Of DataRow)
        If ReportSource IsNot Nothing AndAlso ReportSource.Tables.Count > 0 Then
            rows.AddRange(ReportSource.Tables(0).Rows.Cast(Of DataRow)())
        End If
        If Sections.Count > 0 Then
            WriteSection(html, CType(Sections(0), Section), rows)
        Else
            WriteRows(html, rows)
        End If
        If IncludeTotal Then WriteTotal(html, "Total", rows)
        html.AppendLine("</table></body></html>")
        IO.File.WriteAllText(strFileName, html.ToString())
    End Sub

    Private Sub WriteSection(ByVal html As StringBuilder, ByVal objSection As Section, ByVal rows As List(Of DataRow))
        For Each group As IGrouping(Of String, DataRow) In rows.GroupBy(Function(r) r(objSection.GroupBy).ToString())
            html.AppendLine("<tr><td colspan=""" & Math.Max(1, ReportFields.Count) & """><b>" & WebUtility.HtmlEncode(objSection.TitlePrefix & " " & group.Key) & "</b></td></tr>")
            If objSection.SubSection IsNot Nothing Then
                WriteSection(html, objSection.SubSection, group.ToList())
            Else
                WriteRows(html, group.ToList())
            End If
            If objSection.IncludeTotal Then WriteTotal(html, "Total" & objSection.TitlePrefix & " " & group.Key, group.ToList())
        Next
    End Sub

    Private Sub WriteRows(ByVal html As StringBuilder, ByVal rows As List(Of DataRow))
        For Each row As DataRow In rows
            html.Append("<tr>")
            For Each objField As Field In ReportFields
                html.Append(Cell(objField, row(objField.FieldName).ToString()))
            Next
            html.AppendLine("</tr>")
        Next
    End Sub

    ''' <summary>A row that sums the total fields and names the rows it sums in the first column.</summary>
    Private Sub WriteTotal(ByVal html As StringBuilder, ByVal strCaption As String, ByVal rows As List(Of DataRow))
        html.Append("<tr>")
        Dim bFirst As Boolean = True
        For Each objField As Field In ReportFields
            If TotalFields.Contains(objField.FieldName) Then
                Dim dblTotal As Double = rows.Sum(Function(r) If(IsNumeric(r(objField.FieldName)), CDbl(r(objField.FieldName)), 0))
                html.Append(Cell(objField, "<b>" & dblTotal & "</b>", False))
            ElseIf bFirst Then
                html.Append(Cell(objField, "<b>" & WebUtility.HtmlEncode(strCaption) & "</b>", False))
            Else
                html.Append("<td></td>")
            End If
            bFirst = False
        Next
        html.AppendLine("</tr>")
    End Sub

    Private Function Cell(ByVal objField As Field, ByVal strText As String, Optional ByVal bEncode As Boolean = True) As String
        If bEncode Then strText = WebUtility.HtmlEncode(strText)
        Return "<td align=""" & objField.Alignment.ToString().ToLower() & """" & WidthAttribute(objField) & ">" & strText & "</td>"
    End Function

    Private Function WidthAttribute(ByVal objField As Field) As String
        If objField.Width > 0 Then Return " width=""" & objField.Width & """"
        Return ""
    End Function
End Class
