' Computes technical indicators for one symbol from its price history and publishes the results
' through shared fields of the control. RunCalculations filters HistoryTable into HistoryRows by
' symbol prefix, sorted by date, and then runs each calculation whose checkbox is ticked. Each
' calculation reads its period from a text box and writes its output into fields such as
' Deviation5–7, Spread1, Change1–2, Score1–2, Percentage1–3 and the Fibonacci fields. All
' calculations share Period, SeriesStart, LastIndex and Database.RowCount as scratch state, so
' each must set these itself before use. A grid cell click raises ValueChanged with the clicked
' row's symbol.
Partial Public NotInheritable Class ConfigurationPanel
    Inherits UserControl

#Region " INDICATOR CALCULATION "

    ' MONEY FLOW
    ' WILLIAMS %R

    ' BOLLINGER

    ' FIBONACCI

    ' EXPONENTIAL AVERAGES

    ' ADX AND DMI

#End Region

#Region " PRIVATE DECLARATION "

    ' Help-var

#End Region

#Region " USER-DEFINED "
    ' USER DEFINED DECLARATION OF DATAROW, ARRAY Of DATAROW's, & DATATABLE

    ' USER DEFINED DECLARATION OF KEY EVENT
#End Region

    ' ******************************************************************
    ' *** CALCULATE INDICATOR ******************************************
    ' ******************************************************************

#Region " calcADX "
    ''' <summary>
    ''' Builds ADX and DMI in Wilder style. The first loop sums true range, +DM and -DM over rows
    ''' 1..Period as a seed. The second loop smooths each sum with S - S/Period + x for every later
    ''' row and records DX for each row. ADX is then the mean of the first Period DX values, folded
    ''' forward through the rest. +DI and -DI of the last row remain in Deviation5 and Deviation6.
    ''' </summary>
    Private Sub CalculateAdx(ByVal symbDesc As String)
        ' Local Variable
        Dim minusDm As Single
        Dim plusDm As Single
        Dim trueRange As Single
        Dim upMove As Single
        Dim downMove As Single
        Dim smoothMinus As Single
        Dim smoothPlus As Single
        Dim smoothRange As Single
        Dim previousRow As DataRow
        Dim currentRow As DataRow
        Dim dxValues As List(Of Single)

        Try
            ' get number of days
            Period = CInt(Val(TextBox1.Text))

            ' initiations
            trueRange = 0
            plusDm = 0
            minusDm = 0
            Deviation5 = 0
            Deviation6 = 0
            Deviation7 = 0
            dxValues = New List(Of Single)
            dxValues.Clear()

            ' The row count must exceed 2*Period+10; for Period 14 that means at least 39 rows.
            ' This leaves dxValues with Length-1-Period entries, which is more than Period+9, so
            ' the averaging loop below stays in range.
            If HistoryRows.Length > Period * 2 + 10 Then
                LastIndex = HistoryRows.Length - 1

                For Database.RowCount = 1 To Period
                    previousRow = HistoryRows(Database.RowCount - 1)
                    currentRow = HistoryRows(Database.RowCount)
                    ' The previous row's "Price Day-1" serves as the prior close. True range is
                    ' the largest of high-low, |high-prior| and |low-prior|.
                    trueRange = trueRange + Math.Max(currentRow("High") - currentRow("Low"), Math.Max(Math.Abs(currentRow("High") - previousRow("Price Day-1")), Math.Abs(currentRow("Low") - previousRow("Price Day-1"))))
                    upMove = currentRow("High") - previousRow("High")
                    downMove = previousRow("Low") - currentRow("Low")
                    ' A move counts only when it is positive and larger than the opposite move.
                    ' For example, upMove 2 and downMove 1 give +DM 2 and -DM 0, while equal moves
                    ' add nothing to either side.
                    plusDm = plusDm + IIf(upMove > downMove, Math.Max(upMove, 0), 0)
                    minusDm = minusDm + IIf(downMove > upMove, Math.Max(downMove, 0), 0)
                Next

                SeriesStart = Period + 1
                smoothRange = trueRange
                smoothPlus = plusDm
                smoothMinus = minusDm

                For Database.RowCount = SeriesStart To LastIndex
                    previousRow = HistoryRows(Database.RowCount - 1)
                    currentRow = HistoryRows(Database.RowCount)
                    trueRange = Math.Max(currentRow("High") - currentRow("Low"), Math.Max(Math.Abs(currentRow("High") - previousRow("Price Day-1")), Math.Abs(currentRow("Low") - previousRow("Price Day-1"))))
                    upMove = currentRow("High") - previousRow("High")
                    downMove = previousRow("Low") - currentRow("Low")
                    plusDm = IIf(upMove > downMove, Math.Max(upMove, 0), 0)
                    minusDm = IIf(downMove > upMove, Math.Max(downMove, 0), 0)
                    ' Wilder smoothing. With Period 14, smoothRange 28 and trueRange 1.5, the
                    ' result is 28 - 2 + 1.5 = 27.5.
                    smoothRange = smoothRange - smoothRange / Period + trueRange
                    smoothPlus = smoothPlus - smoothPlus / Period + plusDm
                    smoothMinus = smoothMinus - smoothMinus / Period + minusDm
                    ' These are overwritten on every row, so after the loop they hold the last
                    ' row's +DI, -DI and DX.
                    Deviation5 = 100 * (smoothPlus / smoothRange)
                    Deviation6 = 100 * (smoothMinus / smoothRange)
                    Deviation7 = 100 * (Math.Abs(smoothPlus - smoothMinus) / (smoothPlus + smoothMinus))
                    dxValues.Add(Deviation7)
                Next

                ' ADX
                Deviation7 = 0
                ' Deviation7 is reset above and reused as the accumulator for the seed ADX, the
                ' plain mean of the first Period DX values.
                For Database.RowCount = 0 To Period - 1
                    Deviation7 += dxValues(Database.RowCount)
                Next
                Deviation7 /= Period

                ' The remaining DX values, from index Period on, are blended in with
                ' (prev*(P-1)+dx)/P. For example, prev 25, dx 39 and P 14 give (325+39)/14 = 26.
                SeriesStart = Period
                LastIndex = dxValues.Count - 1
                For Database.RowCount = SeriesStart To LastIndex
                    ' trueRange is reused here as a temporary holding the previous ADX.
                    trueRange = Deviation7
                    Deviation7 = (trueRange * (Period - 1) + dxValues(Database.RowCount)) / Period
                Next
            End If

        Catch ex As Exception
            ' Any exception, for example a missing column or non-numeric text, zeroes all three
            ' outputs.
            Deviation7 = 0 ' ADX
            Deviation5 = 0 ' +DI
            Deviation6 = 0 ' -DI
        End Try
    End Sub
#End Region

#Region " sSTDDEV "
    ''' <summary>
    ''' Computes the mean and population standard deviation of "Price Day-1" over the last Period
    ''' rows. Spread1 is two standard deviations. Change1 gives the last price's position within the
    ''' lower and upper bands as a percent, and Change2 expresses Spread1 as a percent of the last
    ''' price.
    ''' </summary>
    Private Sub CalculateBollinger(ByVal symbDesc As String)
        ' Local Variable
        Dim bandWidth As Single
        Dim mean As Single
        Dim lastPrice As Single
        Dim sumOfSquares As Single
        Dim row As DataRow
        Dim i As Integer
        Try
            ' get number of days
            Period = CInt(Val(TextBox9.Text))

            ' initiations
            mean = 0
            sumOfSquares = 0
            lastPrice = 0
            bandWidth = 0
            Spread1 = 0
            Change1 = 0
            Change2 = 0

            If HistoryRows.Length >= Period Then
                ' The window covers indices Length-Period through Length-1, so the newest row is
                ' included.
                SeriesStart = HistoryRows.Length - Period
                LastIndex = SeriesStart + (Period - 1)

                ' count average for days period
                For i = SeriesStart To LastIndex
                    row = HistoryRows(i)
                    mean = mean + row("Price Day-1")
                Next
                mean /= Period

                row = HistoryRows(HistoryRows.Length - 1)
                lastPrice = row("Price Day-1")

                ' count st dev
                LastIndex = SeriesStart + (Period - 1)
                For Database.RowCount = SeriesStart To LastIndex
                    row = HistoryRows(Database.RowCount)
                    ' The sum is divided by Period rather than Period-1, giving the population
                    ' variance.
                    sumOfSquares = sumOfSquares + (row("Price Day-1") - mean) ^ 2
                Next
                Spread1 = 2 * Math.Sqrt(sumOfSquares / Period)

                ' When all prices in the window are equal the spread is zero, and both outputs
                ' stay 0.
                If Spread1 > 0 Then
                    ' With mean 100, Spread1 4 and last price 102, the bands are 96 and 104, so
                    ' Change1 = (102-96)/8*100 = 75.
                    Change1 = (lastPrice - (mean - Spread1)) / (Spread1 * 2) * 100
                    Change2 = Spread1 / lastPrice * 100
                End If
            End If

        Catch ex As Exception
            Change1 = 0
            Change2 = 0
        End Try
    End Sub
#End Region

#Region " calcWILLIAMS "
    ''' <summary>
    ''' Computes Williams %R for the last Period rows into Score2. The result ranges from 0, with
    ''' the close at the high, down to -100, with the close at the low.
    ''' </summary>
    Private Sub CalculateWilliamsR(ByVal symbDesc As String)
        ' Local Variable
        Dim highest As Single
        Dim lowest As Single
        Try
            ' get number of days
            Period = CInt(Val(TextBox12.Text))

            ' initiations
            highest = 0
            lowest = 0
            Score2 = 0

            If HistoryRows.Length > Period Then
                SeriesStart = HistoryRows.Length - Period
                ' High and low are seeded from the window's first row. The loop then covers the
                ' remaining Period-1 rows, ending at Length-1.
                _currentRow = HistoryRows(SeriesStart)
                highest = _currentRow("High")
                lowest = _currentRow("Low")

                SeriesStart = SeriesStart + 1
                LastIndex = SeriesStart + (Period - 2)
                For Database.RowCount = SeriesStart To LastIndex
                    _currentRow = HistoryRows(Database.RowCount)
                    highest = Math.Max(_currentRow("High"), highest)
                    lowest = Math.Min(_currentRow("Low"), lowest)
                Next

                ' With a highest of 110, a lowest of 100 and a close of 104, the result is
                ' (110-104)/10*-100 = -60.
                Score2 = (highest - HistoryRows(HistoryRows.Length - 1)("Price Day-1")) / (highest - lowest) * -100
            End If

        Catch ex As Exception
            Score2 = 0
        End Try
    End Sub
#End Region

#Region " calcMFI "
    ''' <summary>
    ''' Computes the Money Flow Index into Score1 by walking backward from the newest row across
    ''' Period rows. Each row is compared with the row before it.
    ''' </summary>
    Private Sub CalculateMoneyFlowIndex(ByVal symbDesc As String)
        ' Local Variable
        Dim positiveFlow As Single
        Dim negativeFlow As Single
        Dim typicalPrice As Single
        Dim previousTypical As Single
        Dim moneyFlow As Double
        Try
            ' initiations
            positiveFlow = 0
            negativeFlow = 0
            typicalPrice = 0
            previousTypical = 0
            Score1 = 0

            ' get number of days
            Period = CInt(Val(TextBox6.Text))

            ' More rows than Period are required, so that the earliest previous row index,
            ' Length-Period-1, is not negative.
            If HistoryRows.Length > Period Then
                SeriesStart = HistoryRows.Length - 1
                LastIndex = SeriesStart - (Period - 1)

                For Database.RowCount = SeriesStart To LastIndex Step -1
                    _currentRow = HistoryRows(Database.RowCount)
                    _previousRow = HistoryRows(Database.RowCount - 1)
                    typicalPrice = (_currentRow("High") + _currentRow("Low") + _currentRow("Price Day-1")) / 3
                    moneyFlow = typicalPrice * _currentRow("Volume")
                    previousTypical = (_previousRow("High") + _previousRow("Low") + _previousRow("Price Day-1")) / 3
                    ' Equal typical prices count as negative flow.
                    If typicalPrice > previousTypical Then
                        positiveFlow = positiveFlow + moneyFlow
                    Else
                        negativeFlow = negativeFlow + moneyFlow
                    End If
                Next

                ' With positive flow 300 and negative flow 100, the ratio is 3, giving 100-100/4 =
                ' 75.
                Score1 = 100 - 100 / (1 + positiveFlow / negativeFlow)
            End If

        Catch ex As Exception
            Score1 = 0
        End Try
    End Sub
#End Region

#Region " calcEMA "
    ''' <summary>
    ''' Computes short, medium and long EMAs. Each is seeded with the simple average of the first N
    ''' rows and then updated with alpha from row N to the end. Percentage1 and Percentage2 hold the
    ''' short and medium EMA from the step before the last update. Deviation3 and Deviation4 give
    ''' the percent distance of the short EMA from the medium and long EMAs.
    ''' </summary>
    Private Sub CalculateExponentialAverages(ByVal symbDesc As String)
        ' Local Variable
        Dim ema() As Double
        Dim alpha() As Double
        Try
            ' get number of days
            Period = CInt(Val(TextBox3.Text))
            MediumPeriod = CInt(Val(TextBox42.Text))
            LongPeriod = CInt(Val(TextBox11.Text))

            alpha = New Double(2) {}
            ' alpha is 2/(N+1), so for N 9 it is 0.2.
            alpha(0) = 2 / (Period + 1)
            alpha(1) = 2 / (MediumPeriod + 1)
            alpha(2) = 2 / (LongPeriod + 1)
            ema = New Double(2) {}

            ' initiations
            Percentage1 = 0
            Percentage2 = 0
            Percentage3 = 0
            Deviation1 = 0
            Deviation2 = 0
            Deviation3 = 0
            Deviation4 = 0
            ema(0) = 0
            ema(1) = 0
            ema(2) = 0

            If HistoryRows.Length > Math.Max(Period, Math.Max(MediumPeriod, LongPeriod)) Then
                ' Get your values
                For Database.RowCount = 0 To Period - 1
                    ema(0) = ema(0) + HistoryRows(Database.RowCount)("Price Day-1")
                Next
                For Database.RowCount = 0 To MediumPeriod - 1
                    ema(1) = ema(1) + HistoryRows(Database.RowCount)("Price Day-1")
                Next
                For Database.RowCount = 0 To LongPeriod - 1
                    ema(2) = ema(2) + HistoryRows(Database.RowCount)("Price Day-1")
                Next

                ' MA start
                ema(0) = ema(0) / Period
                ema(1) = ema(1) / MediumPeriod
                ema(2) = ema(2) / LongPeriod

                LastIndex = HistoryRows.Length - 1

                SeriesStart = Period
                For Database.RowCount = SeriesStart To LastIndex
                    Percentage1 = ema(0)
                    ' With alpha 0.2, a previous EMA of 100 and a price of 105, the new EMA is
                    ' 0.2*5 + 100 = 101.
                    ema(0) = alpha(0) * (HistoryRows(Database.RowCount)("Price Day-1") - ema(0)) + ema(0)
                Next

                SeriesStart = MediumPeriod
                For Database.RowCount = SeriesStart To LastIndex
                    Percentage2 = ema(1)
                    ema(1) = alpha(1) * (HistoryRows(Database.RowCount)("Price Day-1") - ema(1)) + ema(1)
                Next

                SeriesStart = LongPeriod
                For Database.RowCount = SeriesStart To LastIndex
                    ema(2) = alpha(2) * (HistoryRows(Database.RowCount)("Price Day-1") - ema(2)) + ema(2)
                Next

                Percentage3 = ema(0)
                Deviation1 = ema(1)
                Deviation2 = ema(2)
            End If

            ' These run outside the length check and use whatever values the If block left in
            ' place.
            Deviation3 = Math.Abs(Percentage3 - Deviation1) / Deviation1 * 100
            Deviation4 = Math.Abs(Percentage3 - Deviation2) / Deviation2 * 100

        Catch ex As Exception
            Percentage1 = 0
            Percentage2 = 0
            Percentage3 = 0
            Deviation1 = 0
            Deviation2 = 0
            Deviation3 = 0
            Deviation4 = 0
        End Try
    End Sub
#End Region

#Region " calcFIBONACCI "
    ''' <summary>
    ''' Computes Fibonacci levels from the high and low of a window of TextBox52+TextBox62+10 rows.
    ''' The newest TextBox62 rows are left out of the range. The code has no Try, so exceptions
    ''' propagate to the caller.
    ''' </summary>
    Private Sub CalculateFibonacciLevels(ByVal symbDesc As String)
        TrendStrength = 0
        Volatility = 0
        Momentum5 = 0
        Ratio3 = 0
        Ratio4 = 0

        ' Local Variable
        Dim lastIndexOfRange As Long
        Dim range As Single
        Dim lastClose As Single
        Dim lowest As Single
        Dim highest As Single = 0
        ' lowest starts at Single.MaxValue so the first Low replaces it, while highest starts at
        ' 0.
        lowest = Single.MaxValue
        range = 0
        lastClose = 0

        Period = CInt(Val(TextBox52.Text) + Val(TextBox62.Text) + 10)

        If HistoryRows.Length > Val(TextBox62.Text) Then
            Dim firstIndex As Long
            If HistoryRows.Length > Period Then
                ' With TextBox52 at 20 and an offset of 5, Period is 35. With 100 rows, the window
                ' then starts at index 65.
                firstIndex = HistoryRows.Length - Period
            Else
                firstIndex = 0
            End If

            If Val(TextBox62.Text) <= 0 Then
                lastIndexOfRange = HistoryRows.Length - 1
            Else
                ' With 100 rows and an offset of 5, the range ends at index 94, which excludes the
                ' five newest rows.
                lastIndexOfRange = CLng(HistoryRows.Length - Val(TextBox62.Text) - 1)
            End If

            For Database.RowCount = firstIndex To lastIndexOfRange
                _currentRow = HistoryRows(Database.RowCount)
                highest = Math.Max(highest, _currentRow("High"))
                lowest = Math.Min(lowest, _currentRow("Low"))
            Next

            range = highest - lowest
            Ratio4 = highest
            Ratio3 = lowest

            If Val(TextBox62.Text) <= 0 Then
                ' With a high of 120 and a low of 100, the range is 20, giving retracement levels
                ' of 112.36, 110 and 107.64.
                Momentum5 = highest - range * 0.382
                Volatility = highest - range * 0.5
                TrendStrength = highest - range * 0.618
            Else
                lastClose = HistoryRows(HistoryRows.Length - 1)("Price Day-1")
                If lastClose > highest Then
                    ' When the last close breaks above the range, extension levels are built
                    ' upward from the low. With a low of 100 and a range of 20, they are 127.64,
                    ' 130 and 132.36. Ratio3 is zeroed in this case, and the breakdown branch
                    ' below mirrors this by zeroing Ratio4.
                    TrendStrength = lowest + range * 1.382
                    Volatility = lowest + range * 1.5
                    Momentum5 = lowest + range * 1.618
                    Ratio3 = 0
                ElseIf lastClose < lowest Then
                    TrendStrength = highest - range * 1.382
                    Volatility = highest - range * 1.5
                    Momentum5 = highest - range * 1.618
                    Ratio4 = 0
                Else
                    Momentum5 = highest - range * 0.382
                    Volatility = highest - range * 0.5
                    TrendStrength = highest - range * 0.618
                End If
            End If
        End If
    End Sub
#End Region

#Region " Event Handling "

    '
    '    MAIN INDICATOR
    '

    Private Sub RunCalculations(ByVal symbDesc As String)
        ' "Any Symbol" maps to the "INDEX" prefix. The Select below matches Symbol by prefix with
        ' single quotes doubled and sorts by ascending date, and every calculation depends on the
        ' HistoryRows it sets.
        If symbDesc = "Any Symbol" Then
            symbDesc = "INDEX"
        End If

        ' Tabel symbol descr
        HistoryRows = HistoryTable.Select("[Symbol] Like '" & If(symbDesc, String.Empty).Replace("'", "''") & "%'", "[Date] ASC")

        ' The calculations run in a fixed order and share Period, SeriesStart and LastIndex. Each
        ' one overwrites these before use, so none may rely on values left by another.
        If CheckBox3.Checked = True Then ComputeRsi(symbDesc)

        '  STD-DEV
        If CheckBox7.Checked = True Then CalculateBollinger(symbDesc)

        If CheckBox52.Checked = True Then CalculateWilliamsR(symbDesc)

        If CheckBox42.Checked = True Then CalculateMoneyFlowIndex(symbDesc)

        If CheckBox2.Checked = True Then ComputeSmoothing(symbDesc)

        If CheckBox62.Checked = True Then CalculateMovingAverages(symbDesc)

        If CheckBox1.Checked = True Then CalculateRatios(symbDesc)

        If CheckBox32.Checked = True Then CalculateExponentialAverages(symbDesc)

        If CheckBox6.Checked = True Then CalculateBands(symbDesc)

        If CheckBox12.Checked = True Then UpdateStatusText(symbDesc)

        If CheckBox5.Checked = True Then ComputeRangeScore(symbDesc)

        If CheckBox4.Checked = True Then CalculateFibonacciLevels(symbDesc)

        ' The offset is clamped to 60 only after the Fibonacci step has already read it, so the
        ' limit takes effect on the next run.
        If Val(TextBox62.Text) > 60 Then
            TextBox62.Text = CStr(60)
        End If

        '  ADX and DMI
        If CheckBox22.Checked = True Then CalculateAdx(symbDesc)

    End Sub

    Private Sub OnCellClicked(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGrid.CellClick
        Try
            ' If reading the Symbol cell fails for any reason, for example a click on a header,
            ' the value falls back to an empty string. ValueChanged is raised in either case.
            SelectedValue = CStr(DataGrid("Symbol", e.RowIndex).Value)
        Catch ex As Exception
            SelectedValue = String.Empty
        End Try
        RaiseEvent ValueChanged(SelectedValue)
    End Sub

#End Region

End Class
