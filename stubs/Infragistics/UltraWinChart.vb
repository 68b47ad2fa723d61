' Stand-in for Infragistics.Win.UltraWinChart and Infragistics.UltraChart.Shared.Styles (the
' Infragistics chart): draws a bound DataTable as a line chart, the first column labelling the
' points and every other numeric column a line, with a legend; EmptyChartText when nothing is bound.
Imports System.ComponentModel
Imports System.Data
Imports Infragistics.UltraChart.Shared.Styles

Namespace Infragistics.UltraChart.Shared.Styles
    Public Enum AxisTickStyle
        Percentage
        DataInterval
        Smart
    End Enum

    Public Enum ColorScaling
        None
        Increasing
        Decreasing
        Oscillating
    End Enum

    Public Enum LegendLocation
        Right
        Left
        Top
        Bottom
    End Enum

    Public Enum AxisItemLabelFormat
        None
        DataValue
        ItemLabel
        Custom
    End Enum

    Public Enum ChartType
        ColumnChart
        BarChart
        AreaChart
        LineChart
    End Enum

    Public Enum TextOrientation
        Horizontal
        VerticalLeftFacing
        VerticalRightFacing
        Custom
    End Enum
End Namespace

Namespace Infragistics.Win.UltraWinChart
    Public Class AxisLabelAppearance
        Public Property HorizontalAlign As StringAlignment
        Public Property VerticalAlign As StringAlignment
        Public Property ItemFormat As AxisItemLabelFormat
        Public Property ItemFormatString As String = ""
        Public Property Orientation As TextOrientation
        Public Property SeriesFormatString As String = ""
    End Class

    Public Class ScrollScaleAppearance
        Public Property Height As Integer
        Public Property Width As Integer
        Public Property Visible As Boolean
    End Class

    Public Class AxisItem
        Public Property Extent As Integer
        Public ReadOnly Property Labels As New AxisLabelAppearance
        Public Property RangeMax As Double
        Public Property RangeMin As Double
        Public ReadOnly Property ScrollScale As New ScrollScaleAppearance
        Public Property TickmarkInterval As Double
        Public Property TickmarkStyle As AxisTickStyle
    End Class

    Public Class AxisAppearances
        Public ReadOnly Property X As New AxisItem With {.Extent = 35}
        Public ReadOnly Property X2 As New AxisItem
        Public ReadOnly Property Y As New AxisItem With {.Extent = 60}
        Public ReadOnly Property Y2 As New AxisItem
        Public ReadOnly Property Z As New AxisItem
        Public ReadOnly Property Z2 As New AxisItem
    End Class

    Public Class ColorAppearance
        Public Property ColorBegin As Color = Color.DarkBlue
        Public Property ColorEnd As Color = Color.DarkRed
        Public Property Scaling As ColorScaling
    End Class

    Public Class LegendAppearance
        Public Property Location As LegendLocation
        Public Property SpanPercentage As Integer = 15
        Public Property Visible As Boolean
    End Class

    Public Class TitleAppearance
        Public Property Text As String = ""
        Public Property Visible As Boolean = True
    End Class

    Public Class ChartData
        Private ReadOnly mChart As UltraChart

        Friend Sub New(ByVal chart As UltraChart)
            mChart = chart
        End Sub

        Public Property DataSource As Object
        Public Property SwapRowsAndColumns As Boolean

        ''' <summary>
        ''' DataBind only repaints in this stub, and each paint reads DataSource again.
        ''' SwapRowsAndColumns is never read, whereas the real chart swaps series and items when it
        ''' is set.
        ''' </summary>
        Public Sub DataBind()
            mChart.Invalidate()
        End Sub
    End Class

    Public Class UltraChart
        Inherits ScrollableControl
        Implements ISupportInitialize

        Public Sub New()
            Data = New ChartData(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            BackColor = Color.White
        End Sub

        Public ReadOnly Property Axis As New AxisAppearances
        ''' <summary>
        ''' ChartType is never read here, so every chart is drawn as lines, unlike the real chart,
        ''' which draws columns, bars or areas as chosen.
        ''' </summary>
        Public Property ChartType As ChartType
        Public ReadOnly Property ColorModel As New ColorAppearance
        Public ReadOnly Property Data As ChartData
        Public Property EmptyChartText As String = ""
        Public ReadOnly Property Legend As New LegendAppearance
        Public Property ScrollBarImage As Image
        ''' <summary>
        ''' Neither title is drawn in this stub, whatever Visible holds, though the real chart shows
        ''' them.
        ''' </summary>
        Public ReadOnly Property TitleTop As New TitleAppearance
        Public ReadOnly Property TitleBottom As New TitleAppearance
        Public Property UserLayerIndex As String()

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>The numeric columns after the first, each drawn as a line.</summary>
        Private Function SeriesColumns(ByVal table As DataTable) As List(Of DataColumn)
            Dim result As New List(Of DataColumn)
            For i As Integer = 1 To table.Columns.Count - 1
                Select Case Type.GetTypeCode(table.Columns(i).DataType)
                    Case TypeCode.Byte, TypeCode.Int16, TypeCode.Int32, TypeCode.Int64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                        result.Add(table.Columns(i))
                End Select
            Next
            Return result
        End Function

        Private Function SeriesColor(ByVal index As Integer, ByVal count As Integer) As Color
            Dim t As Double = If(count <= 1, 0, index / (count - 1))
            Dim a As Color = ColorModel.ColorBegin, b As Color = ColorModel.ColorEnd
            Return Color.FromArgb(CInt(a.R + (CInt(b.R) - a.R) * t), CInt(a.G + (CInt(b.G) - a.G) * t), CInt(a.B + (CInt(b.B) - a.B) * t))
        End Function

        Private Function FormatValue(ByVal value As Double) As String
            Dim format As String = Axis.Y.Labels.ItemFormatString
            Dim start As Integer = format.IndexOf("<DATA_VALUE:")
            If start < 0 Then Return value.ToString()
            ' The real chart replaces tokens such as <DATA_VALUE:...> within the whole label
            ' string. This stub uses only what follows the first <DATA_VALUE: as a numeric format
            ' and drops any text before it.
            Return value.ToString(format.Substring(start + 12).TrimEnd(">"c))
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            ' Only a DataTable is drawn here, and any other source shows EmptyChartText, while the
            ' real chart also takes sources such as a DataView.
            Dim table As DataTable = TryCast(Data.DataSource, DataTable)
            Dim series As List(Of DataColumn) = If(table Is Nothing, Nothing, SeriesColumns(table))
            If table Is Nothing OrElse table.Rows.Count = 0 OrElse series.Count = 0 Then
                Dim center As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                g.DrawString(EmptyChartText, Font, Brushes.Black, New RectangleF(0, 0, Width, Height), center)
                Return
            End If

            ' The legend always sits at the right and Legend.Location is not read, unlike the real
            ' chart, which places it on the chosen side.
            Dim legendWidth As Integer = If(Legend.Visible, Width * Legend.SpanPercentage \ 100, 0)
            Dim plot As New Rectangle(Axis.Y.Extent, 10, Math.Max(1, Width - Axis.Y.Extent - legendWidth - 10), Math.Max(1, Height - Axis.X.Extent - 10))
            Dim minimum As Double = 0, maximum As Double = 0
            For Each row As DataRow In table.Rows
                For Each column As DataColumn In series
                    If Not IsDBNull(row(column)) Then
                        minimum = Math.Min(minimum, CDbl(row(column)))
                        maximum = Math.Max(maximum, CDbl(row(column)))
                    End If
                Next
            Next
            If maximum = minimum Then maximum = minimum + 1

            g.DrawLine(Pens.Black, plot.Left, plot.Top, plot.Left, plot.Bottom)
            g.DrawLine(Pens.Black, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
            Dim right As New StringFormat With {.Alignment = StringAlignment.Far}
            g.DrawString(FormatValue(maximum), Font, Brushes.Black, New RectangleF(0, plot.Top, plot.Left - 2, Font.Height), right)
            g.DrawString(FormatValue(minimum), Font, Brushes.Black, New RectangleF(0, plot.Bottom - Font.Height, plot.Left - 2, Font.Height), right)

            Dim count As Integer = table.Rows.Count
            Dim stepX As Double = plot.Width / Math.Max(1, count - 1)
            Dim labelEvery As Integer = Math.Max(1, CInt(Math.Ceiling(count * 40 / plot.Width)))
            For i As Integer = 0 To count - 1 Step labelEvery
                g.DrawString(CStr(table.Rows(i)(0)), Font, Brushes.Black, CSng(plot.Left + i * stepX), plot.Bottom + 2)
            Next

            For s As Integer = 0 To series.Count - 1
                Dim points As New List(Of PointF)
                For i As Integer = 0 To count - 1
                    If IsDBNull(table.Rows(i)(series(s))) Then Continue For
                    Dim y As Double = plot.Bottom - (CDbl(table.Rows(i)(series(s))) - minimum) / (maximum - minimum) * plot.Height
                    points.Add(New PointF(CSng(plot.Left + i * stepX), CSng(y)))
                Next
                Using pen As New Pen(SeriesColor(s, series.Count), 2)
                    If points.Count > 1 Then g.DrawLines(pen, points.ToArray())
                End Using
                If Legend.Visible Then
                    Dim top As Integer = plot.Top + s * (Font.Height + 4)
                    Using brush As New SolidBrush(SeriesColor(s, series.Count))
                        g.FillRectangle(brush, plot.Right + 8, top + 2, 10, 10)
                    End Using
                    g.DrawString(series(s).ColumnName, Font, Brushes.Black, plot.Right + 22, top)
                End If
            Next
        End Sub
    End Class
End Namespace
