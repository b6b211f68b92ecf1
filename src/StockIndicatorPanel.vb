' Loads price history for the chosen market code or benchmark, turns it into date, high, low,
' open, close and volume arrays, and draws a ChartDirector finance chart with volume bars and an
' optional indicator pane. PopulateOptions must run first: it fills the selectors while a flag
' keeps the change handlers quiet. After that, any selector change calls LoadData, which builds
' the arrays and then calls DrawChart. DrawChart uses the viewer size stored by the Resize
' handler. Daily rows come from Database.Connection and intraday rows from Database.MktCapCon, and
' intraday rows can be merged into five-row bars for candlesticks.
Imports System.Data.OleDb
Imports ChartDirector

Public NotInheritable Class StockIndicatorPanel

    ''' <summary>
    ''' Set only while PopulateOptions assigns SelectedIndex values, so the change handlers return
    ''' early instead of loading data for each assignment.
    ''' </summary>
    Private _isPopulating As Boolean = False

    ''' <summary>
    ''' Negative day offset for the daily query's start date (-30, -90 or -180), passed to
    ''' Today.AddDays.
    ''' </summary>
    Private days As Integer
    ''' <summary>
    ''' Viewer size in pixels, set only by the Resize handler; DrawChart reads it, so it stays 0
    ''' until a resize has happened.
    ''' </summary>
    Private chartW As Integer
    Private chartH As Integer

    ''' <summary>
    ''' Column arrays written by LoadData and read by DrawChart; all six come from the same table
    ''' and line up by index.
    ''' </summary>
    Dim TimeStamps() As DateTime
    Dim HighData() As Double
    Dim LowData() As Double
    Dim OpenData() As Double
    Dim CloseData() As Double
    Dim VolData() As Double

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Fills the scrip list, sets the default selections and builds the indicator list, and leaves
    ''' both dependent combos hidden to match the default intraday close-line view.
    ''' </summary>
    Public Sub PopulateOptions()

        _isPopulating = True
        Call Database.FillComboBox(ScripCombo, Database.Connection, "MarketCode", False, True)
        ' Position 1 always means the benchmark, which LoadData maps to the BSE_SENSEX table.
        ' Index 0 counts as "nothing selected" and every load path stops there.
        ScripCombo.Items.Insert(1, "Benchmark")
        ScripCombo.SelectedIndex = 0
        ' Defaults are the close line (type 1) and intraday data (intra 1), so range and indicator
        ' choices do not apply yet.
        TypeCombo.SelectedIndex = 1
        RangeCombo.SelectedIndex = 0
        IntraCombo.SelectedIndex = 1

        ' The array has 35 slots but only 0–33 are filled and added. Text order follows the Case
        ' numbers in AddIndicator, but that method finds the indicator number from the text, not
        ' from this position.
        Dim indList(34) As String
        indList(0) = "None"
        indList(1) = "Accumulation Distribution"
        indList(2) = "Aroon Oscillator"
        indList(3) = "Aroon"
        indList(4) = "Average Directional Index"
        indList(5) = "Average True Range"
        indList(6) = "Bollinger Band Width"
        indList(7) = "Chaikin Money Flow"
        indList(8) = "Chaikin Oscillator"
        indList(9) = "Chaikin Volatility"
        indList(10) = "Close Location Value"
        indList(11) = "Commodity Channel Index"
        indList(12) = "Detrended Price Oscillator"
        indList(13) = "Donchian Channel Width"
        indList(14) = "Ease of Movement"
        indList(15) = "Fast Stochastic"
        indList(16) = "MACD"
        indList(17) = "Mass Index"
        indList(18) = "Momentum"
        indList(19) = "Money Flow Index"
        indList(20) = "Negative Volume Index"
        indList(21) = "On Balance Volume"
        indList(22) = "Performance"
        indList(23) = "Percentage Price Oscillator"
        indList(24) = "Percentage Volume Oscillator"
        indList(25) = "Positive Volume Index"
        indList(26) = "Price Volume Trend"
        indList(27) = "Rate of Change"
        indList(28) = "RSI"
        indList(29) = "Slow Stochastic"
        indList(30) = "Stochastic RSI"
        indList(31) = "TRIX"
        indList(32) = "Ultimate Oscillator"
        indList(33) = "William's R%"

        IndicatorCombo.Items.Clear()
        ' The loop counter is the shared Database.RowIndex member, so its value after this loop is
        ' 34.
        For Database.RowIndex = 0 To 33
            IndicatorCombo.Items.Add(indList(Database.RowIndex))
        Next
        ' Index 19 selects "Money Flow Index" as the default indicator.
        IndicatorCombo.SelectedIndex = 19

        IndicatorCombo.Visible = False
        RangeCombo.Visible = False
        _isPopulating = False

    End Sub

    Private Sub DrawChart()

        Dim c As FinanceChart = New FinanceChart(chartW)

        ' All six arrays must have the same length; the last argument 0 reserves no leading points
        ' for indicator warm-up.
        c.setData(TimeStamps, HighData, LowData, OpenData, CloseData, VolData, 0)

        c.setPlotAreaStyle(&HFFFFF0, &HDDDDDD, &HDDDDDD, &HDDDDDD, &HDDDDDD)
        ' ================================================================================
        ' ==                               Margins                                      ==
        ' ================================================================================

        ' next specify the top and bottom margins
        c.setMargins(40, 0, 45, 20)

        c.setPlotAreaBorder(0, 0)

        ' Example with chartH = 400 and candlestick with an indicator: mainHeight = CInt(300.0) =
        ' 300, and indicatorHeight = 400 - (300 + 20) = 80. Without an indicator, or for a close
        ' line, mainHeight = 380.
        Dim addIndicatorPane As Boolean = False
        Dim iInd As Integer = 0
        If IndicatorCombo.SelectedIndex > 0 Then
            iInd = 1
        End If
        Dim mainHeight As Integer
        Dim indicatorHeight As Integer
        If TypeCombo.SelectedIndex = 0 Then
            If iInd = 0 Then
                mainHeight = chartH - 20
            Else
                mainHeight = CInt(chartH * 0.75)
                indicatorHeight = chartH - (mainHeight + 20)
                addIndicatorPane = True
            End If
        Else
            mainHeight = chartH - 20
        End If

        Dim m As XYChart = c.addMainChart(mainHeight)

        ' Add the data
        Select Case TypeCombo.SelectedIndex
            Case 0
                c.addCandleStick(&H33FF33, &HFF3333)

                ' A 20-period band 2 standard deviations wide, drawn only over candlesticks.
                c.addBollingerBand(20, 2, &H9999FF, &HC06666FF)
            Case 1
                c.addCloseLine(&H40)
        End Select

        ' The volume bars sit inside the main chart at 40% of its height, for example 120 pixels
        ' when mainHeight is 300.
        Dim volHeight As Integer = CInt(mainHeight * 0.4)
        c.addVolBars(volHeight, &H99FF99, &HFF9999, &HC0C0C0)

        ' The indicator pane goes below the main chart only in candlestick mode with an indicator
        ' other than "None" selected.
        If addIndicatorPane And TypeCombo.SelectedIndex = 0 Then
            AddIndicator(IndicatorCombo, c, indicatorHeight)
        End If

        ' Assign the chart to the viewer
        ChartViewer.Chart = c

        ' Include tool tip for the chart
        ChartViewer.ImageMap = c.getHTMLImageMap("", "", "title='" & c.getToolTipDateFormat() & "'")

    End Sub

    ''' <summary>
    ''' sender is the indicator combo. Its text is the lookup key for both the indicator number and
    ''' the parameter string, and baseChart must already have its data and main chart set.
    ''' </summary>
    Protected Sub AddIndicator(ByVal sender As Object, ByVal baseChart As FinanceChart, ByVal chartHeight As Integer)

        ' The indicator number is looked up from the selected text.
        Dim indicatorNo As Integer = Val(Database.getdBlock((sender.Text), 0, "", "IndicatorNo", "", False, False, False))

        ' The parameters are looked up as a comma separated list; invalid ones are ignored.
        Dim param1 As Integer
        Dim param2 As Integer
        Dim param3 As Integer
        Dim sParam As String = Database.getdBlock((sender.Text), 0, "Indicators", "Parameters", "", False, False, False)
        Dim sParamArray() As String
        ' Parsing stops at the first missing or non-numeric field, and the remaining params stay
        ' 0. For example "14" gives param1 = 14, param2 = 0 and param3 = 0, and "12,26,9" fills
        ' all three.
        Try
            sParamArray = sParam.Split(CChar(","))
            param1 = CInt(sParamArray(0))
            param2 = CInt(sParamArray(1))
            param3 = CInt(sParamArray(2))
        Catch ex As Exception

        End Try

        ' Add the chart
        Select Case indicatorNo
            ' Number 0, or any number outside 1–33, matches no Case, so no pane is added. Some
            ' indicators ignore the parsed parameters.
            Case 1
                baseChart.addAccDist(chartHeight, &HFF)
            Case 2
                baseChart.addAroonOsc(chartHeight, param1, &HFF)
            Case 3
                baseChart.addAroon(chartHeight, param1, &H339933, &H333399)
            Case 4
                baseChart.addADX(chartHeight, param1, &H8000, &H800000, &H80)
            Case 5
                baseChart.addATR(chartHeight, param1, &H808080, &HFF)
            Case 6
                baseChart.addBollingerWidth(chartHeight, param1, param2, &HFF)
            Case 7
                baseChart.addChaikinMoneyFlow(chartHeight, param1, &H8000)
            Case 8
                baseChart.addChaikinOscillator(chartHeight, &HFF)
            Case 9
                baseChart.addChaikinVolatility(chartHeight, param1, param2, &HFF)
            Case 10
                baseChart.addCLV(chartHeight, &HFF)
            Case 11
                baseChart.addCCI(chartHeight, param1, &H800080, 100, &HFF6666, &H6666FF)
            Case 12
                baseChart.addDPO(chartHeight, param1, &HFF)
            Case 13
                baseChart.addDonchianWidth(chartHeight, param1, &HFF)
            Case 14
                baseChart.addEaseOfMovement(chartHeight, param1, &H6060, &H606000)
            Case 15
                baseChart.addFastStochastic(chartHeight, param1, param2, &H6060, _
                    &H606000)
            Case 16
                baseChart.addMACD(chartHeight, param1, param2, param3, &HFF, &HFF00FF, _
                    &H8000)
            Case 17
                baseChart.addMassIndex(chartHeight, &H800080, &HFF6666, &H6666FF)
            Case 18
                baseChart.addMomentum(chartHeight, param1, &HFF)
            Case 19
                baseChart.addMFI(chartHeight, param1, &H800080, 30, &HFF6666, &H6666FF)
            Case 20
                baseChart.addNVI(chartHeight, param1, &HFF, &H883333)
            Case 21
                baseChart.addOBV(chartHeight, &HFF)
            Case 22
                baseChart.addPerformance(chartHeight, &HFF)
            Case 23
                baseChart.addPPO(chartHeight, param1, param2, param3, &HFF, &HFF00FF, _
                    &H8000)
            Case 24
                baseChart.addPVO(chartHeight, param1, param2, param3, &HFF, &HFF00FF, _
                    &H8000)
            Case 25
                baseChart.addPVI(chartHeight, param1, &HFF, &H883333)
            Case 26
                baseChart.addPVT(chartHeight, &HFF)
            Case 27
                baseChart.addROC(chartHeight, param1, &HFF)
            Case 28
                baseChart.addRSI(chartHeight, param1, &H800080, 20, &HFF6666, &H6666FF)
            Case 29
                baseChart.addSlowStochastic(chartHeight, param1, param2, &H6060, _
                    &H606000)
            Case 30
                baseChart.addStochRSI(chartHeight, param1, &H800080, 30, &HFF6666, &H6666FF)
            Case 31
                baseChart.addTRIX(chartHeight, param1, &HFF)
            Case 32
                baseChart.addUltimateOscillator(chartHeight, param1, param2, param3, &H800080, _
                    20, &HFF6666, &H6666FF)
            Case 33
                baseChart.addWilliamR(chartHeight, param1, &H800080, 30, &HFF6666, &H6666FF)
        End Select

    End Sub

    ''' <summary>
    ''' Wraps a table name in brackets for the SQL text and removes every "]" first, so "A]B"
    ''' becomes "[AB]".
    ''' </summary>
    Private Shared Function QuoteTable(ByVal tableName As String) As String
        Return "[" & tableName.Replace("]", "") & "]"
    End Function

    ''' <summary>
    ''' Builds a query from the scrip, range and intraday selectors, fills a DataTable, optionally
    ''' merges rows into bars, copies the columns into the fields, and then draws or clears the
    ''' chart.
    ''' </summary>
    Public Sub LoadData()

        If ScripCombo.SelectedIndex = 0 Then Exit Sub
        ' Generate the query according to the selected time range
        Dim querystr As String = String.Empty
        ' RangeCombo only affects the daily query below, because intraday queries read every row.
        Select Case RangeCombo.SelectedIndex
            Case 0
                days = -30
            Case 1
                days = -90
            Case 2
                days = -180
        End Select
        Dim dbTab As DBTable

        If IntraCombo.SelectedIndex = 0 Then
            If ScripCombo.SelectedIndex > 1 Then
                ' The format gives a hash-delimited month/day/year date literal for the Dates
                ' column, and rows are ordered by date so the arrays are in time order.
                querystr = "Select * From " & QuoteTable(ScripCombo.Text) & " Where Dates >= " & Format(Today.AddDays(days), "#MM\/dd\/yyyy#") & " Order By Dates"
            ElseIf ScripCombo.SelectedIndex = 1 Then
                querystr = "Select * From " & "BSE_SENSEX" & " Where " & "Dates >= " & Format(Today.AddDays(days), "#MM\/dd\/yyyy#") & " Order By Dates"
            End If
            Dim adt As OleDbDataAdapter = New OleDbDataAdapter(querystr, Database.Connection)
            Dim dt As New DataTable()
            adt.Fill(dt)
            dbTab = New DBTable(dt)
            ' DBTable has already copied what it needs from dt, so the adapter and table can be
            ' disposed here.
            adt.Dispose()
            dt.Dispose()
        End If

        ' Intraday reads every row of the chosen table from the second connection.
        If IntraCombo.SelectedIndex = 1 Then
            Dim adt As OleDbDataAdapter
            If ScripCombo.SelectedIndex > 1 Then
                adt = New OleDbDataAdapter("Select * From " & QuoteTable(ScripCombo.Text) & " Order By Dates", Database.MktCapCon)
            ElseIf ScripCombo.SelectedIndex = 1 Then
                adt = New OleDbDataAdapter("Select * From BSE_SENSEX Order By Dates", Database.MktCapCon)
            End If
            Dim dt As New DataTable()
            adt.Fill(dt)

            ' Only candlesticks get merged bars; the close line uses the raw intraday rows.
            If TypeCombo.SelectedIndex = 0 Then
                Dim dtn As New DataTable
                Dim row As DataRow

                ' Clone copies the column layout without rows, so new rows have the same columns
                ' as dt.
                dtn = dt.Clone

                Dim lastRow As Integer = dt.Rows.Count - 1
                Dim groupSize As Integer = 5
                ' For each run of five rows, Dates and Open come from the first row, Close from
                ' the last row read, Volume is the sum, and High and Low are the largest and
                ' smallest Close values. With 12 rows the bars start at rows 0, 5 and 10.
                For i = 0 To lastRow Step groupSize
                    Try
                        Database.CurrentRow = dt.Rows(i)
                        row = dtn.NewRow
                        Dim dHigh, dLow As Double
                        Dim dVol As Integer
                        Dim dClsd As Double = Database.CurrentRow.Item("Close")
                        row.Item("Dates") = Database.CurrentRow.Item("Dates")
                        row.Item("Open") = Database.CurrentRow.Item("Open")
                        dHigh = Database.CurrentRow.Item("Close")
                        dLow = Database.CurrentRow.Item("Close")
                        dVol = Database.CurrentRow.Item("Volume")
                        Dim firstRow As Integer = i + 1
                        Dim endRow As Integer = i + (groupSize - 1)
                        ' In a short last run, such as rows 10–11 of 12, reading row 12 throws.
                        ' The catch keeps the values gathered so far, so the partial bar is still
                        ' added.
                        Try
                            For j = firstRow To endRow
                                Database.CurrentRow = dt.Rows(j)
                                dHigh = System.Math.Max(dHigh, CDbl(Database.CurrentRow.Item("Close")))
                                dLow = System.Math.Min(dLow, CDbl(Database.CurrentRow.Item("Close")))
                                dVol = CInt(dVol + Database.CurrentRow.Item("Volume"))
                                dClsd = Database.CurrentRow.Item("Close")
                                ' Scrip is filled only from rows after the first, so a one-row bar
                                ' leaves it unset.
                                row.Item("Scrip") = Database.CurrentRow.Item("Scrip")
                            Next
                        Catch exRow As Exception

                        End Try
                        row.Item("High") = dHigh
                        row.Item("Low") = dLow
                        row.Item("Volume") = dVol
                        row.Item("Close") = dClsd

                        dtn.Rows.Add(row)
                    Catch ex As Exception

                    End Try
                Next
                dbTab = New DBTable(dtn)
            Else
                dbTab = New DBTable(dt)
            End If
        End If

        ' Columns are read by position: the query result must have date, high, low, open, close
        ' and volume at positions 0–5, in that order.
        TimeStamps = dbTab.getColAsDateTime(0)
        HighData = dbTab.getCol(1)
        LowData = dbTab.getCol(2)
        OpenData = dbTab.getCol(3)
        CloseData = dbTab.getCol(4)
        VolData = dbTab.getCol(5)

        If TimeStamps.Length = 0 Then
            ChartViewer.Image = Nothing ' show a blank chart (if there is no data)
        Else
            DrawChart()
        End If

    End Sub

    ''' <summary>
    ''' Shared handler for the four selectors. It shows the range combo only for daily data and the
    ''' indicator combo only for candlesticks, and then reloads unless no scrip is chosen.
    ''' </summary>
    Private Sub cmbType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScripCombo.SelectedIndexChanged, TypeCombo.SelectedIndexChanged, IntraCombo.SelectedIndexChanged, RangeCombo.SelectedIndexChanged

        If _isPopulating = True Then Exit Sub

        If sender Is IntraCombo Then
            If IntraCombo.SelectedIndex = 0 Then
                RangeCombo.Visible = True
            Else
                RangeCombo.Visible = False
            End If
        End If

        If sender Is TypeCombo Then
            If TypeCombo.SelectedIndex = 0 Then
                IndicatorCombo.Visible = True
            Else
                IndicatorCombo.Visible = False
            End If
        End If

        If ScripCombo.SelectedIndex = 0 Then Exit Sub
        Call LoadData()

    End Sub

    ''' <summary>
    ''' Reloads when the indicator or chart type changes, with the same populating and no-scrip
    ''' guards as the shared handler.
    ''' </summary>
    Private Sub cmbScrip_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IndicatorCombo.SelectedIndexChanged, TypeCombo.SelectedIndexChanged

        If _isPopulating = True Then Exit Sub

        If ScripCombo.SelectedIndex = 0 Then Exit Sub
        Call LoadData()

    End Sub

    ''' <summary>
    ''' Stores the viewer's size for the next DrawChart call; it does not redraw the chart.
    ''' </summary>
    Private Sub UserControlFin_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        chartW = ChartViewer.Width
        chartH = ChartViewer.Height
    End Sub
End Class
