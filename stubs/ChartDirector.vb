' Stand-in for the ChartDirector chart library: called members only; computing members compute;
' drawing is plain.
'
' Written from the callers (frmMain, StockIndicatorPanel, ChartDashboard), not from the maker's
' code. What computes: Chart.CTime/NTime/arraySlice, ArrayMath (weekly aggregation), DBTable,
' the axis scales (setPlotArea plus an autoscale of the data on the layers), XYChart.getXCoor,
' getNearestXValue, the layers' data sets, and every FinanceChart overlay and
' indicator (their values are kept on the layers, where the crosshair code reads them). What
' does not: the picture. A chart's image is a blank white bitmap of the chart's size, and
' getHTMLImageMap gives no hot spots.
' Chart time is seconds elapsed since 1 Jan 0001 00:00:00; Chart.NoValue marks a missing value.

Namespace Global.ChartDirector

    ''' <summary>
    ''' Mirrors ChartDirector's chart, finance and viewer types closely enough that callers can
    ''' build charts and read back scales, data sets and indicator values, while drawing calls are
    ''' accepted and have no effect. Data enters through FinanceChart.setData or DBTable. Each pane
    ''' is an XYChart whose layers hold the computed series, and Axis.getScale autoscales from those
    ''' layers each time a scale or coordinate is asked for. WinChartViewer shows a blank image but
    ''' still tracks the view port, zooms on clicks and raises its events.
    ''' </summary>
    Public NotInheritable Class Chart
        Public Const NoValue As Double = 1.7E+308
        Public Const Side As Integer = 3
        Public Const CircleShape As Integer = 7
        Public Const TouchBar As Double = -1.7E-100
        Public Const AggregateSum As Integer = 0
        Public Const AggregateMin As Integer = 3
        Public Const AggregateMax As Integer = 5
        Public Const AggregateFirst As Integer = 7
        Public Const AggregateLast As Integer = 8

        Private Sub New()
        End Sub

        Public Shared Function CTime(ByVal t As DateTime()) As Double()
            If t Is Nothing Then Return New Double() {}
            Dim r(t.Length - 1) As Double
            For i As Integer = 0 To t.Length - 1
                r(i) = ToTime(t(i))
            Next
            Return r
        End Function

        Public Shared Function NTime(ByVal t As Double()) As DateTime()
            If t Is Nothing Then Return New DateTime() {}
            Dim r(t.Length - 1) As DateTime
            For i As Integer = 0 To t.Length - 1
                r(i) = FromTime(t(i))
            Next
            Return r
        End Function

        ' A negative len, or one past the end, takes the rest of the array.
        Public Shared Function arraySlice(ByVal a As Double(), ByVal startIndex As Integer, ByVal len As Integer) As Double()
            Return Slice(a, startIndex, len)
        End Function

        Public Shared Function arraySlice(ByVal a As DateTime(), ByVal startIndex As Integer, ByVal len As Integer) As DateTime()
            Return Slice(a, startIndex, len)
        End Function

        Private Shared Function Slice(Of T)(ByVal a As T(), ByVal startIndex As Integer, ByVal len As Integer) As T()
            If a Is Nothing Then Return New T() {}
            If startIndex < 0 Then startIndex = 0
            If startIndex >= a.Length Then Return New T() {}
            If len < 0 OrElse startIndex + len > a.Length Then len = a.Length - startIndex
            Dim r(len - 1) As T
            Array.Copy(a, startIndex, r, 0, len)
            Return r
        End Function

        Friend Shared Function ToTime(ByVal d As DateTime) As Double
            Return d.Ticks / 10000000.0
        End Function

        Friend Shared Function FromTime(ByVal t As Double) As DateTime
            If t = NoValue OrElse Double.IsNaN(t) OrElse t < 0 Then Return DateTime.MinValue
            If t >= DateTime.MaxValue.Ticks / 10000000.0 Then Return DateTime.MaxValue
            Return New DateTime(CLng(t * 10000000.0))
        End Function

        ' ChartDirector date codes: yyyy, yy, mmm, mm, dd, hh, nn (minutes), ss; the rest is text.
        Friend Shared Function FormatDate(ByVal d As DateTime, ByVal fmt As String) As String
            ' Codes outside this list, such as mmmm or single-letter forms like d and m, are
            ' copied as plain text here, while ChartDirector formats them, for example as the full
            ' month name or a day without a leading zero.
            Dim sb As New System.Text.StringBuilder()
            Dim codes() As String = {"yyyy", "yy", "mmm", "mm", "dd", "hh", "nn", "ss"}
            Dim i As Integer = 0
            While i < fmt.Length
                Dim hit As String = Nothing
                For Each c As String In codes
                    If String.CompareOrdinal(fmt, i, c, 0, c.Length) = 0 Then hit = c : Exit For
                Next
                Select Case hit
                    Case Nothing : sb.Append(fmt(i)) : i += 1 : Continue While
                    Case "yyyy" : sb.Append(d.Year.ToString("0000"))
                    Case "yy" : sb.Append((d.Year Mod 100).ToString("00"))
                    Case "mmm" : sb.Append(System.Globalization.CultureInfo.InvariantCulture.DateTimeFormat.GetAbbreviatedMonthName(d.Month))
                    Case "mm" : sb.Append(d.Month.ToString("00"))
                    Case "dd" : sb.Append(d.Day.ToString("00"))
                    Case "hh" : sb.Append(d.Hour.ToString("00"))
                    Case "nn" : sb.Append(d.Minute.ToString("00"))
                    Case "ss" : sb.Append(d.Second.ToString("00"))
                End Select
                i += hit.Length
            End While
            Return sb.ToString()
        End Function
    End Class

    Public Class ArrayMath
        Private m_a As Double()

        Public Sub New(ByVal a As DateTime())
            m_a = Chart.CTime(a)
        End Sub

        ' Each element becomes 1 where a new week (Sunday to Saturday) begins, the first element
        ' included, and 0 elsewhere.
        Public Function selectStartOfWeek() As ArrayMath
            Dim r(m_a.Length - 1) As Double
            Dim lastWeek As Long = Long.MinValue
            For i As Integer = 0 To m_a.Length - 1
                ' 1 Jan 0001 was a Monday, so day + 1 counts weeks from a Sunday.
                Dim week As Long = CLng(Math.Floor((Math.Floor(m_a(i) / 86400) + 1) / 7))
                r(i) = If(i = 0 OrElse week <> lastWeek, 1, 0)
                lastWeek = week
            Next
            m_a = r
            Return Me
        End Function

        ' A group starts at the first element and at each non-zero element of this array; each
        ' group of srcArray gives one value. Missing values are skipped; an empty group gives
        ' NoValue.
        Public Function aggregate(ByVal srcArray As Double(), ByVal aggregateMethod As Integer) As Double()
            Dim starts As New List(Of Integer)
            For i As Integer = 0 To m_a.Length - 1
                If i = 0 OrElse m_a(i) <> 0 Then starts.Add(i)
            Next
            Dim r(starts.Count - 1) As Double
            For g As Integer = 0 To starts.Count - 1
                Dim e As Integer = If(g + 1 < starts.Count, starts(g + 1), m_a.Length)
                Dim v As Double = Chart.NoValue
                For i As Integer = starts(g) To e - 1
                    If srcArray Is Nothing OrElse i >= srcArray.Length Then Exit For
                    Dim x As Double = srcArray(i)
                    If x = Chart.NoValue Then Continue For
                    If v = Chart.NoValue Then
                        v = x
                    Else
                        ' Only sum, min, max and last change the running value here. First, and
                        ' any other method code, keep the group's first value. ChartDirector also
                        ' computes averages, medians, counts and other aggregates for their codes.
                        Select Case aggregateMethod
                            Case Chart.AggregateSum : v += x
                            Case Chart.AggregateMin : v = Math.Min(v, x)
                            Case Chart.AggregateMax : v = Math.Max(v, x)
                            Case Chart.AggregateLast : v = x
                        End Select
                    End If
                Next
                r(g) = v
            Next
            Return r
        End Function
    End Class

    ' Copies the table when made; columns are read by position.
    Public Class DBTable
        Private m_cols As New List(Of Object())

        Public Sub New(ByVal table As DataTable)
            For c As Integer = 0 To table.Columns.Count - 1
                Dim col(table.Rows.Count - 1) As Object
                For r As Integer = 0 To table.Rows.Count - 1
                    col(r) = table.Rows(r)(c)
                Next
                m_cols.Add(col)
            Next
        End Sub

        ' Dates become chart time; nulls and non-numbers become NoValue. Nothing for a missing column.
        Public Function getCol(ByVal i As Integer) As Double()
            If i < 0 OrElse i >= m_cols.Count Then Return Nothing
            Dim col As Object() = m_cols(i)
            Dim r(col.Length - 1) As Double
            For k As Integer = 0 To col.Length - 1
                Dim o As Object = col(k)
                Dim d As Double
                If o Is Nothing OrElse TypeOf o Is DBNull Then
                    r(k) = Chart.NoValue
                ElseIf TypeOf o Is DateTime Then
                    r(k) = Chart.ToTime(CType(o, DateTime))
                ElseIf TypeOf o Is Boolean Then
                    r(k) = If(CBool(o), 1, 0)
                ElseIf TypeOf o Is String Then
                    r(k) = If(Double.TryParse(CStr(o), d), d, Chart.NoValue)
                Else
                    Try
                        r(k) = Convert.ToDouble(o)
                    Catch ex As Exception
                        r(k) = Chart.NoValue
                    End Try
                End If
            Next
            Return r
        End Function

        ' Text is parsed as a date and numbers are read as chart time; nulls give DateTime.MinValue.
        Public Function getColAsDateTime(ByVal i As Integer) As DateTime()
            If i < 0 OrElse i >= m_cols.Count Then Return Nothing
            Dim col As Object() = m_cols(i)
            Dim r(col.Length - 1) As DateTime
            For k As Integer = 0 To col.Length - 1
                Dim o As Object = col(k)
                Dim d As DateTime
                If TypeOf o Is DateTime Then
                    r(k) = CType(o, DateTime)
                ElseIf TypeOf o Is String Then
                    r(k) = If(DateTime.TryParse(CStr(o), d), d, DateTime.MinValue)
                ElseIf o Is Nothing OrElse TypeOf o Is DBNull Then
                    r(k) = DateTime.MinValue
                Else
                    Try
                        r(k) = Chart.FromTime(Convert.ToDouble(o))
                    Catch ex As Exception
                        r(k) = DateTime.MinValue
                    End Try
                End If
            Next
            Return r
        End Function
    End Class

    Public Class TextBox
        Friend Sub New()
        End Sub

        Public Sub setFontAngle(ByVal angle As Double)
        End Sub
    End Class

    Public Class LegendBox
        Inherits TextBox

        Friend Sub New()
        End Sub

        Public Sub setBackground(ByVal color As Integer)
        End Sub
    End Class

    Public Class Mark
        Inherits TextBox

        Friend Sub New()
        End Sub
    End Class

    Public Class PlotArea
        Friend m_left, m_top, m_width, m_height As Integer

        Friend Sub New(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer)
            m_left = x : m_top = y : m_width = width : m_height = height
        End Sub

        Public Function getWidth() As Integer
            Return m_width
        End Function
    End Class

    Public Class DataSet
        Friend m_data As Double()
        Friend m_name As String

        Friend Sub New(ByVal data As Double(), ByVal name As String)
            m_data = If(data, New Double() {})
            m_name = If(name, String.Empty)
        End Sub

        ' Outside the data, NoValue.
        Public Function getValue(ByVal i As Integer) As Double
            If i < 0 OrElse i >= m_data.Length Then Return Chart.NoValue
            Return m_data(i)
        End Function

        Public Function getDataName() As String
            Return m_name
        End Function
    End Class

    ' Layers have no x data here: point i sits at x value i (a label-based x axis).
    Public Class Layer
        Friend m_sets As New List(Of DataSet)
        Friend m_axis As Axis

        Friend Sub New(ByVal yAxis As Axis)
            m_axis = yAxis
        End Sub

        Public Function addDataSet(ByVal data As Double(), ByVal color As Integer, ByVal name As String) As DataSet
            Dim ds As New DataSet(data, name)
            m_sets.Add(ds)
            Return ds
        End Function

        Public Function getDataSetCount() As Integer
            Return m_sets.Count
        End Function

        Public Function getDataSet(ByVal i As Integer) As DataSet
            Return m_sets(i)
        End Function

        Public Function getDataSetByZ(ByVal i As Integer) As DataSet
            Return m_sets(i)
        End Function

        ' The index of the point at xValue, or -1.
        Public Function getXIndexOf(ByVal xValue As Double) As Integer
            Dim i As Double = Math.Round(xValue)
            If Math.Abs(xValue - i) > 0.000000001 OrElse i < 0 OrElse i >= pointCount() Then Return -1
            Return CInt(i)
        End Function

        Friend Function pointCount() As Integer
            Dim n As Integer = 0
            For Each ds As DataSet In m_sets
                n = Math.Max(n, ds.m_data.Length)
            Next
            Return n
        End Function
    End Class

    Public Class BarLayer
        Inherits Layer

        Friend Sub New(ByVal yAxis As Axis)
            MyBase.New(yAxis)
        End Sub

        Public Sub setBarShape(ByVal shape As Integer)
        End Sub

        Public Sub setBarGap(ByVal barGap As Double, ByVal subBarGap As Double)
        End Sub
    End Class

    Public Class Axis
        Private m_chart As XYChart
        Private m_isX As Boolean
        Friend m_labels As DateTime()
        ' Positive data starts the axis at 0 when min < max * zero affinity (0: never).
        Friend m_zeroAffinity As Double = 0.8

        Friend Sub New(ByVal chart As XYChart, ByVal isX As Boolean)
            m_chart = chart
            m_isX = isX
        End Sub

        Public Sub setLabelFormat(ByVal formatString As String)
        End Sub

        Public Function setLabels(ByVal labels As DateTime()) As TextBox
            m_labels = labels
            Return New TextBox()
        End Function

        Public Sub setTickOffset(ByVal offset As Double)
        End Sub

        Public Function setLabelStyle() As TextBox
            Return New TextBox()
        End Function

        ' Marks do not take part in the autoscale.
        Public Function addMark(ByVal value As Double, ByVal lineColor As Integer, ByVal text As String) As Mark
            Return New Mark()
        End Function

        Public Function getMinValue() As Double
            ' Computed on demand from the layers as they stand at the time of the call. In
            ' ChartDirector, axis values are known only after the chart has been laid out.
            Dim lo, hi As Double
            getScale(lo, hi)
            Return lo
        End Function

        Public Function getMaxValue() As Double
            Dim lo, hi As Double
            getScale(lo, hi)
            Return hi
        End Function

        ' The date label at index v in the given date format; "" where there is no label.
        Public Function getFormattedLabel(ByVal v As Double, ByVal formatString As String) As String
            Dim i As Integer = CInt(Math.Round(v))
            If m_labels Is Nothing OrElse i < 0 OrElse i >= m_labels.Length Then Return String.Empty
            Return Chart.FormatDate(m_labels(i), If(formatString, String.Empty))
        End Function

        ' x: point i at value i, half a slot of margin at each end when the chart has bars.
        ' y: min and max of the data on the layers bound to this axis, rounded out to ticks about
        ' 30 pixels apart; bars include 0.
        Friend Sub getScale(ByRef lo As Double, ByRef hi As Double)
            If m_isX Then
                Dim n As Integer = m_chart.xCount()
                Dim indent As Double = If(m_chart.hasBars(), 0.5, 0)
                lo = -indent
                hi = Math.Max(n - 1, 0) + indent
                Return
            End If
            lo = Double.MaxValue : hi = Double.MinValue
            For Each l As Layer In m_chart.m_layers
                If l.m_axis IsNot Me Then Continue For
                If TypeOf l Is BarLayer Then lo = Math.Min(lo, 0) : hi = Math.Max(hi, 0)
                For Each ds As DataSet In l.m_sets
                    For Each x As Double In ds.m_data
                        If x = Chart.NoValue Then Continue For
                        lo = Math.Min(lo, x) : hi = Math.Max(hi, x)
                    Next
                Next
            Next
            If lo > hi Then lo = 0 : hi = 1 : Return
            If lo > 0 AndAlso lo < hi * m_zeroAffinity Then lo = 0
            If hi < 0 AndAlso hi > lo * m_zeroAffinity Then hi = 0
            If hi = lo Then
                If lo = 0 Then hi = 1 Else lo -= Math.Abs(lo) * 0.1 : hi += Math.Abs(hi) * 0.1
            End If
            Dim ticks As Integer = Math.Max(2, m_chart.m_plot.m_height \ 30)
            Dim raw As Double = (hi - lo) / ticks
            Dim mag As Double = Math.Pow(10, Math.Floor(Math.Log10(raw)))
            Dim f As Double = raw / mag
            Dim stp As Double = If(f <= 1, 1, If(f <= 2, 2, If(f <= 5, 5, 10))) * mag
            lo = Math.Floor(Math.Round(lo / stp, 9)) * stp
            hi = Math.Ceiling(Math.Round(hi / stp, 9)) * stp
            lo = Math.Round(lo, 12) : hi = Math.Round(hi, 12)
        End Sub
    End Class

    Public MustInherit Class BaseChart
        Friend m_width As Integer
        Friend m_height As Integer

        Public Function addTitle(ByVal text As String, ByVal font As String, ByVal fontSize As Double) As TextBox
            Return New TextBox()
        End Function

        Public Function addText(ByVal x As Integer, ByVal y As Integer, ByVal text As String, ByVal font As String, ByVal fontSize As Double, ByVal fontColor As Integer) As TextBox
            Return New TextBox()
        End Function

        ' The plain renderer draws no dashes, so the color stands for itself.
        Public Function dashLineColor(ByVal color As Integer, ByVal patternCode As Integer) As Integer
            Return color
        End Function

        ' No hot spots in a plain picture.
        Public Function getHTMLImageMap(ByVal url As String, ByVal queryFormat As String, ByVal extraAttr As String) As String
            Return String.Empty
        End Function

        ' Fills {value} and {value|N} (N decimals) or {value|date codes} (value as chart time).
        Public Function formatValue(ByVal value As Double, ByVal formatString As String) As String
            If String.IsNullOrEmpty(formatString) Then Return String.Empty
            Return System.Text.RegularExpressions.Regex.Replace(formatString, "\{value(\|([^}]*))?\}",
                Function(m As System.Text.RegularExpressions.Match) As String
                    Dim spec As String = m.Groups(2).Value
                    If spec = String.Empty Then Return value.ToString()
                    Dim n As Integer
                    ' A spec with separator characters after the decimal count, as in
                    ' ChartDirector's {value|2,.}, fails this parse here and falls through to date
                    ' formatting instead of being read as a number format.
                    If Integer.TryParse(spec, n) Then Return value.ToString("F" & n)
                    Return Chart.FormatDate(Chart.FromTime(value), spec)
                End Function)
        End Function

        ' A blank white picture of the chart's size.
        Friend Function makeImage() As Image
            Dim b As New Bitmap(Math.Max(1, m_width), Math.Max(1, m_height))
            Using g As Graphics = Graphics.FromImage(b)
                g.Clear(Color.White)
            End Using
            Return b
        End Function

        ' The plot area in chart image coordinates.
        Friend MustOverride Function plotRect() As Rectangle
    End Class

    Public Class XYChart
        Inherits BaseChart

        Friend m_plot As PlotArea
        Friend m_layers As New List(Of Layer)
        Private m_xAxis, m_yAxis As Axis
        Friend m_yAxis2 As Axis
        Friend m_indentX As Boolean

        Public Sub New(ByVal width As Integer, ByVal height As Integer)
            m_width = width
            m_height = height
            m_plot = New PlotArea(0, 0, width, height)
            m_xAxis = New Axis(Me, True)
            m_yAxis = New Axis(Me, False)
            m_yAxis2 = New Axis(Me, False)
        End Sub

        Public Function setPlotArea(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal bgColor As Integer, ByVal altBgColor As Integer, ByVal edgeColor As Integer, ByVal hGridColor As Integer, ByVal vGridColor As Integer) As PlotArea
            m_plot = New PlotArea(x, y, width, height)
            Return m_plot
        End Function

        Public Function addLegend(ByVal x As Integer, ByVal y As Integer, ByVal vertical As Boolean, ByVal font As String, ByVal fontSize As Double) As LegendBox
            Return New LegendBox()
        End Function

        Public Function xAxis() As Axis
            Return m_xAxis
        End Function

        Public Function yAxis() As Axis
            Return m_yAxis
        End Function

        Public Function addBarLayer2(ByVal dataCombineMethod As Integer) As BarLayer
            ' dataCombineMethod is ignored, so each data set is autoscaled on its own. A stacked
            ' layer therefore scales to its largest single value here, where ChartDirector scales
            ' to the stacked totals.
            Return CType(addLayer(New BarLayer(m_yAxis)), BarLayer)
        End Function

        Public Function addBarLayer3(ByVal data As Double()) As BarLayer
            Dim l As BarLayer = addBarLayer2(Chart.Side)
            l.addDataSet(data, -1, String.Empty)
            Return l
        End Function

        Public Function getLayerCount() As Integer
            Return m_layers.Count
        End Function

        Public Function getLayerByZ(ByVal i As Integer) As Layer
            Return m_layers(i)
        End Function

        Public Function getPlotArea() As PlotArea
            Return m_plot
        End Function

        Public Function getXCoor(ByVal v As Double) As Integer
            Dim lo, hi As Double
            m_xAxis.getScale(lo, hi)
            If hi = lo Then Return m_plot.m_left + m_plot.m_width \ 2
            Return CInt(Math.Round(m_plot.m_left + (v - lo) / (hi - lo) * m_plot.m_width))
        End Function

        ' The x value (point index) of the point nearest to the pixel xCoor.
        Public Function getNearestXValue(ByVal xCoor As Double) As Double
            Dim n As Integer = xCount()
            If n = 0 Then Return 0
            Dim lo, hi As Double
            m_xAxis.getScale(lo, hi)
            Dim v As Double = lo
            If m_plot.m_width > 0 Then v = lo + (xCoor - m_plot.m_left) / m_plot.m_width * (hi - lo)
            Return Math.Max(0, Math.Min(n - 1, Math.Round(v)))
        End Function

        Friend Function addLayer(ByVal l As Layer) As Layer
            m_layers.Add(l)
            Return l
        End Function

        Friend Function xCount() As Integer
            If m_xAxis.m_labels IsNot Nothing Then Return m_xAxis.m_labels.Length
            Dim n As Integer = 0
            For Each l As Layer In m_layers
                n = Math.Max(n, l.pointCount())
            Next
            Return n
        End Function

        Friend Function hasBars() As Boolean
            If m_indentX Then Return True
            For Each l As Layer In m_layers
                If TypeOf l Is BarLayer Then Return True
            Next
            Return False
        End Function

        Friend Overrides Function plotRect() As Rectangle
            Return New Rectangle(m_plot.m_left, m_plot.m_top, m_plot.m_width, m_plot.m_height)
        End Function
    End Class

    Public Class MultiChart
        Inherits BaseChart

        Friend m_charts As New List(Of BaseChart)
        Friend m_offsets As New List(Of Point)

        Friend Sub New(ByVal width As Integer, ByVal height As Integer)
            m_width = width
            m_height = height
        End Sub

        Public Function getChart(ByVal i As Integer) As BaseChart
            Return m_charts(i)
        End Function

        Public Function getChartCount() As Integer
            Return m_charts.Count
        End Function

        Friend Sub addChart(ByVal x As Integer, ByVal y As Integer, ByVal c As BaseChart)
            m_charts.Add(c)
            m_offsets.Add(New Point(x, y))
        End Sub

        Friend Overrides Function plotRect() As Rectangle
            Dim r As Rectangle = Rectangle.Empty
            For i As Integer = 0 To m_charts.Count - 1
                Dim p As Rectangle = m_charts(i).plotRect()
                p.Offset(m_offsets(i))
                r = If(r.IsEmpty, p, Rectangle.Union(r, p))
            Next
            Return r
        End Function
    End Class

    ' Panes are stacked as in ChartDirector: each pane is an XYChart of height + top + bottom
    ' margins whose plot area sits at (left, top); panes follow each other height + 1 apart.
    ' Point i of a pane is data point extraPoints + i.
    Public Class FinanceChart
        Inherits MultiChart

        Private Const NV As Double = Chart.NoValue

        Private m_t As DateTime() = New DateTime() {}
        Private m_h, m_l, m_o, m_c, m_v As Double()
        Private m_extra As Integer
        Private m_left As Integer = 40, m_top As Integer = 30, m_right As Integer = 40, m_bottom As Integer = 35
        Private m_total As Integer
        Private m_main As XYChart

        Public Sub New(ByVal width As Integer)
            MyBase.New(width, 0)
            m_h = New Double() {} : m_l = m_h : m_o = m_h : m_c = m_h : m_v = m_h
            m_height = m_top + m_bottom
        End Sub

        ' Arrays shorter than timeStamps are padded with NoValue.
        Public Sub setData(ByVal timeStamps As DateTime(), ByVal highData As Double(), ByVal lowData As Double(), ByVal openData As Double(), ByVal closeData As Double(), ByVal volData As Double(), ByVal extraPoints As Integer)
            m_t = If(timeStamps, New DateTime() {})
            m_h = Pad(highData) : m_l = Pad(lowData) : m_o = Pad(openData) : m_c = Pad(closeData) : m_v = Pad(volData)
            m_extra = Math.Max(0, extraPoints)
        End Sub

        Public Sub setPlotAreaStyle(ByVal bgColor As Integer, ByVal majorHGridColor As Integer, ByVal majorVGridColor As Integer, ByVal minorHGridColor As Integer, ByVal minorVGridColor As Integer)
        End Sub

        Public Sub setMargins(ByVal leftMargin As Integer, ByVal topMargin As Integer, ByVal rightMargin As Integer, ByVal bottomMargin As Integer)
            m_left = leftMargin : m_top = topMargin : m_right = rightMargin : m_bottom = bottomMargin
            m_height = m_total + m_top + m_bottom
        End Sub

        Public Sub setPlotAreaBorder(ByVal borderColor As Integer, ByVal borderWidth As Integer)
        End Sub

        ' Changes the axis labels only, which the plain renderer does not draw.
        Public Sub setPercentageAxis()
        End Sub

        Public Function getToolTipDateFormat() As String
            Dim res As Double = 0
            If m_t.Length > 1 Then res = (Chart.ToTime(m_t(m_t.Length - 1)) - Chart.ToTime(m_t(0))) / (m_t.Length - 1)
            If m_t.Length < 2 OrElse res >= 30 * 86400 Then Return "[{xLabel|mmm yyyy}]"
            If res >= 86400 Then Return "[{xLabel|mmm dd, yyyy}]"
            If res >= 60 Then Return "[{xLabel|mmm dd, yyyy hh:nn}]"
            Return "[{xLabel|hh:nn:ss}]"
        End Function

        Public Function addMainChart(ByVal height As Integer) As XYChart
            m_main = addPane(height)
            Return m_main
        End Function

        ' ---- main chart layers ----

        ' Data sets: high, low, open, close.
        Public Function addCandleStick(ByVal upColor As Integer, ByVal downColor As Integer) As Layer
            If m_main Is Nothing Then Return Nothing
            Dim l As Layer = m_main.addLayer(New Layer(m_main.yAxis()))
            l.addDataSet(Trim(m_h), upColor, String.Empty)
            l.addDataSet(Trim(m_l), upColor, String.Empty)
            l.addDataSet(Trim(m_o), upColor, String.Empty)
            l.addDataSet(Trim(m_c), downColor, String.Empty)
            Return l
        End Function

        Public Function addCloseLine(ByVal color As Integer) As Layer
            Return MainLine(m_c, color, "Closing Price")
        End Function

        Public Function addMedianPrice(ByVal color As Integer) As Layer
            Return MainLine(Op(m_h, m_l, Function(a, b) (a + b) / 2), color, "Median Price")
        End Function

        Public Function addTypicalPrice(ByVal color As Integer) As Layer
            Return MainLine(Typical(), color, "Typical Price")
        End Function

        Public Function addWeightedClose(ByVal color As Integer) As Layer
            Return MainLine(Op(Op(m_h, m_l, Function(a, b) a + b), m_c, Function(a, b) (a + 2 * b) / 4), color, "Weighted Close")
        End Function

        Public Function addSimpleMovingAvg(ByVal period As Integer, ByVal color As Integer) As Layer
            Return MainLine(Sma(m_c, period), color, "SMA (" & period & ")")
        End Function

        Public Function addExpMovingAvg(ByVal period As Integer, ByVal color As Integer) As Layer
            Return MainLine(Ema(m_c, period), color, "EMA (" & period & ")")
        End Function

        Public Function addTriMovingAvg(ByVal period As Integer, ByVal color As Integer) As Layer
            Return MainLine(Sma(Sma(m_c, period \ 2 + 1), (period + 1) \ 2), color, "TMA (" & period & ")")
        End Function

        Public Function addWeightedMovingAvg(ByVal period As Integer, ByVal color As Integer) As Layer
            Return MainLine(Win(m_c, period, Function(w)
                                                 Dim s As Double = 0
                                                 For j As Integer = 0 To w.Length - 1
                                                     s += w(j) * (j + 1)
                                                 Next
                                                 Return s / (w.Length * (w.Length + 1) / 2)
                                             End Function), color, "WMA (" & period & ")")
        End Function

        Public Function addBollingerBand(ByVal period As Integer, ByVal bandWidth As Double, ByVal lineColor As Integer, ByVal fillColor As Integer) As Layer
            Dim m As Double() = Sma(m_c, period)
            Dim s As Double() = Std(m_c, period)
            Return MainBand(Op(m, s, Function(a, b) a + bandWidth * b), Op(m, s, Function(a, b) a - bandWidth * b), lineColor, "Bollinger Band (" & period & ", " & bandWidth & ")")
        End Function

        Public Function addDonchianChannel(ByVal period As Integer, ByVal lineColor As Integer, ByVal fillColor As Integer) As Layer
            Return MainBand(MaxW(m_h, period), MinW(m_l, period), lineColor, "Donchian Channel (" & period & ")")
        End Function

        Public Function addEnvelop(ByVal period As Integer, ByVal range As Double, ByVal lineColor As Integer, ByVal fillColor As Integer) As Layer
            Dim m As Double() = Sma(m_c, period)
            Return MainBand(Map(m, Function(a) a * (1 + range)), Map(m, Function(a) a * (1 - range)), lineColor, "Envelop (SMA " & period & " +/- " & (range * 100) & "%)")
        End Function

        Public Function addParabolicSAR(ByVal accInitial As Double, ByVal accIncrement As Double, ByVal accMaximum As Double, ByVal symbolType As Integer, ByVal symbolSize As Integer, ByVal fillColor As Integer, ByVal edgeColor As Integer) As Layer
            Dim r(m_c.Length - 1) As Double
            Dim started As Boolean = False, isLong As Boolean = True
            Dim af, ep, sar, prevH, prevL As Double
            For i As Integer = 0 To r.Length - 1
                r(i) = NV
                If m_h(i) = NV OrElse m_l(i) = NV Then Continue For
                If Not started Then
                    started = True : af = accInitial : ep = m_h(i) : sar = m_l(i)
                    r(i) = sar
                Else
                    sar += af * (ep - sar)
                    If isLong Then
                        sar = Math.Min(sar, prevL)
                        If m_l(i) < sar Then
                            isLong = False : sar = ep : ep = m_l(i) : af = accInitial
                        ElseIf m_h(i) > ep Then
                            ep = m_h(i) : af = Math.Min(af + accIncrement, accMaximum)
                        End If
                    Else
                        sar = Math.Max(sar, prevH)
                        If m_h(i) > sar Then
                            isLong = True : sar = ep : ep = m_h(i) : af = accInitial
                        ElseIf m_l(i) < ep Then
                            ep = m_l(i) : af = Math.Min(af + accIncrement, accMaximum)
                        End If
                    End If
                    r(i) = sar
                End If
                prevH = m_h(i) : prevL = m_l(i)
            Next
            ' The SAR goes on a plain line layer, and the symbol type, size and edge color are
            ' ignored. ChartDirector's FinanceChart draws it as separate symbols.
            Return MainLine(r, fillColor, "Parabolic SAR (" & accInitial & ", " & accIncrement & ", " & accMaximum & ")")
        End Function

        ' Data sets: up, down and flat volume (0 where another applies), on their own axis.
        Public Function addVolBars(ByVal height As Integer, ByVal upColor As Integer, ByVal downColor As Integer, ByVal flatColor As Integer) As BarLayer
            Dim c As XYChart = If(m_main, addPane(height))
            Dim l As New BarLayer(If(m_main Is Nothing, c.yAxis(), c.m_yAxis2))
            Dim pc As Double() = Shift(m_c, 1)
            Dim up(m_v.Length - 1), dn(m_v.Length - 1), fl(m_v.Length - 1) As Double
            For i As Integer = 0 To m_v.Length - 1
                If m_v(i) = NV Then
                    up(i) = NV : dn(i) = NV : fl(i) = NV
                ElseIf m_c(i) <> NV AndAlso pc(i) <> NV AndAlso m_c(i) > pc(i) Then
                    up(i) = m_v(i)
                ElseIf m_c(i) <> NV AndAlso pc(i) <> NV AndAlso m_c(i) < pc(i) Then
                    dn(i) = m_v(i)
                Else
                    fl(i) = m_v(i)
                End If
            Next
            l.addDataSet(Trim(up), upColor, "Volume")
            l.addDataSet(Trim(dn), downColor, String.Empty)
            l.addDataSet(Trim(fl), flatColor, String.Empty)
            c.addLayer(l)
            Return l
        End Function

        ' ---- indicator panes ----

        Public Function addAccDist(ByVal height As Integer, ByVal color As Integer) As XYChart
            Return Pane(height, AccDist(), color, "Accumulation/Distribution")
        End Function

        Public Function addAroonOsc(ByVal height As Integer, ByVal period As Integer, ByVal color As Integer) As XYChart
            Return Pane(height, Op(AroonUp(period), AroonDown(period), Function(a, b) a - b), color, "Aroon Oscillator (" & period & ")")
        End Function

        Public Function addAroon(ByVal height As Integer, ByVal period As Integer, ByVal upColor As Integer, ByVal downColor As Integer) As XYChart
            Dim c As XYChart = Pane(height, AroonUp(period), upColor, "Aroon Up")
            Line(c, AroonDown(period), downColor, "Aroon Down")
            Return c
        End Function

        Public Function addADX(ByVal height As Integer, ByVal period As Integer, ByVal posColor As Integer, ByVal negColor As Integer, ByVal color As Integer) As XYChart
            Dim hp As Double() = Shift(m_h, 1), lp As Double() = Shift(m_l, 1)
            Dim upMove As Double() = Op(m_h, hp, Function(a, b) a - b)
            Dim dnMove As Double() = Op(lp, m_l, Function(a, b) a - b)
            Dim pdm As Double() = Op(upMove, dnMove, Function(u, d) If(u > d AndAlso u > 0, u, 0))
            Dim mdm As Double() = Op(dnMove, upMove, Function(d, u) If(d > u AndAlso d > 0, d, 0))
            Dim tr As Double() = Ema(TrueRange(), 2 * period - 1)
            Dim pdi As Double() = Op(Ema(pdm, 2 * period - 1), tr, Function(a, b) 100 * a / b)
            Dim mdi As Double() = Op(Ema(mdm, 2 * period - 1), tr, Function(a, b) 100 * a / b)
            Dim dx As Double() = Op(pdi, mdi, Function(a, b) 100 * Math.Abs(a - b) / (a + b))
            Dim c As XYChart = Pane(height, pdi, posColor, "+DI (" & period & ")")
            Line(c, mdi, negColor, "-DI (" & period & ")")
            Line(c, Ema(dx, 2 * period - 1), color, "ADX (" & period & ")")
            Return c
        End Function

        Public Function addATR(ByVal height As Integer, ByVal period As Integer, ByVal color1 As Integer, ByVal color2 As Integer) As XYChart
            Dim tr As Double() = TrueRange()
            Dim c As XYChart = Pane(height, tr, color1, "True Range")
            Line(c, Ema(tr, 2 * period - 1), color2, "Average True Range (" & period & ")")
            Return c
        End Function

        Public Function addBollingerWidth(ByVal height As Integer, ByVal period As Integer, ByVal width As Double, ByVal color As Integer) As XYChart
            Return Pane(height, Map(Std(m_c, period), Function(s) 2 * width * s), color, "Bollinger Width (" & period & ", " & width & ")")
        End Function

        Public Function addChaikinMoneyFlow(ByVal height As Integer, ByVal period As Integer, ByVal color As Integer) As XYChart
            Dim c As XYChart = addPane(height)
            Dim l As New BarLayer(c.yAxis())
            l.addDataSet(Trim(Op(SumW(Op(Clv(), m_v, Function(a, b) a * b), period), SumW(m_v, period), Function(a, b) a / b)), color, "Chaikin Money Flow (" & period & ")")
            c.addLayer(l)
            Return c
        End Function

        Public Function addChaikinOscillator(ByVal height As Integer, ByVal color As Integer) As XYChart
            Dim ad As Double() = AccDist()
            Return Pane(height, Op(Ema(ad, 3), Ema(ad, 10), Function(a, b) a - b), color, "Chaikin Oscillator")
        End Function

        Public Function addChaikinVolatility(ByVal height As Integer, ByVal period1 As Integer, ByVal period2 As Integer, ByVal color As Integer) As XYChart
            Dim e As Double() = Ema(Op(m_h, m_l, Function(a, b) a - b), period1)
            Return Pane(height, Op(e, Shift(e, period2), Function(a, b) (a - b) / b * 100), color, "Chaikin Volatility (" & period1 & ", " & period2 & ")")
        End Function

        Public Function addCLV(ByVal height As Integer, ByVal color As Integer) As XYChart
            Return Pane(height, Clv(), color, "Close Location Value")
        End Function

        Public Function addCCI(ByVal height As Integer, ByVal period As Integer, ByVal color As Integer, ByVal range As Double, ByVal upColor As Integer, ByVal downColor As Integer) As XYChart
            Dim tp As Double() = Typical()
            Dim md As Double() = Win(tp, period, Function(w)
                                                    Dim avg As Double = 0, s As Double = 0
                                                    For Each x As Double In w : avg += x / w.Length : Next
                                                    For Each x As Double In w : s += Math.Abs(x - avg) / w.Length : Next
                                                    Return s
                                                End Function)
            Dim dev As Double() = Op(tp, Sma(tp, period), Function(a, b) a - b)
            Return Pane(height, Op(dev, md, Function(a, b) a / (0.015 * b)), color, "CCI (" & period & ")")
        End Function

        Public Function addDPO(ByVal height As Integer, ByVal period As Integer, ByVal color As Integer) As XYChart
            Return Pane(height, Op(Shift(m_c, period \ 2 + 1), Sma(m_c, period), Function(a, b) a - b), color, "DPO (" & period & ")")
        End Function

        Public Function addDonchianWidth(ByVal height As Integer, ByVal period As Integer, ByVal color As Integer) As XYChart
            Return Pane(height, Op(MaxW(m_h, period), MinW(m_l, period), Function(a, b) a - b), color, "Donchian Width (" & period & ")")
        End Function

        Public Function addEaseOfMovement(ByVal height As Integer, ByVal period As Integer, ByVal color1 As Integer, ByVal color2 As Integer) As XYChart
            Dim mid As Double() = Op(m_h, m_l, Function(a, b) (a + b) / 2)
            Dim boxRatio As Double() = Op(m_v, Op(m_h, m_l, Function(a, b) a - b), Function(a, b) a / b)
            Dim emv As Double() = Op(Op(mid, Shift(mid, 1), Function(a, b) a - b), boxRatio, Function(a, b) a / b)
            Dim c As XYChart = Pane(height, emv, color1, "EMV")
            Line(c, Sma(emv, period), color2, "EMV SMA (" & period & ")")
            Return c
        End Function

        Public Function addFastStochastic(ByVal height As Integer, ByVal period1 As Integer, ByVal period2 As Integer, ByVal color1 As Integer, ByVal color2 As Integer) As XYChart
            Dim k As Double() = StochK(period1)
            Dim c As XYChart = Pane(height, k, color1, "Fast %K (" & period1 & ")")
            Line(c, Sma(k, period2), color2, "Fast %D (" & period2 & ")")
            Return c
        End Function

        Public Function addMACD(ByVal height As Integer, ByVal period1 As Integer, ByVal period2 As Integer, ByVal period3 As Integer, ByVal color As Integer, ByVal signalColor As Integer, ByVal divColor As Integer) As XYChart
            Return ThreeLines(height, m_c, period1, period2, period3, False, color, signalColor, divColor, "MACD")
        End Function

        Public Function addMassIndex(ByVal height As Integer, ByVal color As Integer, ByVal upColor As Integer, ByVal downColor As Integer) As XYChart
            Dim e As Double() = Ema(Op(m_h, m_l, Function(a, b) a - b), 9)
            Return Pane(height, SumW(Op(e, Ema(e, 9), Function(a, b) a / b), 25), color, "Mass Index")
        End Function

        Public Function addMomentum(ByVal height As Integer, ByVal period As Integer, ByVal color As Integer) As XYChart
            Return Pane(height, Op(m_c, Shift(m_c, period), Function(a, b) a - b), color, "Momentum (" & period & ")")
        End Function

        Public Function addMFI(ByVal height As Integer, ByVal period As Integer, ByVal color As Integer, ByVal range As Double, ByVal upColor As Integer, ByVal downColor As Integer) As XYChart
            Dim tp As Double() = Typical()
            Dim tpPrev As Double() = Shift(tp, 1)
            Dim mf As Double() = Op(tp, m_v, Function(a, b) a * b)
            Dim pos As Double() = Op(mf, Op(tp, tpPrev, Function(a, b) a - b), Function(f, d) If(d > 0, f, 0))
            Dim neg As Double() = Op(mf, Op(tp, tpPrev, Function(a, b) a - b), Function(f, d) If(d < 0, f, 0))
            Dim sp As Double() = SumW(pos, period)
            Return Pane(height, Op(sp, Op(sp, SumW(neg, period), Function(a, b) a + b), Function(a, b) 100 * a / b), color, "Money Flow Index (" & period & ")")
        End Function

        Public Function addNVI(ByVal height As Integer, ByVal period As Integer, ByVal color As Integer, ByVal signalColor As Integer) As XYChart
            Return VolIndex(height, period, color, signalColor, False)
        End Function

        Public Function addPVI(ByVal height As Integer, ByVal period As Integer, ByVal color As Integer, ByVal signalColor As Integer) As XYChart
            Return VolIndex(height, period, color, signalColor, True)
        End Function

        Public Function addOBV(ByVal height As Integer, ByVal color As Integer) As XYChart
            Dim signed As Double() = Op(Op(m_c, Shift(m_c, 1), Function(a, b) Math.Sign(a - b)), m_v, Function(s, v) s * v)
            Return Pane(height, Acc(signed), color, "On Balance Volume")
        End Function

        ' Percent change from the first close shown.
        Public Function addPerformance(ByVal height As Integer, ByVal color As Integer) As XYChart
            Dim first As Double = NV
            For i As Integer = m_extra To m_c.Length - 1
                If m_c(i) <> NV Then first = m_c(i) : Exit For
            Next
            Return Pane(height, Map(m_c, Function(a) If(first = NV, NV, a / first * 100 - 100)), color, "Performance")
        End Function

        Public Function addPPO(ByVal height As Integer, ByVal period1 As Integer, ByVal period2 As Integer, ByVal period3 As Integer, ByVal color As Integer, ByVal signalColor As Integer, ByVal divColor As Integer) As XYChart
            Return ThreeLines(height, m_c, period1, period2, period3, True, color, signalColor, divColor, "PPO")
        End Function

        Public Function addPVO(ByVal height As Integer, ByVal period1 As Integer, ByVal period2 As Integer, ByVal period3 As Integer, ByVal color As Integer, ByVal signalColor As Integer, ByVal divColor As Integer) As XYChart
            Return ThreeLines(height, m_v, period1, period2, period3, True, color, signalColor, divColor, "PVO")
        End Function

        Public Function addPVT(ByVal height As Integer, ByVal color As Integer) As XYChart
            Dim chg As Double() = Op(m_c, Shift(m_c, 1), Function(a, b) (a - b) / b)
            Return Pane(height, Acc(Op(chg, m_v, Function(a, b) a * b)), color, "Price Volume Trend")
        End Function

        Public Function addROC(ByVal height As Integer, ByVal period As Integer, ByVal color As Integer) As XYChart
            Return Pane(height, Op(m_c, Shift(m_c, period), Function(a, b) (a / b - 1) * 100), color, "ROC (" & period & ")")
        End Function

        Public Function addRSI(ByVal height As Integer, ByVal period As Integer, ByVal color As Integer, ByVal range As Double, ByVal upColor As Integer, ByVal downColor As Integer) As XYChart
            ' range, upColor and downColor are ignored here, as they are in addMFI, addCCI,
            ' addStochRSI, addUltimateOscillator and addWilliamR. ChartDirector's FinanceChart
            ' uses them to add threshold marks and colored zones.
            Return Pane(height, Rsi(period), color, "RSI (" & period & ")")
        End Function

        Public Function addSlowStochastic(ByVal height As Integer, ByVal period1 As Integer, ByVal period2 As Integer, ByVal color1 As Integer, ByVal color2 As Integer) As XYChart
            Dim k As Double() = Sma(StochK(period1), 3)
            Dim c As XYChart = Pane(height, k, color1, "Slow %K (" & period1 & ")")
            Line(c, Sma(k, period2), color2, "Slow %D (" & period2 & ")")
            Return c
        End Function

        Public Function addStochRSI(ByVal height As Integer, ByVal period As Integer, ByVal color As Integer, ByVal range As Double, ByVal upColor As Integer, ByVal downColor As Integer) As XYChart
            Dim r As Double() = Rsi(period)
            Dim lo As Double() = MinW(r, period)
            Dim res As Double() = Op(Op(r, lo, Function(a, b) a - b), Op(MaxW(r, period), lo, Function(a, b) a - b), Function(a, b) 100 * a / b)
            Return Pane(height, res, color, "Stoch RSI (" & period & ")")
        End Function

        Public Function addTRIX(ByVal height As Integer, ByVal period As Integer, ByVal color As Integer) As XYChart
            Dim e As Double() = Ema(Ema(Ema(m_c, period), period), period)
            Return Pane(height, Op(e, Shift(e, 1), Function(a, b) (a / b - 1) * 100), color, "TRIX (" & period & ")")
        End Function

        Public Function addUltimateOscillator(ByVal height As Integer, ByVal period1 As Integer, ByVal period2 As Integer, ByVal period3 As Integer, ByVal color As Integer, ByVal range As Double, ByVal upColor As Integer, ByVal downColor As Integer) As XYChart
            Dim pc As Double() = Shift(m_c, 1)
            Dim trueLow As Double() = Op(m_l, pc, Function(a, b) Math.Min(a, b))
            Dim bp As Double() = Op(m_c, trueLow, Function(a, b) a - b)
            Dim tr As Double() = Op(Op(m_h, pc, Function(a, b) Math.Max(a, b)), trueLow, Function(a, b) a - b)
            Dim a1 As Double() = Op(SumW(bp, period1), SumW(tr, period1), Function(a, b) a / b)
            Dim a2 As Double() = Op(SumW(bp, period2), SumW(tr, period2), Function(a, b) a / b)
            Dim a3 As Double() = Op(SumW(bp, period3), SumW(tr, period3), Function(a, b) a / b)
            Dim uo As Double() = Op(Op(a1, a2, Function(a, b) 4 * a + 2 * b), a3, Function(a, b) 100 * (a + b) / 7)
            Return Pane(height, uo, color, "Ultimate Oscillator (" & period1 & ", " & period2 & ", " & period3 & ")")
        End Function

        Public Function addWilliamR(ByVal height As Integer, ByVal period As Integer, ByVal color As Integer, ByVal range As Double, ByVal upColor As Integer, ByVal downColor As Integer) As XYChart
            Dim hh As Double() = MaxW(m_h, period), ll As Double() = MinW(m_l, period)
            Dim r As Double() = Op(Op(hh, m_c, Function(a, b) a - b), Op(hh, ll, Function(a, b) a - b), Function(a, b) -100 * a / b)
            Return Pane(height, r, color, "William %R (" & period & ")")
        End Function

        ' ---- panes and layers ----

        Private Function addPane(ByVal height As Integer) As XYChart
            Dim c As New XYChart(m_width, height + m_top + m_bottom)
            c.setPlotArea(m_left, m_top, m_width - m_left - m_right, height, -1, -1, -1, -1, -1)
            c.xAxis().setLabels(Trim(m_t))
            c.yAxis().m_zeroAffinity = 0
            c.m_indentX = True
            If m_charts.Count = 0 Then
                addChart(0, m_total, c)
            Else
                addChart(0, m_total + 1, c)
            End If
            m_total += height + 1
            m_height = m_total + m_top + m_bottom
            Return c
        End Function

        Private Function Pane(ByVal height As Integer, ByVal data As Double(), ByVal color As Integer, ByVal name As String) As XYChart
            Dim c As XYChart = addPane(height)
            Line(c, data, color, name)
            Return c
        End Function

        Private Function Line(ByVal c As XYChart, ByVal data As Double(), ByVal color As Integer, ByVal name As String) As Layer
            Dim l As Layer = c.addLayer(New Layer(c.yAxis()))
            l.addDataSet(Trim(data), color, name)
            Return l
        End Function

        Private Function MainLine(ByVal data As Double(), ByVal color As Integer, ByVal name As String) As Layer
            If m_main Is Nothing Then Return Nothing
            Return Line(m_main, data, color, name)
        End Function

        Private Function MainBand(ByVal upper As Double(), ByVal lower As Double(), ByVal color As Integer, ByVal name As String) As Layer
            Dim l As Layer = MainLine(upper, color, name)
            If l IsNot Nothing Then l.addDataSet(Trim(lower), color, name)
            Return l
        End Function

        ' MACD (absolute) or PPO/PVO (percent): line, its EMA signal, and the difference as bars.
        Private Function ThreeLines(ByVal height As Integer, ByVal src As Double(), ByVal p1 As Integer, ByVal p2 As Integer, ByVal p3 As Integer, ByVal percent As Boolean, ByVal color As Integer, ByVal signalColor As Integer, ByVal divColor As Integer, ByVal name As String) As XYChart
            Dim slow As Double() = Ema(src, p2)
            Dim v As Double() = Op(Ema(src, p1), slow, Function(a, b) a - b)
            If percent Then v = Op(v, slow, Function(a, b) 100 * a / b)
            Dim sig As Double() = Ema(v, p3)
            Dim c As XYChart = Pane(height, v, color, name & " (" & p1 & ", " & p2 & ")")
            Line(c, sig, signalColor, "EXP (" & p3 & ")")
            Dim l As New BarLayer(c.yAxis())
            l.addDataSet(Trim(Op(v, sig, Function(a, b) a - b)), divColor, "Divergence")
            c.addLayer(l)
            Return c
        End Function

        ' NVI (volume falls) or PVI (volume rises): from 1000, moved by the close's change.
        Private Function VolIndex(ByVal height As Integer, ByVal period As Integer, ByVal color As Integer, ByVal signalColor As Integer, ByVal rising As Boolean) As XYChart
            Dim r(m_c.Length - 1) As Double
            Dim last As Double = NV
            For i As Integer = 0 To r.Length - 1
                r(i) = NV
                If m_c(i) = NV OrElse m_v(i) = NV Then Continue For
                If last = NV Then
                    last = 1000
                ElseIf i > 0 AndAlso m_c(i - 1) <> NV AndAlso m_v(i - 1) <> NV AndAlso m_c(i - 1) <> 0 _
                        AndAlso If(rising, m_v(i) > m_v(i - 1), m_v(i) < m_v(i - 1)) Then
                    last = last * m_c(i) / m_c(i - 1)
                End If
                r(i) = last
            Next
            Dim name As String = If(rising, "PVI", "NVI")
            Dim c As XYChart = Pane(height, r, color, name)
            Line(c, Ema(r, period), signalColor, name & " EXP (" & period & ")")
            Return c
        End Function

        ' ---- computations on the whole data (extra points included), NoValue aware ----

        Private Function Trim(Of T)(ByVal a As T()) As T()
            If a Is Nothing OrElse m_extra >= a.Length Then Return New T() {}
            Dim r(a.Length - m_extra - 1) As T
            Array.Copy(a, m_extra, r, 0, r.Length)
            Return r
        End Function

        Private Function Pad(ByVal a As Double()) As Double()
            Dim r(m_t.Length - 1) As Double
            For i As Integer = 0 To r.Length - 1
                r(i) = If(a IsNot Nothing AndAlso i < a.Length, a(i), NV)
            Next
            Return r
        End Function

        Private Function Typical() As Double()
            Return Op(Op(m_h, m_l, Function(a, b) a + b), m_c, Function(a, b) (a + b) / 3)
        End Function

        Private Function Clv() As Double()
            Dim num As Double() = Op(Op(m_c, m_l, Function(a, b) a - b), Op(m_h, m_c, Function(a, b) a - b), Function(a, b) a - b)
            Return Op(num, Op(m_h, m_l, Function(a, b) a - b), Function(a, b) If(b = 0, 0, a / b))
        End Function

        Private Function AccDist() As Double()
            Return Acc(Op(Clv(), m_v, Function(a, b) a * b))
        End Function

        Private Function TrueRange() As Double()
            Dim pc As Double() = Shift(m_c, 1)
            Return Op(Op(m_h, pc, Function(a, b) Math.Max(a, b)), Op(m_l, pc, Function(a, b) Math.Min(a, b)), Function(a, b) a - b)
        End Function

        ' Periods since the highest high (lowest low) of the last period + 1 points, as 100..0.
        Private Function AroonUp(ByVal period As Integer) As Double()
            Return Win(m_h, period + 1, Function(w) 100.0 * LastExtreme(w, True) / period)
        End Function

        Private Function AroonDown(ByVal period As Integer) As Double()
            Return Win(m_l, period + 1, Function(w) 100.0 * LastExtreme(w, False) / period)
        End Function

        Private Shared Function LastExtreme(ByVal w As Double(), ByVal high As Boolean) As Integer
            Dim k As Integer = 0
            For j As Integer = 1 To w.Length - 1
                If If(high, w(j) >= w(k), w(j) <= w(k)) Then k = j
            Next
            Return k
        End Function

        Private Function StochK(ByVal period As Integer) As Double()
            Dim ll As Double() = MinW(m_l, period)
            Return Op(Op(m_c, ll, Function(a, b) a - b), Op(MaxW(m_h, period), ll, Function(a, b) a - b), Function(a, b) 100 * a / b)
        End Function

        ' Wilder's smoothing is an EMA of 2n - 1 points.
        Private Function Rsi(ByVal period As Integer) As Double()
            Dim d As Double() = Op(m_c, Shift(m_c, 1), Function(a, b) a - b)
            Dim gain As Double() = Ema(Map(d, Function(x) Math.Max(x, 0)), 2 * period - 1)
            Dim loss As Double() = Ema(Map(d, Function(x) Math.Max(-x, 0)), 2 * period - 1)
            Return Op(gain, loss, Function(g, l) If(g + l = 0, 50, 100 * g / (g + l)))
        End Function

        Private Shared Function Clean(ByVal x As Double) As Double
            If Double.IsNaN(x) OrElse Double.IsInfinity(x) Then Return NV
            Return x
        End Function

        Private Shared Function Op(ByVal a As Double(), ByVal b As Double(), ByVal f As Func(Of Double, Double, Double)) As Double()
            Dim r(a.Length - 1) As Double
            For i As Integer = 0 To r.Length - 1
                r(i) = If(a(i) = NV OrElse i >= b.Length OrElse b(i) = NV, NV, Clean(f(a(i), b(i))))
            Next
            Return r
        End Function

        Private Shared Function Map(ByVal a As Double(), ByVal f As Func(Of Double, Double)) As Double()
            Dim r(a.Length - 1) As Double
            For i As Integer = 0 To r.Length - 1
                r(i) = If(a(i) = NV, NV, Clean(f(a(i))))
            Next
            Return r
        End Function

        ' r(i) = a(i - k).
        Private Shared Function Shift(ByVal a As Double(), ByVal k As Integer) As Double()
            Dim r(a.Length - 1) As Double
            For i As Integer = 0 To r.Length - 1
                r(i) = If(i - k >= 0 AndAlso i - k < a.Length, a(i - k), NV)
            Next
            Return r
        End Function

        ' f over the n points ending at i; NoValue unless all n are present.
        Private Shared Function Win(ByVal a As Double(), ByVal n As Integer, ByVal f As Func(Of Double(), Double)) As Double()
            Dim r(a.Length - 1) As Double
            For i As Integer = 0 To r.Length - 1
                r(i) = NV
                If n < 1 OrElse i < n - 1 Then Continue For
                Dim w(n - 1) As Double
                Dim ok As Boolean = True
                For j As Integer = 0 To n - 1
                    w(j) = a(i - n + 1 + j)
                    If w(j) = NV Then ok = False : Exit For
                Next
                If ok Then r(i) = Clean(f(w))
            Next
            Return r
        End Function

        Private Shared Function Sma(ByVal a As Double(), ByVal n As Integer) As Double()
            Return Win(a, n, Function(w) SumOf(w) / w.Length)
        End Function

        Private Shared Function SumW(ByVal a As Double(), ByVal n As Integer) As Double()
            Return Win(a, n, Function(w) SumOf(w))
        End Function

        Private Shared Function MaxW(ByVal a As Double(), ByVal n As Integer) As Double()
            Return Win(a, n, Function(w) w.Max())
        End Function

        Private Shared Function MinW(ByVal a As Double(), ByVal n As Integer) As Double()
            Return Win(a, n, Function(w) w.Min())
        End Function

        ' Population standard deviation.
        Private Shared Function Std(ByVal a As Double(), ByVal n As Integer) As Double()
            Return Win(a, n, Function(w)
                                 Dim m As Double = SumOf(w) / w.Length, s As Double = 0
                                 For Each x As Double In w : s += (x - m) * (x - m) : Next
                                 Return Math.Sqrt(s / w.Length)
                             End Function)
        End Function

        Private Shared Function SumOf(ByVal w As Double()) As Double
            Dim s As Double = 0
            For Each x As Double In w : s += x : Next
            Return s
        End Function

        ' Seeded with the first value present; missing points stay missing.
        Private Shared Function Ema(ByVal a As Double(), ByVal n As Integer) As Double()
            Dim k As Double = 2.0 / (Math.Max(n, 1) + 1)
            Dim p As Double = NV
            Dim r(a.Length - 1) As Double
            For i As Integer = 0 To r.Length - 1
                If a(i) = NV Then
                    r(i) = NV
                Else
                    p = If(p = NV, a(i), p + k * (a(i) - p))
                    r(i) = p
                End If
            Next
            Return r
        End Function

        ' Running sum of the values present.
        Private Shared Function Acc(ByVal a As Double()) As Double()
            Dim s As Double = 0
            Dim r(a.Length - 1) As Double
            For i As Integer = 0 To r.Length - 1
                If a(i) = NV Then
                    r(i) = NV
                Else
                    s += a(i)
                    r(i) = s
                End If
            Next
            Return r
        End Function
    End Class

    Public Enum WinChartMouseUsage
        [Default] = 0
        ZoomIn = 3
        ZoomOut = 4
    End Enum

    Public Class WinViewPortEventArgs
        Inherits EventArgs

        Private m_chart, m_map As Boolean

        Friend Sub New(ByVal needUpdateChart As Boolean, ByVal needUpdateImageMap As Boolean)
            m_chart = needUpdateChart
            m_map = needUpdateImageMap
        End Sub

        Public ReadOnly Property NeedUpdateChart() As Boolean
            Get
                Return m_chart
            End Get
        End Property

        Public ReadOnly Property NeedUpdateImageMap() As Boolean
            Get
                Return m_map
            End Get
        End Property
    End Class

    Public Delegate Sub WinViewPortEventHandler(ByVal sender As Object, ByVal e As WinViewPortEventArgs)

    ' Shows a blank picture of the chart's size. The view port is the visible part (0 to 1) of
    ' the full range; a click with MouseUsage ZoomIn or ZoomOut in the plot area halves or
    ' doubles it around the click and raises ViewPortChanged.
    Public Class WinChartViewer
        Inherits PictureBox

        Private m_chart As BaseChart
        Private m_imageMap As String = String.Empty
        Private m_ranges As New Dictionary(Of String, Double())
        Private m_left As Double = 0, m_width As Double = 1
        Private m_zoomLimit As Double = 0.01
        Private m_inEvent As Boolean
        Private m_usage As WinChartMouseUsage = WinChartMouseUsage.Default
        Private m_mouseX, m_mouseY As Integer

        Public Event ViewPortChanged As WinViewPortEventHandler
        Public Event MouseMovePlotArea As MouseEventHandler

        <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
        Public Property Chart() As BaseChart
            Get
                Return m_chart
            End Get
            Set(ByVal value As BaseChart)
                m_chart = value
                Image = If(value Is Nothing, Nothing, value.makeImage())
            End Set
        End Property

        <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
        Public Property ImageMap() As String
            Get
                Return m_imageMap
            End Get
            Set(ByVal value As String)
                ' The map is only stored here. ChartDirector's viewer also uses it for tool tips
                ' and clickable hot spots.
                m_imageMap = value
            End Set
        End Property

        Public Sub setFullRange(ByVal id As String, ByVal minValue As Double, ByVal maxValue As Double)
            m_ranges(If(id, String.Empty)) = New Double() {minValue, maxValue}
        End Sub

        ' An id with no full range set has the range 0 to 1. Rounded to 9 decimals, so that a
        ' round trip through getViewPortAtValue gives back whole values.
        Public Function getValueAtViewPort(ByVal id As String, ByVal ratio As Double) As Double
            Dim r As Double() = FullRange(id)
            Return Math.Round(r(0) + ratio * (r(1) - r(0)), 9)
        End Function

        Public Function getViewPortAtValue(ByVal id As String, ByVal value As Double) As Double
            Dim r As Double() = FullRange(id)
            If r(1) = r(0) Then Return 0
            Return (value - r(0)) / (r(1) - r(0))
        End Function

        Public Property ViewPortLeft() As Double
            Get
                Return m_left
            End Get
            Set(ByVal value As Double)
                m_left = value
            End Set
        End Property

        Public Property ViewPortWidth() As Double
            Get
                Return m_width
            End Get
            Set(ByVal value As Double)
                m_width = value
            End Set
        End Property

        Public Property ZoomInWidthLimit() As Double
            Get
                Return m_zoomLimit
            End Get
            Set(ByVal value As Double)
                m_zoomLimit = value
            End Set
        End Property

        Public Property MouseUsage() As WinChartMouseUsage
            Get
                Return m_usage
            End Get
            Set(ByVal value As WinChartMouseUsage)
                m_usage = value
            End Set
        End Property

        Public ReadOnly Property IsInViewPortChangedEvent() As Boolean
            Get
                Return m_inEvent
            End Get
        End Property

        ' The last mouse position inside the plot area, in chart image coordinates.
        Public ReadOnly Property PlotAreaMouseX() As Integer
            Get
                Return m_mouseX
            End Get
        End Property

        Public ReadOnly Property PlotAreaMouseY() As Integer
            Get
                Return m_mouseY
            End Get
        End Property

        ' Keeps the view port inside 0..1 and no narrower than ZoomInWidthLimit, then raises
        ' ViewPortChanged.
        Public Sub updateViewPort(ByVal needUpdateChart As Boolean, ByVal needUpdateImageMap As Boolean)
            m_width = Math.Min(1, Math.Max(m_width, m_zoomLimit))
            m_left = Math.Max(0, Math.Min(m_left, 1 - m_width))
            m_inEvent = True
            Try
                RaiseEvent ViewPortChanged(Me, New WinViewPortEventArgs(needUpdateChart, needUpdateImageMap))
            Finally
                m_inEvent = False
            End Try
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If m_chart Is Nothing OrElse Not m_chart.plotRect().Contains(e.Location) Then Return
            m_mouseX = e.X
            m_mouseY = e.Y
            RaiseEvent MouseMovePlotArea(Me, e)
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If e.Button <> MouseButtons.Left OrElse m_usage = WinChartMouseUsage.Default OrElse m_chart Is Nothing Then Return
            Dim r As Rectangle = m_chart.plotRect()
            If r.Width <= 0 OrElse Not r.Contains(e.Location) Then Return
            ' Only single clicks zoom here, and only along x. In ChartDirector, ZoomIn mode also
            ' zooms to a rectangle dragged with the mouse, and the zoom ratio and direction can be
            ' set.
            Dim at As Double = m_left + m_width * (e.X - r.Left) / r.Width
            m_width = If(m_usage = WinChartMouseUsage.ZoomIn, m_width / 2, m_width * 2)
            m_left = at - m_width / 2
            updateViewPort(True, True)
        End Sub

        Private Function FullRange(ByVal id As String) As Double()
            Dim r As Double() = Nothing
            If m_ranges.TryGetValue(If(id, String.Empty), r) Then Return r
            Return New Double() {0, 1}
        End Function
    End Class

End Namespace
