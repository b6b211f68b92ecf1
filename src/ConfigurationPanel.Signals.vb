' Computes a candlestick label and three pairs of indicator values from the bars in HistoryRows,
' and handles the panel's filter reset, refresh, overlay and numeric-entry events. Each
' calculation reads the newest rows of HistoryRows and loads its look-back length from its own
' text box into the shared Period field. It writes its results into class fields: SignalLabel,
' Momentum4/Ratio1/Ratio2, Score3/Score4 and Delta1/Delta2. These fall back to empty or zero when
' the history is too short or a step throws. The calculations share SeriesStart, LastIndex,
' _currentRow and Database.RowCount as scratch state, so each sets them itself before use and
' leaves them changed afterwards.
Partial Public NotInheritable Class ConfigurationPanel
    Inherits System.Windows.Forms.UserControl

    Public Delegate Sub RefreshCallback()
    Public Delegate Sub ScanResults(e As String)

#Region "Candle Signal"
    ''' <summary>
    ''' Labels the newest bar by comparing its body and shadows with fixed fractions of its high-low
    ''' range, and for some shapes with the direction of the bar before it. At least two rows are
    ''' needed; with fewer, the index lookup throws and the Catch leaves SignalLabel empty. The
    ''' ElseIf chain makes the first matching shape win, and inside a branch a later matching test
    ''' overwrites an earlier label.
    ''' </summary>
    Private Sub UpdateStatusText(ByVal symbDesc As String)
        Dim barRange As Single
        Dim signedBody As Single
        Try
            barRange = 0
            signedBody = 0
            SignalLabel = String.Empty
            _currentRow = HistoryRows(HistoryRows.Length - 1)
            _previousRow = HistoryRows(HistoryRows.Length - 2)
            ' signedBody is positive for a rising bar and negative for a falling one. All
            ' thresholds scale with the range, so a bar whose high equals its low makes every
            ' threshold zero, no strict comparison passes, and the label stays empty.
            barRange = CSng(_currentRow("high") - _currentRow("low"))
            signedBody = CSng(_currentRow("close") - _currentRow("open"))
            Dim fivePct As Single = barRange * 0.05
            Dim tenPct As Single = barRange * 0.1
            Dim thirtyPct As Single = barRange * 0.3
            Dim fortyPct As Single = barRange * 0.4
            Dim fiftyPct As Single = barRange * 0.5
            Dim sixtyPct As Single = barRange * 0.6
            Dim bodyTop As Single = Math.Max(_currentRow("open"), _currentRow("close"))
            Dim bodyBottom As Single = Math.Min(_currentRow("open"), _currentRow("close"))
            ' Example: high 10, low 0, open 5, close 5.2 gives a body of 0.2, under 0.5. The upper
            ' shadow of 4.8 and lower shadow of 5 are both over 4, so the label ends as Styx.
            If bodyTop - bodyBottom < fivePct Then
                SignalLabel = "One Thirds Shadow PeeO"
                ' When both shadows are under 10% of the range, the lower-shadow test runs second
                ' and its label wins.
                If _currentRow("high") - bodyTop < tenPct Then
                    SignalLabel = "VibST"
                End If
                If bodyBottom - _currentRow("low") < tenPct Then
                    SignalLabel = "VibSB"
                End If
                ' Both shadows over 40% of the range overrides any label set just above.
                If (_currentRow("high") - bodyTop) > fortyPct And _
                   (bodyBottom - _currentRow("low")) > fortyPct Then
                    SignalLabel = "Styx"
                    Exit Sub
                End If
            ElseIf (bodyTop - bodyBottom) > tenPct And (bodyTop - bodyBottom) < fortyPct And _
                    (bodyBottom - _currentRow("low")) > fiftyPct Then
                ' Reached for a body between 10% and 40% of the range with a lower shadow over
                ' half the range. A label is set only when the upper shadow is at most 5%. The
                ' previous bar counts as falling only when its open is above its close, so an
                ' unchanged previous bar takes the Else path.
                If _previousRow("open") > _previousRow("close") Then
                    If _currentRow("high") - bodyTop <= fivePct Then
                        If signedBody > 0 Then
                            SignalLabel = "Wolf Park"
                        Else
                            SignalLabel = "Wolf Spider"
                        End If
                        Exit Sub
                    End If
                Else
                    If _currentRow("high") - bodyTop <= fivePct Then
                        If signedBody > 0 Then
                            SignalLabel = "Cousin It"
                        Else
                            SignalLabel = "The Thing"
                        End If
                    End If
                End If
                Exit Sub
            ElseIf bodyTop - bodyBottom > tenPct And bodyTop - bodyBottom < fortyPct And _
                    (_currentRow("high") - bodyTop) > fiftyPct Then
                ' Mirrors the branch above with an upper shadow over half the range; a label is
                ' set only when the lower shadow is at most 10%.
                If _previousRow("open") > _previousRow("close") Then
                    If bodyBottom - _currentRow("low") <= tenPct Then
                        If signedBody > 0 Then
                            SignalLabel = "TakaSh"
                        Else
                            SignalLabel = "The Duke PEE"
                        End If
                    End If
                Else
                    If bodyBottom - _currentRow("low") <= tenPct Then
                        If signedBody > 0 Then
                            SignalLabel = "The Zip"
                        Else
                            SignalLabel = "BraCk"
                        End If
                    End If
                End If
                Exit Sub
            ElseIf bodyTop - bodyBottom > sixtyPct Then
                ' Body over 60% of the range. After a falling previous bar every test needs a
                ' rising current bar, and the tests run in order, so a later match replaces an
                ' earlier one.
                If _previousRow("open") > _previousRow("close") Then
                    ' The rising body spans the whole previous body: close above the previous open
                    ' and open below the previous close.
                    If signedBody > 0 And _currentRow("close") > _previousRow("open") And _
                        _currentRow("open") < _previousRow("close") Then
                        SignalLabel = "Bull Engulfing"
                    End If
                    ' The rising body lies inside the previous falling body.
                    If signedBody > 0 And _currentRow("close") < _previousRow("open") And _
                        _currentRow("open") > _previousRow("close") Then
                        SignalLabel = "Bear Soft Engulfing"
                    End If
                    ' The previous midpoint is its close plus half its body. Example: previous
                    ' open 10, close 8 gives midpoint 9, so a rising bar opening below 8 and
                    ' closing between 9 and 10 matches.
                    If signedBody > 0 And _currentRow("open") < _previousRow("close") And _
                        _currentRow("close") > _previousRow("close") + ((_previousRow("open") - _previousRow("close")) / 2) And _
                        _currentRow("close") < _previousRow("open") Then
                        SignalLabel = "Bull Haramy"
                        Exit Sub
                    End If
                    Exit Sub
                Else
                    ' After a rising previous bar every test needs a falling current bar; this one
                    ' needs the body to span the previous body.
                    If signedBody < 0 And _currentRow("open") > _previousRow("close") And _
                        _currentRow("close") < _previousRow("open") Then
                        SignalLabel = "Bear Engulfing"
                    End If
                    ' The falling body lies inside the previous rising body.
                    If signedBody < 0 And _currentRow("open") < _previousRow("close") And _
                        _currentRow("close") > _previousRow("open") Then
                        SignalLabel = "Bull Soft Engulfing"
                    End If
                    ' The midpoint here is the previous open plus half the previous body. Example:
                    ' open 8, close 10 gives 9, so the close must lie between 8 and 9 while the
                    ' open is above 10.
                    If signedBody < 0 And _currentRow("open") > _previousRow("close") And _
                        _currentRow("close") < _previousRow("open") + ((_previousRow("close") - _previousRow("open")) / 2) And _
                        _currentRow("close") > _previousRow("open") Then
                        SignalLabel = "Bear Haramy"
                    End If
                    Exit Sub
                End If

            ElseIf bodyTop - bodyBottom < thirtyPct And _
                    _currentRow("high") - bodyTop > thirtyPct And _
                    bodyBottom - _currentRow("low") > thirtyPct Then
                ' Reached only when no earlier branch matched: body under 30% with both shadows
                ' over 30% of the range. Bodies under 5% never get here, because the first branch
                ' takes them.
                If signedBody > 0 Then
                    SignalLabel = "Pablo"
                Else
                    SignalLabel = "Escobar"
                End If
            End If
        Catch ex As Exception
            ' Any thrown step, such as too few rows, leaves no label.
            SignalLabel = String.Empty
        End Try
    End Sub

#End Region
#Region "Stochastic Moving Averages"
    ''' <summary>
    ''' Computes a stochastic %K over Period bars (TextBox92) for each of the last MediumPeriod+2
    ''' bars, then smooths it with a MediumPeriod simple average (TextBox8). It stores the last two
    ''' smoothed values and the latest one's distance from their mean.
    ''' </summary>
    Private Sub CalculateMovingAverages(ByVal symbDesc As String)
        Dim stochValues As Double()
        Dim kValues As List(Of Single)
        Dim listSignal As List(Of Single)
        Try
            ' Val reads the leading number of the text and returns 0 when there is none, so an
            ' empty box gives a period of 0.
            Period = CInt(Val(GetTextBox92().Text))
            MediumPeriod = CInt(Val(GetTextBox8().Text))
            stochValues = New Double(4) {}
            Momentum4 = 0
            Ratio1 = 0
            Ratio2 = 0
            kValues = New List(Of Single)
            kValues.Clear()
            listSignal = New List(Of Single)
            listSignal.Clear()
            ' Database.RowCount is the loop counter in every loop of these calculations, so each
            ' call overwrites its value.
            For Database.RowCount = 0 To 4
                stochValues(Database.RowCount) = 0
            Next
            ' Needs more than Period+MediumPeriod+2 rows; otherwise all three outputs stay 0.
            If HistoryRows.Length > Period + MediumPeriod + 2 Then
                ' Each window spans exactly Period rows, and both ends move by one per bar.
                ' Example: 30 rows, Period 14, MediumPeriod 3 gives bars 25 to 29, with the first
                ' window covering rows 12 to 25.
                SeriesStart = HistoryRows.Length - (Period + MediumPeriod + 1)
                LastIndex = HistoryRows.Length - (MediumPeriod + 2)
                ' Seed for the running minimum. It must exceed any low, and it is set again after
                ' each bar below, as the maximum is reset to 0.
                stochValues(1) = 100000000
                For Database.RowCount = LastIndex To HistoryRows.Length - 1
                    For j As Integer = SeriesStart To Database.RowCount
                        stochValues(0) = Math.Max(stochValues(0), CDbl(HistoryRows(j)("high")))
                        stochValues(1) = Math.Min(stochValues(1), CDbl(HistoryRows(j)("low")))
                    Next
                    SeriesStart = SeriesStart + 1
                    ' %K places the close between the window's lowest low and highest high: 0 at
                    ' the low, 100 at the high.
                    stochValues(2) = (HistoryRows(Database.RowCount)("close") - stochValues(1)) / (stochValues(0) - stochValues(1)) * 100
                    kValues.Add(stochValues(2))
                    stochValues(0) = 0
                    stochValues(1) = 1000000000
                Next
                ' kValues holds MediumPeriod+2 entries, so the sliding sum runs three times, with
                ' windows ending at MediumPeriod-1, MediumPeriod and MediumPeriod+1. listSignal
                ' therefore ends with three averages.
                SeriesStart = 0
                LastIndex = MediumPeriod - 1
                Do
                    For Database.RowCount = SeriesStart To LastIndex
                        stochValues(3) += kValues(Database.RowCount)
                    Next
                    listSignal.Add((stochValues(3) / MediumPeriod))
                    SeriesStart += 1
                    LastIndex += 1
                    stochValues(3) = 0
                Loop While LastIndex <> kValues.Count
                For Each u As Single In listSignal
                    stochValues(4) += u
                Next
                ' Divides the sum of all signal values by listSignal.Count.
                stochValues(4) = stochValues(4) / listSignal.Count
                ' Momentum4 takes the previous smoothed value and Ratio2 the latest. Ratio1 is the
                ' latest minus the mean of all three; for example, 40, 50 and 60 give Momentum4
                ' 50, Ratio2 60 and Ratio1 10.
                Momentum4 = listSignal(listSignal.Count - 2)
                Ratio2 = listSignal(listSignal.Count - 1)
                Ratio1 = Ratio2 - stochValues(4)
            End If
        Catch ex As Exception
            Momentum4 = 0
            Ratio2 = 0
            Ratio1 = 0
        End Try
    End Sub

#End Region
#Region "Volume Ratios"
    ''' <summary>
    ''' Computes the Chaikin money flow over Period bars from TextBox82. Score4 covers the window
    ''' ending at the previous bar, and Score3 the window ending at the newest bar.
    ''' </summary>
    Private Sub CalculateRatios(ByVal symbDesc As String)
        Dim varMath As Double()
        Dim flowValues As List(Of Double)
        Try
            Period = CInt(Val(GetTextBox82().Text))
            varMath = New Double(4) {}
            Score4 = 0
            Score3 = 0
            flowValues = New List(Of Double)
            flowValues.Clear()
            For Database.RowCount = 0 To 4
                varMath(Database.RowCount) = 0
            Next
            ' Needs more than Period+3 rows. The last Period+1 rows are read, so the two windows
            ' share all but their end rows.
            If HistoryRows.Length > Period + 3 Then
                SeriesStart = HistoryRows.Length - (Period + 1)
                LastIndex = HistoryRows.Length - 1
                For Database.RowCount = SeriesStart To LastIndex
                    _currentRow = HistoryRows(Database.RowCount)
                    ' A bar with no range contributes zero flow instead of dividing by zero.
                    If _currentRow("high") - _currentRow("low") = 0 Then
                        varMath(0) = 0
                    Else
                        ' The multiplier runs from -1 when the close is at the low to +1 when it
                        ' is at the high. Example: high 10, low 8, close 9.5 gives (1.5-0.5)/2 =
                        ' 0.5 of the bar's volume.
                        varMath(0) = ((_currentRow("close") - _currentRow("low")) - _
                        (_currentRow("high") - _currentRow("close"))) / (_currentRow("high") - _currentRow("low")) * _currentRow("volume")
                    End If
                    flowValues.Add(varMath(0))
                Next

                ' Sums the volume of the older window (all rows but the newest); the next loop
                ' sums the newer window (all rows but the oldest).
                For Database.RowCount = SeriesStart To LastIndex - 1
                    varMath(1) = varMath(1) + HistoryRows(Database.RowCount)("volume")
                Next
                For Database.RowCount = SeriesStart + 1 To LastIndex
                    varMath(2) = varMath(2) + HistoryRows(Database.RowCount)("volume")
                Next
                LastIndex = flowValues.Count - 1

                ' flowValues index 0 matches SeriesStart, so these two sums cover the same older
                ' and newer windows as the volume sums.
                For Database.RowCount = 0 To LastIndex - 1
                    varMath(3) += flowValues(Database.RowCount)
                Next
                For Database.RowCount = 1 To LastIndex
                    varMath(4) += flowValues(Database.RowCount)
                Next
                ' Each score is a window's flow sum over the same window's volume sum. It stays
                ' between -1 and 1 when volumes are non-negative and every close lies within its
                ' bar's range.
                Score4 = varMath(3) / varMath(1)
                Score3 = varMath(4) / varMath(2)
            End If
        Catch ex As Exception
            Score4 = 0
            Score3 = 0
        End Try
    End Sub
#End Region
#Region "Channel Index"
    ''' <summary>
    ''' Computes the commodity channel index over Period bars from TextBox72, using typical prices
    ''' of the last Period+1 rows. Delta1 is for the previous bar and Delta2 for the newest bar.
    ''' </summary>
    Private Sub CalculateBands(ByVal symbDesc As String)
        Dim varMath As Double()
        Dim typicalPrices As List(Of Double)
        Try
            Period = CInt(Val(GetTextBox72().Text))
            varMath = New Double(4) {}
            Delta1 = 0
            Delta2 = 0
            typicalPrices = New List(Of Double)
            typicalPrices.Clear()
            For Database.RowCount = 0 To 4
                varMath(Database.RowCount) = 0
            Next
            If HistoryRows.Length > Period + 3 Then
                SeriesStart = HistoryRows.Length - (Period + 1)
                LastIndex = HistoryRows.Length - 1
                For Database.RowCount = SeriesStart To LastIndex
                    _currentRow = HistoryRows(Database.RowCount)
                    ' The typical price is the mean of close, high and low; varMath(2) totals all
                    ' Period+1 of them.
                    varMath(0) = (_currentRow("close") + _currentRow("high") + _currentRow("low")) / 3
                    varMath(2) = varMath(2) + varMath(0)
                    typicalPrices.Add(varMath(0))
                Next
                ' Subtracting the newest or the oldest typical price from the total gives each
                ' window's sum. varMath(0) is thus the older window's mean and varMath(1) the
                ' newer window's.
                varMath(0) = (varMath(2) - typicalPrices(typicalPrices.Count - 1)) / Period
                varMath(1) = (varMath(2) - typicalPrices(0)) / Period
                LastIndex = typicalPrices.Count - 2
                ' Mean absolute deviation of the older window, indices 0 to Period-1, around its
                ' own mean.
                For Database.RowCount = 0 To LastIndex
                    varMath(3) = varMath(3) + Math.Abs(varMath(0) - typicalPrices(Database.RowCount))
                Next
                ' The deviation sum is divided by Period, as are the means above.
                varMath(3) = varMath(3) / Period
                ' 0.015 is the standard channel index scale. Example: Period 3 with typical prices
                ' 10, 11, 12, 13 gives an older mean of 11 and a deviation of (1+0+1)/3, so Delta1
                ' = (12-11)/(0.015*0.667) = 100. The newer window 11, 12, 13 likewise gives Delta2
                ' = 100.
                Delta1 = (typicalPrices(LastIndex) - varMath(0)) / (0.015 * varMath(3))
                ' Same deviation for the newer window, indices 1 to Period, around its mean.
                For Database.RowCount = 1 To LastIndex + 1
                    varMath(4) = varMath(4) + Math.Abs(varMath(1) - typicalPrices(Database.RowCount))
                Next
                varMath(4) = varMath(4) / Period
                Delta2 = (typicalPrices(typicalPrices.Count - 1) - varMath(1)) / (0.015 * varMath(4))
            End If
        Catch ex As Exception
            Delta1 = 0
            Delta2 = 0
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Puts all thirteen filter combo boxes back on their first entry and removes the table view's
    ''' row filter. Each box needs at least one item, since index 0 on an empty ComboBox throws.
    ''' </summary>
    Private Sub ResetFilters(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
        GetComboBox11().SelectedIndex = 0
        GetComboBox13().SelectedIndex = 0
        GetComboBox4().SelectedIndex = 0
        GetComboBox6().SelectedIndex = 0
        GetComboBox1().SelectedIndex = 0
        GetComboBox5().SelectedIndex = 0
        GetComboBox8().SelectedIndex = 0
        GetComboBox10().SelectedIndex = 0
        GetComboBox2().SelectedIndex = 0
        GetComboBox12().SelectedIndex = 0
        GetComboBox3().SelectedIndex = 0
        GetComboBox7().SelectedIndex = 0
        GetComboBox9().SelectedIndex = 0

        ResultTable.DefaultView.RowFilter = String.Empty
    End Sub

    ''' <summary>
    ''' Raises SelectionChanged before ApplyRowFilter runs. The record count is read from the grid
    ''' after both steps, so the label reflects the grid as it then stands.
    ''' </summary>
    Private Sub OnDataRefresh(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        RaiseEvent SelectionChanged()
        ApplyRowFilter()
        GetLabel3().Text = "Total record : " & CStr(GetDataGrid().RowCount) & StringTable.GetString(-339660771)
    End Sub

    ''' <summary>
    ''' Button2 shows Panel2 on top and Button12 hides it. Either click also moves Panel1 to the
    ''' left edge, where it stays until the pointer enters the grid or Label3.
    ''' </summary>
    Private Sub ToggleOverlay(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click, Button12.Click
        If sender Is GetButton2() Then
            GetPanel2().Visible = True
            GetPanel2().BringToFront()
        ElseIf sender Is GetButton12() Then
            GetPanel2().Visible = False
        End If
        GetPanel1().Left = 0
    End Sub

    ''' <summary>
    ''' Moves Panel1 back to OriginalLeft, undoing the shift made by ToggleOverlay.
    ''' </summary>
    Private Sub PositionOverlay(ByVal sender As Object, ByVal e As EventArgs) Handles DataGrid.MouseEnter, Label3.MouseEnter
        GetPanel1().Left = OriginalLeft
    End Sub

    ''' <summary>
    ''' Every listed text box passes its key presses to Database.NumbersOnly. This includes
    ''' TextBox8, TextBox72, TextBox82 and TextBox92, whose text the calculations above parse with
    ''' Val.
    ''' </summary>
    Private Sub HandleKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress, TextBox10.KeyPress, TextBox11.KeyPress, TextBox12.KeyPress, TextBox42.KeyPress, TextBox52.KeyPress, TextBox62.KeyPress, TextBox72.KeyPress, TextBox82.KeyPress, TextBox92.KeyPress
        Database.NumbersOnly(e)
    End Sub

End Class
