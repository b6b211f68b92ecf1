' Loads price rows for the selected symbol, group or sector from the daily or intraday connection
' and turns them into the chart's date and value arrays, then fits the ChartDirector viewer's view
' port to them. The daily data can be converted into smoothed candles; intraday rows are merged
' into bars of a chosen size; either result can be rolled up into weeks. getDailyData is the hub:
' the GUI handlers call it or RenderChart according to radio buttons and selectors. These handlers
' share _suppressEvents so that batch changes to the controls do not each trigger a reload. The
' scroll bar and the view port update each other through _isDrawing and the viewer's
' IsInViewPortChangedEvent flag.
#Region " References "
Imports System.Data.OleDb
Imports ChartDirector
#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Daily Data Retrieval "

    ' index of the report currently shown

    ' first date to be shown in the view port

    ' name of the report currently shown

    ' indicator to let program know that inputs are currently being loaded

    ' Data series arrays

    ' y limit of the main chart for mouse tracking

    ' flag indicating that smoothed candles have been built

    ' has the view port been set up yet?

    Protected Sub getDailyData()

        ' Builds the query from the daily/intraday and symbol/group/sector options and fills
        ' subset. It then copies columns 0 to 5 into the shared arrays and resets the view port.
        ' Callers rely on it to rebuild everything from the database, including the weekly roll-up
        ' and smoothing.
        Dim mySelectSQL As String = String.Empty

        ' The default text is used only in the single-symbol daily query; the adjust option swaps
        ' in another fragment, and OnRefreshRequested reloads when that option changes.
        Dim lastQuoteSelect As String = StringTable.GetText(-339737379)

        If adjustOption.Checked Then
            lastQuoteSelect = StringTable.GetText(-339737390)
        End If

        Dim subset As DBTable
        If eodOption.Checked Then

            '-------------------------------------
            ' Retrieve chart data from symbol table
            '-------------------------------------
            If scripOption.Checked Then
                FirstTabPage.Text = ReportName
                ' Doubling single quotes keeps a name such as O'Neil a valid SQL literal
                ' ('O''Neil') inside the concatenated query.
                mySelectSQL = StringTable.GetText(-339704710) & lastQuoteSelect & StringTable.GetText(-339737497) & Replace(ReportName, "'", "''") & StringTable.GetText(-339737477)
            ElseIf ThirdRadioButton.Checked Then
                FirstTabPage.Text = "groupQuotes"
                mySelectSQL = StringTable.GetText(-339704402)
            ElseIf SecondRadioButton.Checked Then
                ' The looked-up text only sets the tab caption, with two specific values swapped
                ' for other captions; the query itself uses cmbSector.Text.
                Dim mySymbolScan As String = Database.getdBlock(cmbSector.Text, 0, String.Empty, StringTable.GetText(-339738100), String.Empty, False, False, True)
                Select Case mySymbolScan
                    Case StringTable.GetText(-339704373)
                        mySymbolScan = StringTable.GetText(-339704541)
                    Case StringTable.GetText(-339704531)
                        mySymbolScan = StringTable.GetText(-339704515)
                End Select
                FirstTabPage.Text = mySymbolScan
                'Generate SQL String 
                mySelectSQL = StringTable.GetText(-339704566) & Replace(cmbSector.Text, "'", "''") & StringTable.GetText(-339703102)
            End If

            ' Selector index 2 builds smoothed candles in memory instead of charting the raw rows.
            If EighthSelectorBox.SelectedIndex = 2 Then
                ' build smoothed candles from the loaded rows
                Dim mysubset As New DataTable
                Dim subset2 As New DataTable

                ' Any failure, including an empty result where Rows(0) does not exist, lands in
                ' the Catch. There _isAscending is cleared, and whatever rows were built so far
                ' are still charted.
                Try
                    Dim adapter As New OleDbDataAdapter(mySelectSQL, Database.Connection)
                    adapter.Fill(subset2)
                    ' Clone copies only the column layout, so the smoothed table starts empty with
                    ' the same six columns.
                    mysubset = subset2.Clone
                    Dim lastRow As Integer = subset2.Rows.Count - 1
                    Dim r As Integer
                    Dim prevRow As DataRow
                    Dim rawRow As DataRow
                    Dim newRow As DataRow

                    rawRow = subset2.Rows(0)
                    newRow = mysubset.NewRow
                    newRow.Item(0) = rawRow.Item(0)
                    newRow.Item(1) = rawRow.Item(1)
                    newRow.Item(2) = rawRow.Item(2)
                    ' The first row has no predecessor, so its column 3 is the mean of its own
                    ' columns 3 and 4. For example, 9 and 11 give 10.
                    newRow.Item(3) = (rawRow.Item(3) + rawRow.Item(4)) / 2
                    ' Column 4 is the mean of the raw columns 1 to 4. For example, 12, 8, 9 and 11
                    ' give 40/4 = 10.
                    newRow.Item(4) = (rawRow.Item(1) + rawRow.Item(2) + rawRow.Item(3) + rawRow.Item(4)) / 4
                    newRow.Item(5) = rawRow.Item(5)
                    mysubset.Rows.Add(newRow)

                    For r = 1 To lastRow
                        rawRow = subset2.Rows(r)
                        prevRow = mysubset.Rows(r - 1)
                        newRow = mysubset.NewRow
                        newRow.Item(0) = rawRow.Item(0)
                        newRow.Item(5) = rawRow.Item(5)
                        ' Each smoothed row's column 3 is taken from the previous smoothed row
                        ' (prevRow), so rows must be built strictly in order. For example, a previous
                        ' row with 10 and 12 in columns 3 and 4 gives 11.
                        newRow.Item(3) = (prevRow.Item(3) + prevRow.Item(4)) / 2
                        newRow.Item(4) = (rawRow.Item(1) + rawRow.Item(2) + rawRow.Item(3) + rawRow.Item(4)) / 4
                        ' Column 1 is widened to include the new columns 3 and 4. With a raw value
                        ' of 12 and new values of 11 and 10 it stays 12; with new values of 13 and
                        ' 10 it becomes 13.
                        newRow.Item(1) = Math.Max(rawRow.Item(1), Math.Max(newRow.Item(3), newRow.Item(4)))
                        ' The mirror of the previous line: column 2 is the smallest of raw column
                        ' 2 and the new columns 3 and 4.
                        newRow.Item(2) = Math.Min(rawRow.Item(2), Math.Min(newRow.Item(3), newRow.Item(4)))
                        mysubset.Rows.Add(newRow)
                    Next r
                    ' _isAscending is set only after a complete smoothed build. The settings
                    ' handlers use it to force a reload that replaces the smoothed rows with raw
                    ' ones.
                    _isAscending = True
                Catch ex As Exception
                    _isAscending = False
                End Try
                subset = New DBTable(mysubset)
            Else

                ' The raw path clears the flag, so the handlers know no smoothed data is loaded.
                _isAscending = False

                Dim da As New OleDbDataAdapter(mySelectSQL, Database.Connection)
                Dim tb1 As New DataTable
                da.Fill(tb1)
                subset = New DBTable(tb1)
                da.Dispose()
                tb1.Dispose()
            End If
        End If

        If intraOption.Checked Then

            Dim da5 As OleDbDataAdapter = Nothing
            If scripOption.Checked Then
                FirstTabPage.Text = ReportName
                ' The intraday queries run on SecondConnection, not the connection used by the
                ' daily queries.
                da5 = New OleDbDataAdapter(StringTable.GetText(-339703083) & Replace(ReportName, "'", "''") & StringTable.GetText(-339737477), Database.SecondConnection)
            ElseIf ThirdRadioButton.Checked Then
                FirstTabPage.Text = "groupQuotes"
                da5 = New OleDbDataAdapter(StringTable.GetText(-339703272), Database.SecondConnection)
            End If

            Dim subset2 As New DataTable
            da5.Fill(subset2)
            Dim mySubsets As New DataTable
            mySubsets = subset2.Clone()
            Dim rmax As Integer = subset2.Rows.Count - 1

            ' number of rows to combine into one bar
            Dim barSize As Integer = CInt(Val(tickBox.Text.Substring(0, 2).Trim))
            Dim i As Integer
            Dim j As Integer
            Dim tClose As Double
            ' Rows i to i+barSize-1 form one bar. With barSize 5 the groups are rows 0-4, 5-9, and so
            ' on.
            For i = 0 To rmax Step barSize
                Try
                    ' Database.CurrentRow acts as a shared cursor for the row being read; the loop
                    ' moves it on every row.
                    Database.CurrentRow = subset2.Rows(i)
                    Dim trow As DataRow = mySubsets.NewRow

                    trow(StringTable.GetText(-339702858)) = Database.CurrentRow(StringTable.GetText(-339737302))

                    ' High, low and close all start from the same column of the first row in the
                    ' group, so a one-row bar has equal high, low and close.
                    Dim tHigh As Double = CDbl(Database.CurrentRow(StringTable.GetText(-339737302)))
                    Dim tLow As Double = CDbl(Database.CurrentRow(StringTable.GetText(-339737302)))
                    tClose = CDbl(Database.CurrentRow(StringTable.GetText(-339737302)))
                    trow(StringTable.GetText(-339737147)) = Database.CurrentRow(StringTable.GetText(-339737147))
                    Dim tVolume As Integer = CInt(Database.CurrentRow(StringTable.GetText(-339737289)))

                    Dim firstIndex As Integer = i + 1

                    Dim lastIndex As Integer = i + (barSize - 1)

                    ' When the last group is short, Rows(j) throws past the end, and this inner
                    ' Catch keeps the values gathered so far. With 23 rows and barSize 5, the last
                    ' bar merges rows 20 to 22 and is still added.
                    Try
                        For j = firstIndex To lastIndex
                            Database.CurrentRow = subset2.Rows(j)
                            tHigh = Math.Max(tHigh, CDbl(Database.CurrentRow(StringTable.GetText(-339737302))))
                            tLow = Math.Min(tLow, CDbl(Database.CurrentRow(StringTable.GetText(-339737302))))
                            ' Volume is summed over the group, while the close and column
                            ' -339737147 take the values of the last row reached.
                            tVolume += Database.CurrentRow(StringTable.GetText(-339737289))
                            tClose = CDbl(Database.CurrentRow(StringTable.GetText(-339737302)))
                            trow(StringTable.GetText(-339737147)) = Database.CurrentRow(StringTable.GetText(-339737147))
                        Next j
                    Catch ex As Exception

                    End Try

                    trow(StringTable.GetText(-339712582)) = tHigh
                    trow(StringTable.GetText(-339712617)) = tLow
                    trow(StringTable.GetText(-339737289)) = tVolume
                    trow(StringTable.GetText(-339737302)) = tClose

                    mySubsets.Rows.Add(trow)
                    ' if an error occurs go away and start with the new lines in the loop
                Catch ex As Exception
                End Try
            Next i

            subset = New DBTable(mySubsets)
        End If

        '-------------------------------
        ' Update all display arrays with data
        '-------------------------------
        _dates = subset.getColAsDateTime(0)
        ' The arrays take columns 1 to 5 by position. The smoothed and the intraday tables must
        ' therefore keep column 0 as the date, followed by these five in this order.
        _highValues = subset.getCol(1)
        _highPrices = subset.getCol(2)
        _closeValues = subset.getCol(3)
        _closePrices = subset.getCol(4)
        _volumes = subset.getCol(5)

        ' The count is taken before padding, so it counts only real rows.
        Dim dataSize As Long = _dates.Length

        ' With no rows the chart image is cleared and the view port is left as it was.
        If dataSize = 0 Then
            chrtFin.Image = Nothing
            Exit Sub
        End If

        ' add some extra slots to the data arrays after the last date
        ReDim Preserve _dates(dataSize + 3)
        Dim lastDate As DateTime = _dates(dataSize - 1)
        _dates(dataSize) = lastDate.AddDays(1)
        _dates(dataSize + 1) = lastDate.AddDays(2)
        _dates(dataSize + 2) = lastDate.AddDays(3)
        _dates(dataSize + 3) = lastDate.AddDays(4)

        ' The weekly roll-up runs after the padding, so the four extra dates are grouped with the
        ' real ones.
        If MainCheckBox.Checked Then

            convertDailyToWeeklyData()

        End If

        ' Checked after the roll-up, because grouping into weeks can shrink the array.
        If _dates.Length < 2 Then

            ' Use no data to draw chart
            chrtFin.Image = Nothing

        Else

            Call ResetViewPort()

        End If
    End Sub

    Private Sub ResetViewPort()
        ' The full x range is the index range of _dates, including the padded slots.
        chrtFin.setFullRange("x", 0, CDbl(_dates.Length - 1))
        ' Limits zooming so that about 30 points stay visible: with 300 dates the narrowest view
        ' port is 30/300 = 0.1 of the full range.
        chrtFin.ZoomInWidthLimit = 30 / _dates.Length


        ' Finds the first date on or after _startDate. FindIndex returns -1 when no date
        ' qualifies.
        Dim scrollPos As Double = Array.FindIndex(_dates, AddressOf IsOnOrAfterStart)

        Dim newViewPortWidth As Double = _dates.Length - 1


        ' Zero happens only with a single slot, where there is no width to show.
        If newViewPortWidth = 0 Then
            Exit Sub
        End If

        ' scroll to make the range visible
        Dim newViewPortLeft As Double = chrtFin.getViewPortAtValue("x", scrollPos)
        Dim newViewPortRight As Double = chrtFin.getViewPortAtValue("x", newViewPortWidth)
        newViewPortWidth = newViewPortRight - newViewPortLeft

        chrtFin.ViewPortLeft = newViewPortLeft
        chrtFin.ViewPortWidth = newViewPortWidth
        ' _isDrawing lets OnScrollBarScroll act from now on. updateViewPort then raises
        ' ViewPortChanged, which redraws through RenderChart and syncs the scroll bar.
        _isDrawing = True
        chrtFin.updateViewPort(True, True)
    End Sub

    Private Function IsOnOrAfterStart(ByVal d As DateTime) As Boolean
        ' DateSerial drops the time of day, so intraday rows stamped on the start date still count
        ' as on or after it.
        Dim a As Date = DateSerial(d.Year, d.Month, d.Day)
        Return (a >= _startDate)
    End Function

    ''' <summary>
    ''' Groups the current arrays by the week each date starts in, through aggregateData.
    ''' </summary>
    Protected Sub convertDailyToWeeklyData()
        'Define data aggregation operator

        aggregateData(New ArrayMath(_dates).selectStartOfWeek())
    End Sub

    ''' <summary>
    ''' Replaces every shared array with one value per group. Each series is reduced by its own
    ''' rule: first, max, min, first, last or sum. All arrays must be indexed the same way as the
    ''' dates the aggregator was built from.
    ''' </summary>
    Protected Sub aggregateData(ByVal aggregator As ArrayMath)
        ' Aggregate the data  

        _dates = Chart.NTime(aggregator.aggregate(Chart.CTime(_dates), Chart.AggregateFirst))
        _highValues = aggregator.aggregate(_highValues, Chart.AggregateMax)
        _highPrices = aggregator.aggregate(_highPrices, Chart.AggregateMin)
        _closeValues = aggregator.aggregate(_closeValues, Chart.AggregateFirst)
        _closePrices = aggregator.aggregate(_closePrices, Chart.AggregateLast)
        _volumes = aggregator.aggregate(_volumes, Chart.AggregateSum)
    End Sub

#End Region

#Region " GUI Changes "

    Private Sub OnModeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SecondButton.Click, FifthSelectorBox.SelectedIndexChanged

        ' While a batch of controls is being set, no reload or analysis runs.
        If _suppressEvents Then

            Exit Sub

        End If

        DoAnalysis()

        ' Only the sector and group modes reload here; other modes keep the data already loaded.
        If SecondRadioButton.Checked Or ThirdRadioButton.Checked Then

            getDailyData()

        End If

        If MainTabs.SelectedIndex = 2 Then

            ' Tab index 2 hosts the report view, which is refreshed with the current report.
            wb1Control.ShowReport(ReportName, ReportIndex)

        End If


    End Sub

    ''' <summary>
    ''' Restores the indicator settings stored under the selected report name, or fills defaults
    ''' when none are stored. It then redraws or reloads.
    ''' </summary>
    Private Sub RestoreSettings(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NinthSelectorBox.SelectedIndexChanged

        ' saved settings of the report
        Dim savedSettings As String = Database.ReadSetting(NinthSelectorBox.Text, String.Empty)

        ' With nothing saved, fixed defaults are set. Setting the selector indexes also fires
        ' OnSettingsChanged unless _suppressEvents is set.
        If savedSettings = String.Empty Then

            Try

                EighthSelectorBox.SelectedIndex = 1
                SeventhSelectorBox.SelectedIndex = 1
                SixthSelectorBox.SelectedIndex = 3

                SixthInputBox.Text = "10"
                FifthInputBox.Text = "25"
                movAvg3.Text = "40"

                txtInd1.Text = StringTable.GetText(-339720969)
                txtInd2.Text = StringTable.GetText(-339720840)
                txtInd3.Text = StringTable.GetText(-339720951)
                txtInd4.Text = StringTable.GetText(-339702908)
                txtInd5.Text = StringTable.GetText(-339720506)

            Catch ex As Exception


            End Try

        Else

            ' The 11 parts are read by position, in the order OnSettingsChanged writes them. A
            ' shorter saved string throws at the first missing part, and the Catch leaves the
            ' remaining controls unchanged.
            Dim parts() As String = savedSettings.Split("|"c)

            Try

                EighthSelectorBox.SelectedIndex = CInt(parts(0))
                SeventhSelectorBox.SelectedIndex = CInt(parts(1))
                SixthSelectorBox.SelectedIndex = CInt(parts(2))
                SixthInputBox.Text = parts(3)
                FifthInputBox.Text = parts(4)
                movAvg3.Text = parts(5)
                txtInd1.Text = parts(6)
                txtInd2.Text = parts(7)
                txtInd3.Text = parts(8)
                txtInd4.Text = parts(9)
                txtInd5.Text = parts(10)

            Catch ex As Exception


            End Try

        End If

        If _suppressEvents Then
            Exit Sub
        End If

        If FourthRadioButton.Checked Then
            Exit Sub
        End If

        ' One selector entry always forces a reload. Otherwise a reload is needed only to drop
        ' smoothed rows; in every other case a redraw of the loaded arrays is enough.
        If EighthSelectorBox.Text = StringTable.GetText(-339708670) Then
            getDailyData()
        ElseIf _isAscending Then
            _isAscending = False
            getDailyData()
        Else
            RenderChart(-1)
        End If

        ApplyColorScheme()

    End Sub

    ''' <summary>
    ''' Reacts to the show button, the weekly box, the three selectors and two check boxes. In grid
    ''' view it does nothing.
    ''' </summary>
    Private Sub OnSettingsChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click, MainCheckBox.CheckedChanged, EighthSelectorBox.SelectedIndexChanged, SeventhSelectorBox.SelectedIndexChanged, SixthSelectorBox.SelectedIndexChanged, chkPercent.CheckedChanged, chkPara.CheckedChanged
        If _suppressEvents Then
            Exit Sub
        End If

        If FourthRadioButton.Checked Then
            Exit Sub
        End If

        ' Only btnShow saves. The 11 values are joined in the order RestoreSettings splits them.
        If sender Is btnShow Then
            Dim settings As String = CStr(EighthSelectorBox.SelectedIndex) & StringTable.GetText(-339718697) &
                CStr(SeventhSelectorBox.SelectedIndex) & StringTable.GetText(-339718697) &
                CStr(SixthSelectorBox.SelectedIndex) & StringTable.GetText(-339718697) &
                SixthInputBox.Text & StringTable.GetText(-339718697) &
                FifthInputBox.Text & StringTable.GetText(-339718697) &
                movAvg3.Text & StringTable.GetText(-339718697) &
                txtInd1.Text & StringTable.GetText(-339718697) &
                txtInd2.Text & StringTable.GetText(-339718697) &
                txtInd3.Text & StringTable.GetText(-339718697) &
                txtInd4.Text & StringTable.GetText(-339718697) &
                txtInd5.Text
            Database.SaveSetting(NinthSelectorBox.Text, settings)
        End If

        ' A new save or a switch to or from weeks clears the stored selection and the selected
        ' pane.
        If sender Is btnShow Or sender Is MainCheckBox Then
            _hasSavedSelection = False
            _selectedPane = -1
        End If

        ' The weekly box always reloads, because the weekly roll-up happens inside getDailyData.
        If sender Is MainCheckBox Then
            getDailyData()
        ElseIf EighthSelectorBox.Text = StringTable.GetText(-339708670) Then
            getDailyData()
        ElseIf _isAscending Then
            _isAscending = False
            getDailyData()
        Else
            RenderChart(-1)
        End If

        ApplyColorScheme()
    End Sub

    ''' <summary>
    ''' Switches between the grid view and the chart view by toggling control visibility and enabled
    ''' state. Button captions and tooltips follow the mode and the actual option.
    ''' </summary>
    Private Sub SetChartMode(ByVal showGrid As Boolean)

        ' Only in chart mode are FourthRadioButton and c6Button updated: enabled for the group and
        ' single-symbol modes, disabled for the sector mode. In grid mode they keep their state.
        If Not showGrid Then
            If ThirdRadioButton.Checked Or scripOption.Checked Then

                FourthRadioButton.Enabled = Not showGrid
                c6Button.Enabled = Not showGrid

            ElseIf SecondRadioButton.Checked Then

                FourthRadioButton.Enabled = showGrid
                c6Button.Enabled = showGrid

            End If

        End If

        SecondaryGrid.Visible = showGrid

        If showGrid Then
            FirstButton.Text = StringTable.GetText(-339702882)
        Else
            FirstButton.Text = StringTable.GetText(-339712061)
        End If

        chrtFin.Visible = Not showGrid
        hScroll.Visible = Not showGrid
        dTextLabel.Visible = Not showGrid

        SecondRadioButton.Enabled = Not showGrid
        cmbSector.Enabled = Not showGrid

        adjustPanel.Visible = Not showGrid

        ' The grid view and the actual option share one caption and tooltip; otherwise the other
        ' pair is used.
        If showGrid Then
            c27Button.Text = StringTable.GetText(-339702793)
            toolTip.SetToolTip(c27Button, StringTable.GetText(-339702785))
        ElseIf actualOption.Checked Then
            c27Button.Text = StringTable.GetText(-339702793)
            toolTip.SetToolTip(c27Button, StringTable.GetText(-339702785))
        Else
            c27Button.Text = StringTable.GetText(-339716098)
            toolTip.SetToolTip(c27Button, StringTable.GetText(-339702821))
        End If

        c27Button.Enabled = Not showGrid
        c28Button.Enabled = Not showGrid

    End Sub

    Private Sub OnRefreshRequested(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles adjustOption.CheckedChanged
        If _suppressEvents Then
            Exit Sub
        End If

        ' The adjust option only changes the single-symbol daily query, so other modes do not
        ' reload.
        If eodOption.Checked AndAlso scripOption.Checked AndAlso (optPV.Checked Or FirstRadioButton.Checked) Then
            getDailyData()
        End If

    End Sub

    ''' <summary>
    ''' Reacts only when intraday becomes checked; unchecking it is left to the handler for
    ''' eodOption.
    ''' </summary>
    Private Sub OnDateModeChecked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles intraOption.CheckedChanged

        If intraOption.Checked Then
            If FourthRadioButton.Checked Then
                SetChartMode(True)
                RefreshGrid()
            Else
                SetChartMode(False)
                getDailyData()
            End If
        End If

    End Sub

    Private Sub OnPeriodChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scripOption.CheckedChanged, SecondRadioButton.CheckedChanged, ThirdRadioButton.CheckedChanged
        If _suppressEvents Then
            Exit Sub
        End If

        ' The group and single-symbol modes can show either the grid or the chart; the sector mode
        ' always shows the chart.
        If ThirdRadioButton.Checked Or scripOption.Checked Then
            If FourthRadioButton.Checked Then
                SetChartMode(True)
                RefreshGrid()
            Else
                SetChartMode(False)
                getDailyData()
            End If
        ElseIf SecondRadioButton.Checked Then
            SetChartMode(False)
            getDailyData()
        End If

        ApplyColorScheme()
    End Sub

    Private Sub InitializeDefaults(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles eodOption.CheckedChanged

        If _suppressEvents Then
            Exit Sub
        End If

        ' The sector choice is hidden in intraday mode, since getDailyData has no intraday sector
        ' query.
        If intraOption.Checked Then

            SecondRadioButton.Visible = False
            cmbSector.Visible = False

        ElseIf eodOption.Checked Then

            SecondRadioButton.Visible = True
            cmbSector.Visible = True

        End If

        ' Events are suppressed while the radio buttons are changed, so their handlers do not each
        ' reload. One reload follows after the flag is cleared.
        _suppressEvents = True

        ' Sector mode is moved to the single-symbol mode, and the grid view to FirstRadioButton.
        If SecondRadioButton.Checked Then
            scripOption.Checked = True
        End If

        If FourthRadioButton.Checked Then
            FirstRadioButton.Checked = True
        End If

        _suppressEvents = False

        getDailyData()

        SetChartMode(False)

        ApplyColorScheme()
    End Sub

    Private Sub OnViewModeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FirstRadioButton.CheckedChanged, FourthRadioButton.CheckedChanged, optPV.CheckedChanged
        If _suppressEvents Then
            Exit Sub
        End If

        ' The grid view refreshes the grid; every other view returns to the chart and reloads.
        If FourthRadioButton.Checked Then
            SetChartMode(True)
            RefreshGrid()
        Else
            SetChartMode(False)
            getDailyData()
        End If

        ApplyColorScheme()
    End Sub

    Private Sub OnDailyChecked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSector.SelectedIndexChanged
        If _suppressEvents Then
            Exit Sub
        End If

        ' A new sector matters only while sector mode is selected.
        If SecondRadioButton.Checked Then
            getDailyData()
        End If

    End Sub

#End Region

#Region " Chart Interaction and Zooming "

    Private Sub OnScrollBarScroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hScroll.ValueChanged

        ' Scroll the viewport if the view range is changed by the scroll bar
        If _isDrawing And (Not chrtFin.IsInViewPortChangedEvent) Then

            ' Maps the scroll value to a fraction. With Minimum 0 and Maximum 1000, a value of 250
            ' gives 0.25.
            Dim viewPortLeft As Double = (hScroll.Value - hScroll.Minimum) / (hScroll.Maximum - hScroll.Minimum)

            ' Set the new position to the ViewPortLeft property of Chart Viewer
            chrtFin.ViewPortLeft = viewPortLeft

            ' Update the chart to the new view port
            chrtFin.updateViewPort(True, False)

        End If

    End Sub

    Private Sub OnSpacerClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OnPlotAreaMouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chrtFin.MouseMovePlotArea

        ' A pointer below _mainChartHeight is outside the main chart, and the last argument tells
        ' UpdateCrosshairLabel so.
        If e.Y > _mainChartHeight Then

            Call UpdateCrosshairLabel(chrtFin.Chart, chrtFin.PlotAreaMouseX, chrtFin.PlotAreaMouseY, True)

        Else

            Call UpdateCrosshairLabel(chrtFin.Chart, chrtFin.PlotAreaMouseX, chrtFin.PlotAreaMouseY, False)

        End If
    End Sub

    Private Sub OnViewPortChanged(ByVal sender As System.Object, ByVal e As ChartDirector.WinViewPortEventArgs) Handles chrtFin.ViewPortChanged


        ' update scroll bar when there is a view port update
        Call UpdateScrollBar(chrtFin)

        ' need to update chart
        If e.NeedUpdateChart Then

            Call RenderChart(-1)

        End If

    End Sub

    Private Sub UpdateScrollBar(ByVal viewer As WinChartViewer)
        ' enable/disable scrollbar
        hScroll.Enabled = (chrtFin.ViewPortWidth < 1)

        ' set scrollbar page size same as viewport width
        hScroll.LargeChange = CInt(Math.Ceiling(chrtFin.ViewPortWidth * (hScroll.Maximum - hScroll.Minimum)))

        ' scroll bar step
        hScroll.SmallChange = 1

        ' convert fractional scroll bar position to actual scroll bar value
        hScroll.Value = CInt(Math.Round(chrtFin.ViewPortLeft * (hScroll.Maximum - hScroll.Minimum)) + hScroll.Minimum)
    End Sub

#End Region

End Class
