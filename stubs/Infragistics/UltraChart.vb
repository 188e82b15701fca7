' Stand-in for the Infragistics control suite (Infragistics.Win.UltraWinChart and
' Infragistics.UltraChart): the chart keeps its settings and its data source, and draws plainly:
' its title and one bar per row of its data (the row's first text column as the label, its first
' number as the value).
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.UltraChart.Shared.Styles

Namespace UltraChart.Shared.Styles
    Public Enum ChartType
        StackColumnChart
        DoughnutChart3D
        FunnelChart
    End Enum

    Public Enum LineDrawStyle
        Solid
        Dot
        Dash
    End Enum

    Public Enum TextOrientation
        Horizontal
        VerticalLeftFacing
    End Enum

    Public Enum AxisLabelLayoutBehaviors
        Auto
    End Enum

    Public Enum AxisTickStyle
        Smart
    End Enum

    Public Enum LegendLocation
        Bottom
    End Enum

    Public Enum ColorModels
        CustomLinear
    End Enum

    Public Enum PaintElementType
        None
    End Enum
End Namespace

Namespace UltraChart.Resources.Appearance
    Public Class PaintElement
        Public Property ElementType As PaintElementType
        Public Property Fill As Color
    End Class

    Public Class View3DAppearance
        Public Property Perspective As Single
        Public Property Scale As Single
        Public Property XRotation As Single
        Public Property YRotation As Single
    End Class

    Public Class GradientEffect
    End Class

    Public Class DoughnutChartAppearance
    End Class

    Public Class GridLinesAppearance
        Public Property Visible As Boolean
        Public Property DrawStyle As LineDrawStyle
        Public Property Color As Color
        Public Property AlphaLevel As Byte
    End Class

    Public Class LabelLayout
        Public Property Behavior As AxisLabelLayoutBehaviors
    End Class

    Public Class AxisLabelAppearance
        Public Property Font As Font
        Public Property FontColor As Color
        Public Property HorizontalAlign As StringAlignment
        Public Property VerticalAlign As StringAlignment
        Public Property Orientation As TextOrientation
        Public Property ItemFormatString As String
        Public Property FormatString As String
        Public ReadOnly Property Layout As New LabelLayout
    End Class

    Public Class AxisLabelsAppearance
        Inherits AxisLabelAppearance

        Public ReadOnly Property SeriesLabels As New AxisLabelAppearance
    End Class

    Public Class AxisItem
        Public Property Visible As Boolean
        Public Property TickmarkStyle As AxisTickStyle
        Public Property TickmarkInterval As Double
        Public Property LineThickness As Integer
        Public ReadOnly Property MajorGridLines As New GridLinesAppearance
        Public ReadOnly Property MinorGridLines As New GridLinesAppearance
        Public ReadOnly Property Labels As New AxisLabelsAppearance
    End Class

    Public Class AxisAppearance
        Public Property BackColor As Color
        Public Property PE As PaintElement
        Public ReadOnly Property X As New AxisItem
        Public ReadOnly Property X2 As New AxisItem
        Public ReadOnly Property Y As New AxisItem
        Public ReadOnly Property Y2 As New AxisItem
        Public ReadOnly Property Z As New AxisItem
        Public ReadOnly Property Z2 As New AxisItem
    End Class

    Public Class BorderAppearance
        Public Property Color As Color
        Public Property Thickness As Integer
    End Class

    Public Class ColorAppearance
        Public Property AlphaLevel As Byte
        Public Property ModelStyle As ColorModels
    End Class

    Public Class LineStyle
        Public Property DrawStyle As LineDrawStyle
    End Class

    Public Class EmptyStyle
        Public ReadOnly Property LineStyle As New LineStyle
    End Class

    Public Class DataAppearance
        Public ReadOnly Property EmptyStyle As New EmptyStyle
    End Class

    Public Class EffectsAppearance
        Public ReadOnly Property Effects As New List(Of GradientEffect)
    End Class

    Public Class LegendAppearance
        Public Property BackgroundColor As Color
        Public Property BorderThickness As Integer
        Public Property Location As LegendLocation
        Public Property Visible As Boolean
    End Class

    Public Class TitleAppearance
        Public Property Font As Font
        Public Property HorizontalAlign As StringAlignment
        Public Property Text As String = ""
    End Class

    Public Class TooltipsAppearance
        Public Property Font As Font
        Public Property HighlightFillColor As Color
        Public Property HighlightOutlineColor As Color
    End Class
End Namespace

Namespace Win.UltraWinChart
    Public Class UltraChart
        Inherits Control
        Implements ISupportInitialize

        Private objSource As Object

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' ChartType, the axes, legend, colours, 3D settings and TitleBottom are kept only; Draw
        ''' always makes a horizontal bar list, whatever chart type is set.
        ''' </summary>
        Public Property ChartType As ChartType
        Public Property EmptyChartText As String = ""
        Public Property Transform3D As View3DAppearance
        Public Property DoughnutChart3D As DoughnutChartAppearance
        Public ReadOnly Property Axis As New AxisAppearance
        Public ReadOnly Property Border As New BorderAppearance
        Public ReadOnly Property ColorModel As New ColorAppearance
        Public ReadOnly Property Data As New DataAppearance
        Public ReadOnly Property Effects As New EffectsAppearance
        Public ReadOnly Property Legend As New LegendAppearance
        Public ReadOnly Property TitleTop As New TitleAppearance
        Public ReadOnly Property TitleBottom As New TitleAppearance
        Public ReadOnly Property Tooltips As New TooltipsAppearance
        Public ReadOnly Property PrintDocument As New Printing.PrintDocument

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
            AddHandler PrintDocument.PrintPage, Sub(sender As Object, e As Printing.PrintPageEventArgs) Draw(e.Graphics, e.MarginBounds)
        End Sub

        Public Property DataSource As Object
            Get
                Return objSource
            End Get
            Set(ByVal value As Object)
                objSource = value
                Invalidate()
            End Set
        End Property

        Public Sub DataBind()
            Invalidate()
        End Sub

        Private Function DataRows() As DataTable
            ' Only a DataSet's first table or a DataTable is read; any other data source draws as
            ' empty, though the Infragistics chart binds more kinds of source.
            If TypeOf objSource Is DataSet AndAlso CType(objSource, DataSet).Tables.Count > 0 Then Return CType(objSource, DataSet).Tables(0)
            Return TryCast(objSource, DataTable)
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Draw(e.Graphics, ClientRectangle)
        End Sub

        Private Sub Draw(ByVal g As Graphics, ByVal rect As Rectangle)
            Dim intTop As Integer = rect.Top + 4
            If TitleTop.Text <> "" Then
                ' TitleTop.Font and HorizontalAlign are ignored: the title is drawn in the
                ' control's font made bold, at the left.
                TextRenderer.DrawText(g, TitleTop.Text, New Font(Font, FontStyle.Bold), New Point(rect.Left + 4, intTop), ForeColor)
                intTop += Font.Height + 6
            End If
            Dim table As DataTable = DataRows()
            If table Is Nothing OrElse table.Rows.Count = 0 Then
                TextRenderer.DrawText(g, EmptyChartText, Font, New Point(rect.Left + 4, intTop), ForeColor)
                Return
            End If
            ' Only the first numeric column is plotted and the first other column labels it;
            ' further numeric columns are dropped rather than drawn as more series. Byte, SByte
            ' and UShort columns do not count as numbers here.
            Dim colValue As DataColumn = table.Columns.Cast(Of DataColumn)().FirstOrDefault(Function(c) IsNumericType(c.DataType))
            Dim colLabel As DataColumn = table.Columns.Cast(Of DataColumn)().FirstOrDefault(Function(c) Not IsNumericType(c.DataType))
            If colValue Is Nothing Then Return
            Dim dblMax As Double = Math.Max(1, table.Rows.Cast(Of DataRow)().Max(Function(r) If(IsDBNull(r(colValue)), 0, CDbl(r(colValue)))))
            Dim intBar As Integer = Math.Max(Font.Height + 2, Math.Min(28, (rect.Bottom - intTop) \ Math.Max(1, table.Rows.Count)))
            For Each row As DataRow In table.Rows
                Dim dblValue As Double = If(IsDBNull(row(colValue)), 0, CDbl(row(colValue)))
                Dim strLabel As String = If(colLabel Is Nothing, "", row(colLabel).ToString())
                Dim intWidth As Integer = CInt((rect.Width \ 2) * dblValue / dblMax)
                ' Bars are clamped to at least 1 pixel, so zero and negative values look alike
                ' instead of reaching below an axis.
                g.FillRectangle(SystemBrushes.Highlight, rect.Left + rect.Width \ 3, intTop + 2, Math.Max(1, intWidth), intBar - 4)
                TextRenderer.DrawText(g, strLabel & " (" & dblValue & ")", Font, New Rectangle(rect.Left + 4, intTop, rect.Width \ 3 - 8, intBar), ForeColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                intTop += intBar
            Next
        End Sub

        Private Shared Function IsNumericType(ByVal typ As Type) As Boolean
            Return typ Is GetType(Integer) OrElse typ Is GetType(Long) OrElse typ Is GetType(Decimal) OrElse typ Is GetType(Double) OrElse typ Is GetType(Single) OrElse typ Is GetType(Short) OrElse typ Is GetType(ULong) OrElse typ Is GetType(UInteger)
        End Function
    End Class
End Namespace
