' Builds a ChartDirector finance chart for the range of records visible in the chrtFin viewport,
' stacks the price chart and indicator panes by height, then overlays saved drawings from the
' database as PowerPacks shapes. RenderChart reads the viewport to choose a window of indices,
' slices the shared data arrays, and records the window, axis range and pane heights in form
' fields. When a main chart or indicator pane is drawn, it finishes by calling LoadDrawings once
' chrtFin holds the new chart. CountActiveIndicators chooses the pane layout; addMovingAvg and
' addIndicator add layers to the chart. The print, reset, close and panel handlers work on the
' same form controls.
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "declarations"

#End Region

#Region "Charting"

    Private Sub RenderChart(ByVal chartype As Integer)
        '******************************************************************************
        'Purpose:Redraws the chart using the values in the modular-wide arrays
        'Inputs: chart type
        'Output:NONE
        'Revision History:Created 3/16/2006
        '
        '*******************************************************************************
        TitleLabel.Visible = False
        ' Any exception from slicing, layout or drawing lands in the Catch below, which clears the
        ' chart and shows the error text instead.
        Try

            ' Reset first so that an early exit, such as the price/volume mode, leaves these at 0
            ' rather than at the previous render's values.
            _mainChartHeight = 0
            _paneHeight = 0

            '--------------------------------------------------
            'Create a FinanceChart object. 
            '--------------------------------------------------

            Dim m As New ChartDirector.FinanceChart(_chartWidth)
            ' The shape layer is sized to the chart so the drawn lines cover the same area as the
            ' chart image.
            ShapeHolder.Width = _chartWidth
            ShapeHolder.Height = _chartHeight

            ' The viewport edges are mapped to data indices; flooring the left edge and taking the
            ' ceiling of the right edge widens the window to whole records. Example: values 100.3
            ' and 149.6 give startIndex 100, endIndex 150 and len 51.
            Dim startIndex As Integer = Math.Floor(chrtFin.getValueAtViewPort(StringTable.om(-339702852), chrtFin.ViewPortLeft))
            Dim endIndex As Integer = Math.Ceiling(chrtFin.getValueAtViewPort(StringTable.om(-339702852), chrtFin.ViewPortLeft + chrtFin.ViewPortWidth))
            '----------------------------------------------------------------------------------------------
            'The last n records from the data array to plot the chart. startIndex represents the start point;
            'endIndex represents the end point(record number); len represents the length in number of records.
            '----------------------------------------------------------------------------------------------

            Dim len As Integer = endIndex - startIndex + 1
            '-------------------------------------------------
            'Store the viewport parameters in form level variables.
            '-------------------------------------------------
            _chartOffset = startIndex
            ' These record only the visible window, before extra leading bars are added below.
            _lastVisibleIndex = endIndex
            _pointCount = len

            '----------------------------------------------------
            'Extract the values from the data arrays to calculate Y-axis labelling
            '----------------------------------------------------

            Dim ary1() As Double = ChartDirector.Chart.arraySlice(_highValues, startIndex, len)
            Dim ary4() As Double = ChartDirector.Chart.arraySlice(_highPrices, startIndex, len)
            Dim ary6() As Double = ChartDirector.Chart.arraySlice(_closePrices, startIndex, len)

            ' After sorting, element 0 is the window's minimum and the last element is its
            ' maximum, so the four assignments below need no loop.
            Array.Sort(ary6)
            Array.Sort(ary1)
            Array.Sort(ary4)

            ' _bandLower takes the largest _highValues entry, _bandUpper the smallest _highPrices
            ' entry, _avgValue the largest close and _minClose the smallest close, all within the
            ' visible window; they are later drawn as y-axis marks.
            _bandLower = ary1(ary1.Length - 1)
            _bandUpper = ary4(0)
            _avgValue = ary6(ary6.Length - 1)
            _minClose = ary6(0)

            Dim firstAvgPeriod As Integer, secondAvgPeriod As Integer, thirdAvgPeriod As Integer
            ' Val turns text that is not a number into 0 and Abs makes a negative entry positive,
            ' so a blank box yields period 0, which later skips that average.
            firstAvgPeriod = Math.Abs(Val(SixthInputBox.Text))
            secondAvgPeriod = Math.Abs(Val(FifthInputBox.Text))
            thirdAvgPeriod = Math.Abs(Val(movAvg3.Text))
            ' Each period is capped at 120, which also caps how many extra leading bars are
            ' fetched below.
            If firstAvgPeriod > 120 Then firstAvgPeriod = 120
            If secondAvgPeriod > 120 Then secondAvgPeriod = 120
            If thirdAvgPeriod > 120 Then thirdAvgPeriod = 120
            '-----------------------------------------------------
            'IF THERE ARE PRIOR TRADING DAYS PLOTTED ON SCREEN PRIOR TO THE FIRST DATE IN THE ARRAY,
            'THEN REDEFINE THE NEG BAR COUNT TO REFLECT THE NUMBER OF PRIOR DATES FOR WHICH
            'DATA IS AVAILABLE.
            '------------------------------------------------------
            Dim longestAvgPeriod As Integer = Math.Max(0, Math.Max(firstAvgPeriod, Math.Max(secondAvgPeriod, thirdAvgPeriod)))
            ' Leading bars are borrowed only as far as data exists before the window. Example:
            ' startIndex 100 and a longest period of 50 give extraBars 50, startIndex 50 and len
            ' 101; startIndex 30 gives extraBars 30 and startIndex 0.
            Dim extraBars As Integer = Math.Min(startIndex, longestAvgPeriod)
            startIndex -= extraBars

            ' The second set of slices includes the extra bars; setData receives extraBars as the
            ' count of leading points that FinanceChart uses for calculation but does not plot.
            len = endIndex - startIndex + 1
            Dim ary2() As Double = ChartDirector.Chart.arraySlice(_highValues, startIndex, len)
            Dim ary3() As Double = ChartDirector.Chart.arraySlice(_highPrices, startIndex, len)
            Dim ary7() As Double = ChartDirector.Chart.arraySlice(_closeValues, startIndex, len)
            Dim ary8() As Double = ChartDirector.Chart.arraySlice(_closePrices, startIndex, len)
            Dim ary9() As Double = ChartDirector.Chart.arraySlice(_volumes, startIndex, len)
            '--------------------------------------------------
            'Set the data arrays to the FinanceChart object.
            '--------------------------------------------------
            m.setData(ChartDirector.Chart.arraySlice(_dates, startIndex, len), ary2, ary3, ary7, ary8, ary9, extraBars)
            '--------------------------------------------------
            'Configure the overall plot area parameters of the chart
            '--------------------------------------------------
            m.setPlotAreaStyle(&HFFFFF0, &HDDDDDD, &HDDDDDD, &HDDDDDD, &HDDDDDD)
            ' The left and right margins leave room for the y-axis labels, and the top and bottom
            ' margins leave room for the title text and the date axis.
            m.setMargins(40, 0, 45, 20)
            m.setPlotAreaBorder(0, 0)

            ' The title is placed 45 pixels left of the horizontal centre; only the checked radio
            ' button decides which text is shown, and if none is checked no title is added.
            If ThirdRadioButton.Checked = True Then
                m.addText(CInt(_chartWidth / 2 - 45), 15, StringTable.om(-339702985), StringTable.om(-339703022), (8), 255)
            ElseIf SecondRadioButton.Checked = True Then
                m.addText(CInt(_chartWidth / 2 - 45), 15, StringTable.om(-339702943) & cmbSector.Text, StringTable.om(-339703022), (8), 255)
            ElseIf FirstRadioButton.Checked = True Then
                m.addText(CInt(_chartWidth / 2 - 45), 15, StringTable.om(-339702943) & ReportName, StringTable.om(-339703022), (8), 255)
            End If


            '--------------------------------------------------
            'Add the sections for the various indicators based on the user selection from
            'the combo boxes.
            '--------------------------------------------------
            '--------------------------------------------------
            'Keep a variable to Store the height of the extra panel, if any.
            '--------------------------------------------------
            Dim indicatorHeight As Integer = 0

            Dim mainChart As ChartDirector.XYChart
            '------------------------------------------------
            'intIndicatorsForMainChart is the number of indicators to be shown
            'below the main chart.
            '-------------------------------------------------

            Dim mainChartHt As Integer
            Dim volBarHeight As Integer
            Dim blnMainChartPresent As Boolean = False
            Dim blnIndicatorsPresent As Boolean = False
            ' The count is 0 to 5 and drives both the early exit and the pane heights below.
            Dim intIndicatorsForMainChart As Integer = CountActiveIndicators()

            ' This mode always draws a close line with volume bars and returns early. Saved
            ' drawings are not loaded and _paneHeight stays 0.
            If optPV.Checked = True Then
                mainChartHt = _chartHeight - 20
                ' Volume bars take 40% of the main chart height. Example: _chartHeight 600 gives a
                ' main chart of 580 and volume bars of 232.
                volBarHeight = CInt(mainChartHt * 0.4)
                mainChart = m.addMainChart(mainChartHt)
                m.addCloseLine((&H40))
                m.addVolBars(volBarHeight, &H99FF99, &HFF9999, &HC0C0C0)

                mainChart.yAxis.addMark(_avgValue, 255, _avgValue)
                mainChart.yAxis.addMark(_minClose, 255, _minClose)

                '------------------------------------------------------
                'Assign the chart to the WinChartViewer
                '--------------------------------------------------
                chrtFin.Chart = m
                ' The tooltip format is built around FinanceChart's own date format so that hover
                ' text matches the axis dates.
                chrtFin.ImageMap = m.getHTMLImageMap("", "", StringTable.om(-339702922) & m.getToolTipDateFormat() & StringTable.om(-339702976))
                ' The main chart's y-axis minimum goes into _maxPrice and its maximum into
                ' _maxValue; the values are read after chrtFin.Chart is set.
                _maxPrice = mainChart.yAxis.getMinValue()
                _maxValue = mainChart.yAxis.getMaxValue()
                _mainChartHeight = mainChartHt
                Exit Sub
            Else
                ' With no price style selected and no indicators there is nothing to draw, so the
                ' old image is removed.
                If (EighthSelectorBox.SelectedIndex = 0) And (intIndicatorsForMainChart = 0) Then
                    chrtFin.Image = Nothing
                    Exit Sub
                End If
            End If

            ' A date array of one record or none cannot form a chart and is treated like the empty
            ' case.
            If _dates.Length <= 1 Then
                chrtFin.Image = Nothing
                Exit Sub
            End If

            '----------------------------------------------------
            'ADD MAIN CHART IF THERE ARE NO SUB-INDICATORS
            '----------------------------------------------------
            If (EighthSelectorBox.SelectedIndex > 0) And (intIndicatorsForMainChart = 0) Then
                ' A main chart with no indicators takes the full height minus 20 pixels for the
                ' date axis.
                mainChartHt = _chartHeight - 20
                mainChart = m.addMainChart(mainChartHt)
                blnMainChartPresent = True
                '----------------------------------------------------
                'ADD MAIN CHART ALONG WITH SUB-INDICATORS
                '----------------------------------------------------
            ElseIf (EighthSelectorBox.SelectedIndex > 0) And (intIndicatorsForMainChart > 0) Then

                ' A saved selection replaces the caller's chartype with _selectedPane, so the
                ' argument is ignored here.
                If _hasSavedSelection = True Then
                    chartype = _selectedPane
                End If

                ' chartype -1 shows all indicators, each sharing the lower half equally. Example:
                ' _chartHeight 600 gives a main chart of 300, then (600 - 320) / 4 indicators = 70
                ' each. _paneHeight keeps that per-indicator height.
                If chartype = -1 Then
                    mainChartHt = CInt(_chartHeight * 0.5)
                    indicatorHeight = CInt((_chartHeight - (mainChartHt + 20)) / intIndicatorsForMainChart)
                    _paneHeight = indicatorHeight
                ElseIf chartype = 0 Then
                    ' chartype 0 gives the main chart the full height; later no addIndicator
                    ' branch matches 0, so no indicator pane is added.
                    mainChartHt = _chartHeight - 20
                Else
                    ' Example for a single indicator: _chartHeight 600 gives a main chart of 300
                    ' and an indicator pane of 600 - 320 = 280.
                    mainChartHt = _chartHeight * 0.5
                    indicatorHeight = _chartHeight - (mainChartHt + 20)
                End If

                mainChart = m.addMainChart(mainChartHt)
                blnMainChartPresent = True
                blnIndicatorsPresent = True

                '----------------------------------------------------
                'ONLY SUB-INDICATORS, NO MAIN CHART
                '----------------------------------------------------
            ElseIf (EighthSelectorBox.SelectedIndex = 0) And (intIndicatorsForMainChart > 0) Then

                If _hasSavedSelection = True Then
                    chartype = _selectedPane
                End If

                If chartype = -1 Then
                    ' Without a main chart the indicators split the height less 20. Example: 600
                    ' with 4 active indicators gives 145 each.
                    indicatorHeight = CInt((_chartHeight - 20) / intIndicatorsForMainChart)
                    _paneHeight = indicatorHeight
                Else
                    ' Any chartype other than -1 gives one indicator the whole height less 20.
                    indicatorHeight = _chartHeight - 20
                End If
                blnIndicatorsPresent = True
            End If


            If blnMainChartPresent = True Then
                ' The three averages share one average type taken from SixthSelectorBox, and each
                ' uses its own period and colour; a period of 0 adds no line.
                If (firstAvgPeriod > 0) Then
                    addMovingAvg(SixthSelectorBox, m, firstAvgPeriod, &HB31416)
                End If

                If (secondAvgPeriod > 0) Then
                    addMovingAvg(SixthSelectorBox, m, secondAvgPeriod, &HF426A)
                End If

                If (thirdAvgPeriod > 0) Then
                    addMovingAvg(SixthSelectorBox, m, thirdAvgPeriod, &H28B331)
                End If

                ' In percentage mode both band values become 50000, so their two y-axis marks
                ' below are drawn at that value.
                If (chkPercent.Checked = True) Then
                    m.setPercentageAxis()
                    _bandLower = 50000
                    _bandUpper = 50000
                End If

                If (chkPara.Checked = True) Then
                    m.addParabolicSAR(0.02, 0.02, 0.2, 2, 5, &H8800, &H0)
                End If

                ' Index 0, and any index above 6, adds no price layer; indices 1 and 2 both give
                ' candlesticks.
                Select Case EighthSelectorBox.SelectedIndex
                    Case 1, 2
                        m.addCandleStick(&H33FF33, &HFF3333)
                    Case 3
                        m.addCloseLine(&H40)
                    Case 4
                        m.addMedianPrice((&H40))
                    Case 5
                        m.addTypicalPrice((&H40))
                    Case 6
                        m.addWeightedClose((&H40))
                End Select

                ' The bands use a fixed 20-period window; index 0 adds none.
                Select Case SeventhSelectorBox.SelectedIndex
                    Case 1
                        m.addBollingerBand(20, 2, &H9999FF, &HC06666FF)
                    Case 2
                        m.addDonchianChannel(20, (&H9999FF), &HC06666FF)
                    Case 3
                        m.addEnvelop(20, 0.1, (&H9999FF), &HC06666FF)
                End Select
                ' The volume bars always take 40% of mainChartHt, whichever layout was chosen
                ' above.
                volBarHeight = CInt(mainChartHt * 0.4)
                m.addVolBars(volBarHeight, &H99FF99, &HFF9999, &HC0C0C0)

                ' These marks are drawn at the values found from the sorted window slices, or at
                ' 50000 in percentage mode.
                mainChart.yAxis.addMark(_bandLower, 255, _bandLower)
                mainChart.yAxis.addMark(_bandUpper, 255, _bandUpper)

            End If


            If blnIndicatorsPresent = True Then
                ' chartype -1 adds all five indicator boxes at the shared height; 1 to 5 add only
                ' the matching box; 0 and any other value add none.
                If chartype = -1 Then
                    addIndicator(txtInd1, m, indicatorHeight)
                    addIndicator(txtInd2, m, indicatorHeight)
                    addIndicator(txtInd3, m, indicatorHeight)
                    addIndicator(txtInd4, m, indicatorHeight)
                    addIndicator(txtInd5, m, indicatorHeight)
                ElseIf chartype = 1 Then
                    addIndicator(txtInd1, m, indicatorHeight)
                ElseIf chartype = 2 Then
                    addIndicator(txtInd2, m, indicatorHeight)
                ElseIf chartype = 3 Then
                    addIndicator(txtInd3, m, indicatorHeight)
                ElseIf chartype = 4 Then
                    addIndicator(txtInd4, m, indicatorHeight)
                ElseIf chartype = 5 Then
                    addIndicator(txtInd5, m, indicatorHeight)
                End If
            End If
            ' The chart is assigned before the axis values are read, so the axis scale comes from
            ' the rendered chart.
            chrtFin.Chart = m

            ' These are zeroed so that a chart made only of indicators leaves no axis values from
            ' an earlier render.
            _maxPrice = 0
            _maxValue = 0

            If blnMainChartPresent = True Then
                _maxPrice = mainChart.yAxis.getMinValue()
                _maxValue = mainChart.yAxis.getMaxValue()
                _mainChartHeight = mainChartHt
            End If
            ' Saved drawings are loaded only after chrtFin holds the new chart, so they are placed
            ' on the current layout.
            LoadDrawings()

        Catch ex As Exception
            ' On failure the chart image is removed and the label is stretched across the chart
            ' width, with its text centred, to show the exception message.
            chrtFin.Image = Nothing
            TitleLabel.Visible = True
            TitleLabel.Left = chrtFin.Left
            TitleLabel.Width = _chartWidth
            TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
            TitleLabel.Text = StringTable.om(-339702954) & Database.Separator & Database.Separator & StringTable.om(-339703674) & ex.Message & StringTable.om(-339703674)
        End Try
    End Sub

    ''' <summary>
    ''' cmbAvgs.SelectedIndex picks the average type: 1 simple, 2 exponential, 3 triangular, 4
    ''' weighted; index 0 or any other index adds no line, even when avgPeriod is positive.
    ''' </summary>
    Protected Sub addMovingAvg(ByVal cmbAvgs As ComboBox, ByVal m As ChartDirector.FinanceChart, ByVal avgPeriod As Integer, ByVal color As Integer)
        '--------------------------------------------------
        'This is a utility to add a moving average line to the chart.
        '--------------------------------------------------
        Select Case (cmbAvgs.SelectedIndex)
            Case 1
                m.addSimpleMovingAvg(avgPeriod, color)
            Case 2
                m.addExpMovingAvg(avgPeriod, color)
            Case 3
                m.addTriMovingAvg(avgPeriod, color)
            Case 4
                m.addWeightedMovingAvg(avgPeriod, color)
        End Select
    End Sub

    ''' <summary>
    ''' A box counts as active when its text differs from one fixed string; each of the five boxes
    ''' adds at most 1, so the result is 0 to 5.
    ''' </summary>
    Private Function CountActiveIndicators() As Integer
        Dim intno_of_indicators As Integer
        If txtInd1.Text <> StringTable.om(-339720506) Then
            intno_of_indicators = intno_of_indicators + 1
        End If
        If txtInd2.Text <> StringTable.om(-339720506) Then
            intno_of_indicators = intno_of_indicators + 1
        End If
        If txtInd3.Text <> StringTable.om(-339720506) Then
            intno_of_indicators = intno_of_indicators + 1
        End If
        If txtInd4.Text <> StringTable.om(-339720506) Then
            intno_of_indicators = intno_of_indicators + 1
        End If
        If txtInd5.Text <> StringTable.om(-339720506) Then
            intno_of_indicators = intno_of_indicators + 1
        End If
        Return intno_of_indicators
    End Function

    '------------------------------------------------------
    'The indicator's text holds its periods formatted as firstPeriod,secondPeriod,thirdPeriod.
    'The subroutine extracts them into mintfirstperiod, mintsecondperiod and mintthirdperiod.
    '------------------------------------------------------
    Protected Sub addIndicator(ByVal txtInd As Object, ByVal m As ChartDirector.FinanceChart, ByVal height As Integer)

        ' The indicator number is taken from the box text by Database.getdBlock and converted with
        ' CInt; the period list comes from a second getdBlock call with other arguments.
        Dim intIndicatorCase As Integer = CInt(Database.getdBlock(txtInd.Text, 0, String.Empty, StringTable.om(-339736231), String.Empty, False, False, False))
        Dim mintfirstperiod, mintsecondperiod, mintthirdperiod As Integer
        Dim mStringOfnumeric As String
        mStringOfnumeric = Database.getdBlock(txtInd.Text, 0, StringTable.om(-339719524), StringTable.om(-339726005), String.Empty, False, False, False)

        Dim strNumericArray() As String
        ' If the text has fewer than three comma-separated parts, or a part is not numeric, the
        ' exception is swallowed; the periods not yet assigned stay 0. Example: "14" sets the
        ' first period to 14 and leaves the other two at 0.
        Try
            strNumericArray = mStringOfnumeric.Split(","c)
            mintfirstperiod = strNumericArray(0)
            mintsecondperiod = strNumericArray(1)
            mintthirdperiod = strNumericArray(2)
        Catch ex As Exception
        End Try

        '----------------------------
        'Determine which indicator case is selected
        '--------------------------
        Select Case intIndicatorCase
            ' Indicator numbers 1 to 33 each add one pane at the given height; any other number
            ' adds nothing. Some indicators use one, two or three of the parsed periods, and the
            ' rest use none.
            Case 1 : m.addAccDist(height, &HFF)
            Case 2 : m.addAroonOsc(height, mintfirstperiod, &HFF)
            Case 3 : m.addAroon(height, mintfirstperiod, &H339933, &H333399)
            Case 4 : m.addADX(height, mintfirstperiod, &H8000, &H800000, &H80)
            Case 5 : m.addATR(height, mintfirstperiod, &H808080, &HFF)
            Case 6 : m.addBollingerWidth(height, mintfirstperiod, mintsecondperiod, &HFF)
            Case 7 : m.addChaikinMoneyFlow(height, mintfirstperiod, &H8000)
            Case 8 : m.addChaikinOscillator(height, &HFF)
            Case 9 : m.addChaikinVolatility(height, mintfirstperiod, mintsecondperiod, &HFF)
            Case 10 : m.addCLV(height, &HFF)
            Case 11 : m.addCCI(height, mintfirstperiod, &H800080, 100, &HFF6666, &H6666FF)
            Case 12 : m.addDPO(height, mintfirstperiod, &HFF)
            Case 13 : m.addDonchianWidth(height, mintfirstperiod, &HFF)
            Case 14 : m.addEaseOfMovement(height, mintfirstperiod, &H6060, &H606000)
            Case 15 : m.addFastStochastic(height, mintfirstperiod, mintsecondperiod, &H6060, &H606000)
            Case 16 : m.addMACD(height, mintfirstperiod, mintsecondperiod, mintthirdperiod, &HFF, &HFF00FF, &H8000)
            Case 17 : m.addMassIndex(height, &H800080, &HFF6666, &H6666FF)
            Case 18 : m.addMomentum(height, mintfirstperiod, &HFF)
            Case 19 : m.addMFI(height, mintfirstperiod, &H800080, 30, &HFF6666, &H6666FF)
            Case 20 : m.addNVI(height, mintfirstperiod, &HFF, &H883333)
            Case 21 : m.addOBV(height, &HFF)
            Case 22 : m.addPerformance(height, &HFF)
            Case 23 : m.addPPO(height, mintfirstperiod, mintsecondperiod, mintthirdperiod, &HFF, &HFF00FF, &H8000)
            Case 24 : m.addPVO(height, mintfirstperiod, mintsecondperiod, mintthirdperiod, &HFF, &HFF00FF, &H8000)
            Case 25 : m.addPVI(height, mintfirstperiod, &HFF, &H883333)
            Case 26 : m.addPVT(height, &HFF)
            Case 27 : m.addROC(height, mintfirstperiod, &HFF)
            Case 28 : m.addRSI(height, mintfirstperiod, &H800080, 20, &HFF6666, &H6666FF)
            Case 29 : m.addSlowStochastic(height, mintfirstperiod, mintsecondperiod, &H6060, &H606000)
            Case 30 : m.addStochRSI(height, mintfirstperiod, &H800080, 30, &HFF6666, &H6666FF)
            Case 31 : m.addTRIX(height, mintfirstperiod, &HFF)
            Case 32 : m.addUltimateOscillator(height, mintfirstperiod, mintsecondperiod, mintthirdperiod, &H800080, 20, &HFF6666, &H6666FF)
            Case 33 : m.addWilliamR(height, mintfirstperiod, &H800080, 30, &HFF6666, &H6666FF)
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds the overlay for each render: it clears the old shapes and labels, recreates the
    ''' crosshair, the two endpoint dots and a hidden tooltip label, then turns each saved drawing
    ''' row into a line shape with its mouse and key handlers.
    ''' </summary>
    Private Sub LoadDrawings()
        ' Both clears are needed because shapes live in ShapeHolder while labels are child
        ' controls of chrtFin; leaving either would stack copies on every redraw.
        ShapeHolder.Shapes.Clear()
        '---------------------------------------------------
        'REMOVE ALL VARIABLE LABELS FROM CONTAINER BEFORE NEW ONES ARRIVE FROM THE DATABASE.
        '-----------------------------------------------------------------------------------
        chrtFin.Controls.Clear()

        ' ShapeHolder is reparented to chrtFin so that shape coordinates are relative to the chart
        ' control.
        ShapeHolder.Parent = chrtFin

        ' The crosshair lines and the dots are created fresh because the Clear above removed the
        ' earlier ones from ShapeHolder; the dots start hidden.
        _crosshairHorizontal = New LineShape(ShapeHolder)
        _crosshairVertical = New LineShape(ShapeHolder)
        _startDot = New OvalShape(ShapeHolder)
        _endDot = New OvalShape(ShapeHolder)
        _startDot.FillColor = Color.Red
        _startDot.FillStyle = FillStyle.Solid
        _startDot.Height = 5
        _startDot.Width = 5
        _endDot.FillColor = Color.Red
        _endDot.FillStyle = FillStyle.Solid
        _endDot.Height = 5
        _endDot.Width = 5
        _startDot.Visible = False
        _endDot.Visible = False
        _crosshairHorizontal.BorderWidth = 1
        _crosshairVertical.BorderWidth = 1
        _crosshairHorizontal.BorderColor = Color.SlateBlue
        _crosshairVertical.BorderColor = Color.SlateBlue

        ' The tooltip label is found later by the name set here; it starts hidden at a fixed 120
        ' by 33 size.
        Dim tooltipLabel = New System.Windows.Forms.Label

        With tooltipLabel
            .Visible = False
            .Name = StringTable.om(-339703653)
            .AutoSize = False
            .Size = New System.Drawing.Size(120, 33)
            .BackColor = Color.LightYellow
            .ForeColor = Color.Blue
            .BorderStyle = BorderStyle.FixedSingle
            .Font = New System.Drawing.Font(StringTable.om(-339735501), 8, System.Drawing.FontStyle.Regular)
        End With

        Me.chrtFin.Controls.Add(tooltipLabel)

        Dim adapter As OleDbDataAdapter
        Dim dt As DataTable

        ' Drawings are grouped under one fixed name when ThirdRadioButton is checked and under
        ' ReportName otherwise.
        _drawingGroup = CStr(IIf(ThirdRadioButton.Checked = True, StringTable.om(-339704655), ReportName))
        ' Single quotes in the group name are doubled so that the name stays inside the SQL string
        ' literal.
        adapter = New OleDbDataAdapter(StringTable.om(-339703575) & Replace(_drawingGroup, "'", "''") & StringTable.om(-339734307), Database.Connection)
        dt = New DataTable
        dt.Rows.Clear()
        adapter.Fill(dt)
        Dim x1, y1, x2, y2 As Integer
        Dim lnLine1 As LineShape
        ' With no saved rows the loop is skipped, but markers may still be drawn below.
        If dt.Rows.Count <> 0 Then
            For Each dr As DataRow In dt.Rows
                ' Database.CurrentRow is shared state, and each field below is read through it for
                ' the row being processed.
                Database.CurrentRow = dr

                '--------------------------------------------------------
                'CONVERT Ys TO CHARTING CO-ORDINATES AND XS TO WINFORM COORDINATES
                '--------------------------------------------------------
                y1 = ValueToRowIndex(Val(Database.CurrentRow(StringTable.om(-339703593))))
                y2 = ValueToRowIndex(Val(Database.CurrentRow(StringTable.om(-339703588))))
                x1 = GetChartXCoordinate(CInt(Val(Database.CurrentRow(StringTable.om(-339703767)))))
                x2 = GetChartXCoordinate(CInt(Val(Database.CurrentRow(StringTable.om(-339703754)))))

                ' A line whose start or end x falls below 10 pixels is skipped with no shape
                ' created, which drops drawings whose points map to the left edge or before it.
                If x1 < 10 OrElse x2 < 10 Then GoTo nextline
                lnLine1 = New LineShape(ShapeHolder)
                lnLine1.Name = Database.CurrentRow(StringTable.om(-339703805))
                lnLine1.Cursor = System.Windows.Forms.Cursors.SizeAll
                lnLine1.BorderWidth = 1
                lnLine1.BorderColor = Color.Blue
                If Database.CurrentRow(StringTable.om(-339703800)) = StringTable.om(-339712352) Then lnLine1.BorderColor = Color.Violet
                lnLine1.StartPoint = New Point(x1, y1)
                lnLine1.EndPoint = New Point(x2, y2)
                AddHandler lnLine1.KeyDown, AddressOf OnShapeKeyDown
                AddHandler lnLine1.MouseDown, AddressOf ShowLineHandles
                AddHandler lnLine1.MouseEnter, AddressOf ShowLineTooltip
                AddHandler lnLine1.MouseLeave, AddressOf EnableCanvas
                ' The newest line is kept in _baseLine, and its endpoints are passed to the helper
                ' matching the row's type field; rows of other types keep only the plain line.
                _baseLine = lnLine1

                If Database.CurrentRow(StringTable.om(-339703800)) = StringTable.om(-339703786) Then
                    CreateGuideLines()
                    DrawFibonacciLevels(_baseLine.StartPoint, _baseLine.EndPoint)
                ElseIf Database.CurrentRow(StringTable.om(-339703800)) = StringTable.om(-339712352) Then
                    CreateHighlightLines()
                    MoveParallelLines(_baseLine.StartPoint, _baseLine.EndPoint)
                ElseIf Database.CurrentRow(StringTable.om(-339703800)) = StringTable.om(-339703712) Then
                    CreateMeasurementOverlay()
                    DrawRetracement(_baseLine.StartPoint, _baseLine.EndPoint)
                ElseIf Database.CurrentRow(StringTable.om(-339703800)) = StringTable.om(-339703699) Then
                    CreateLevelLines()
                    PlaceLevelLines(_baseLine.StartPoint)
                    chrtFin.Refresh()
                End If

nextline:
            Next dr

            adapter.Dispose()
            dt.Dispose()
        End If

        ' Markers are drawn after all saved lines, and only when the details box is checked.
        If GetShowDetailsCheckBox.Checked = True Then DrawMarkers()

    End Sub

    ''' <summary>
    ''' In grid mode the secondary grid goes to a print preview with title, subtitle and page
    ''' numbers; otherwise the current chart image is stamped with text and saved as a PNG on the
    ''' desktop.
    ''' </summary>
    Private Sub OnPrintClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim mprintdocument As DataGridPrinter

        If FourthRadioButton.Checked = True Then
            mprintdocument = New DataGridPrinter(SecondaryGrid)
            With mprintdocument
                .SetTitleColor(Color.Red)
                .SetTitleFont(New System.Drawing.Font(StringTable.om(-339721907), 12, FontStyle.Bold, GraphicsUnit.Point))
                .UseProportionalColumns()
                .SetTitle(StringTable.om(-339703688) & ReportName)
                .SetSubtitle(StringTable.om(-339703732))
                .SetPageNumbers(True)
                .Print(System.Drawing.Printing.PrintAction.PrintToPreview)
            End With
        Else
            ' With no chart image there is nothing to save, so the handler returns.
            If chrtFin.Image Is Nothing Then Exit Sub
            ' Drawing happens on a clone so that the image shown in chrtFin is not changed.
            Dim myImage As Image = chrtFin.Image.Clone()
            Dim g As Graphics = Graphics.FromImage(myImage)
            Dim aFont As New System.Drawing.Font(StringTable.om(-339721907), 14, System.Drawing.FontStyle.Bold)
            Dim aBrush As New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(64, &HC0, &HFF, &HFF))
            ' The brush colour is replaced before drawing, so the text is drawn in black at alpha
            ' 128.
            aBrush.Color = Color.FromArgb(128, &H0, &H0, &H0)
            g.DrawString(StringTable.om(-339703367), aFont, aBrush, 40, 15)

            ' The file name combines the desktop path, two fixed pieces and ReportName, so saving
            ' the same report again writes to the same path.
            myImage.Save(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringTable.om(-339703394) & ReportName & StringTable.om(-339703322), System.Drawing.Imaging.ImageFormat.Png)
            MsgBox(StringTable.om(-339703307) & ReportName & StringTable.om(-339703322))
        End If
    End Sub

    ''' <summary>
    ''' Both buttons clear the text filter and reset the shared selectors; only ThirdButton also
    ''' resets the price range and three more selectors. Both end by clicking SecondButton.
    ''' </summary>
    Private Sub OnResetClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ThirdButton.Click, btnClear.Click

        ' _suppressEvents is True only while the filter text and row filter are cleared, and it is
        ' False again before any selector is reset.
        _suppressEvents = True
        _isGridReady = False
        FourthInputBox.Text = String.Empty

        _dataTable.DefaultView.RowFilter = String.Empty
        _suppressEvents = False
        cmbFav.SelectedIndex = 0
        NinthSelectorBox.SelectedIndex = 0
        GetFilterComboBox.SelectedIndex = 0
        ThirteenthSelectorBox.SelectedIndex = 0
        TenthSelectorBox.SelectedIndex = 0
        EleventhSelectorBox.SelectedIndex = 0
        TwelfthSelectorBox.SelectedIndex = 0

        ' The price bounds are reset to 0 and 30000; the numbers are turned into text when they
        ' are assigned.
        If sender Is ThirdButton Then
            txtPrice1.Text = 0
            txtPrice2.Text = 30000
            FirstSelectorBox.SelectedIndex = 0
            SecondSelectorBox.SelectedIndex = 0
            FourthSelectorBox.SelectedIndex = 0
        End If
        ' Clicking SecondButton from code runs its handler after all the controls have been reset.
        SecondButton.PerformClick()
    End Sub

    Private Sub OnCloseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Unchecking moves Panel2 to x = -600, out of the visible area; checking does nothing here.
    ''' </summary>
    Private Sub HidePanelUnlessChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles openCheck.Click
        If openCheck.Checked = True Then

        Else
            Panel2.Left = -600
        End If
    End Sub

#End Region


End Class
