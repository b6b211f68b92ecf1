' Colors paired cells of the results grid, turns the filter combo boxes into DataView row-filter
' expressions, and computes a smoothed indicator over the HIGH values of the history rows.
' ApplyRowFilter writes its expression straight into ResultTable.DefaultView.RowFilter, while
' BuildSecondaryFilter only leaves its expression in the SecondaryFilter field for other code to
' read. ColorCellsByComparison runs on every CellFormatting event of DataGrid and reads a sibling
' cell of the same row. ComputeSmoothing reads three period lengths from text boxes and leaves its
' results in Momentum, Baseline and Deviation. The filter builders and ComputeSmoothing use the
' shared Database.RowIndex and Database.RowCount as loop counters, so each call changes those
' values.
Partial Public NotInheritable Class ConfigurationPanel
    Inherits UserControl

#Region "Trade Métodos ProFx Simulador Control Variables"

#End Region

#Region "Trade Métodos ProFx Simulador Control"

    ''' <summary>
    ''' Runs for every cell the grid paints; only the six watched columns are restyled, each
    ''' compared against one partner column in the same row, and every other cell keeps its default
    ''' style.
    ''' </summary>
    Private Sub ColorCellsByComparison(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles DataGrid.CellFormatting
        ' Column names come from StringTable.om, so this column and its partner on the next line
        ' must keep matching the grid's actual column names or the block silently never runs.
        If GetDataGrid().Columns(e.ColumnIndex).Name = StringTable.om(-339663767) Then
            ' The comparison is late-bound on the cell Values; for example, a partner value of
            ' 1.25 against 1.20 in this cell takes this branch and paints a light red background.
            If GetDataGrid().Item(StringTable.om(-339663811), e.RowIndex).Value > GetDataGrid().Item(StringTable.om(-339663767), e.RowIndex).Value Then
                ' The selected color is a paler tint of the same hue, so a selected row still
                ' shows the comparison result.
                e.CellStyle.BackColor = Color.FromArgb(&HFF, 192, 192)
                e.CellStyle.SelectionBackColor = Color.FromArgb(&HFF, 230, 230)
            ElseIf GetDataGrid().Item(StringTable.om(-339663811), e.RowIndex).Value < GetDataGrid().Item(StringTable.om(-339663767), e.RowIndex).Value Then
                ' Partner lower than this cell gives a light green background.
                e.CellStyle.BackColor = Color.FromArgb(192, &HFF, 192)
                e.CellStyle.SelectionBackColor = Color.FromArgb(230, &HFF, 230)
            ElseIf GetDataGrid().Item(StringTable.om(-339663811), e.RowIndex).Value = GetDataGrid().Item(StringTable.om(-339663767), e.RowIndex).Value Then
                ' Equal values give light blue; if none of the three tests holds, the background
                ' is left unchanged.
                e.CellStyle.BackColor = Color.FromArgb(192, 192, &HFF)
                e.CellStyle.SelectionBackColor = Color.FromArgb(230, 230, &HFF)
            End If
            ' The blue text is applied whatever the comparison result was, marking the column as a
            ' compared one.
            e.CellStyle.ForeColor = Color.Blue
            e.CellStyle.SelectionForeColor = Color.Blue
        End If

        ' Same three-way comparison for the second column pair; the remaining blocks repeat it for
        ' the other four pairs with identical colors.
        If GetDataGrid().Columns(e.ColumnIndex).Name = StringTable.om(-339663557) Then
            If GetDataGrid().Item(StringTable.om(-339663394), e.RowIndex).Value > GetDataGrid().Item(StringTable.om(-339663557), e.RowIndex).Value Then
                e.CellStyle.BackColor = Color.FromArgb(&HFF, 192, 192)
                e.CellStyle.SelectionBackColor = Color.FromArgb(&HFF, 230, 230)
            ElseIf GetDataGrid().Item(StringTable.om(-339663394), e.RowIndex).Value < GetDataGrid().Item(StringTable.om(-339663557), e.RowIndex).Value Then
                e.CellStyle.BackColor = Color.FromArgb(192, &HFF, 192)
                e.CellStyle.SelectionBackColor = Color.FromArgb(230, &HFF, 230)
            ElseIf GetDataGrid().Item(StringTable.om(-339663394), e.RowIndex).Value = GetDataGrid().Item(StringTable.om(-339663557), e.RowIndex).Value Then
                e.CellStyle.BackColor = Color.FromArgb(192, 192, &HFF)
                e.CellStyle.SelectionBackColor = Color.FromArgb(230, 230, &HFF)
            End If
            e.CellStyle.ForeColor = Color.Blue
            e.CellStyle.SelectionForeColor = Color.Blue
        End If

        If GetDataGrid().Columns(e.ColumnIndex).Name = StringTable.om(-339662106) Then
            If GetDataGrid().Item(StringTable.om(-339662156), e.RowIndex).Value > GetDataGrid().Item(StringTable.om(-339662106), e.RowIndex).Value Then
                e.CellStyle.BackColor = Color.FromArgb(&HFF, 192, 192)
                e.CellStyle.SelectionBackColor = Color.FromArgb(&HFF, 230, 230)
            ElseIf GetDataGrid().Item(StringTable.om(-339662156), e.RowIndex).Value < GetDataGrid().Item(StringTable.om(-339662106), e.RowIndex).Value Then
                e.CellStyle.BackColor = Color.FromArgb(192, &HFF, 192)
                e.CellStyle.SelectionBackColor = Color.FromArgb(230, &HFF, 230)
            ElseIf GetDataGrid().Item(StringTable.om(-339662156), e.RowIndex).Value = GetDataGrid().Item(StringTable.om(-339662106), e.RowIndex).Value Then
                e.CellStyle.BackColor = Color.FromArgb(192, 192, &HFF)
                e.CellStyle.SelectionBackColor = Color.FromArgb(230, 230, &HFF)
            End If
            e.CellStyle.ForeColor = Color.Blue
            e.CellStyle.SelectionForeColor = Color.Blue
        End If

        If GetDataGrid().Columns(e.ColumnIndex).Name = StringTable.om(-339662234) Then
            If GetDataGrid().Item(StringTable.om(-339662279), e.RowIndex).Value > GetDataGrid().Item(StringTable.om(-339662234), e.RowIndex).Value Then
                e.CellStyle.BackColor = Color.FromArgb(&HFF, 192, 192)
                e.CellStyle.SelectionBackColor = Color.FromArgb(&HFF, 230, 230)
            ElseIf GetDataGrid().Item(StringTable.om(-339662279), e.RowIndex).Value < GetDataGrid().Item(StringTable.om(-339662234), e.RowIndex).Value Then
                e.CellStyle.BackColor = Color.FromArgb(192, &HFF, 192)
                e.CellStyle.SelectionBackColor = Color.FromArgb(230, &HFF, 230)
            ElseIf GetDataGrid().Item(StringTable.om(-339662279), e.RowIndex).Value = GetDataGrid().Item(StringTable.om(-339662234), e.RowIndex).Value Then
                e.CellStyle.BackColor = Color.FromArgb(192, 192, &HFF)
                e.CellStyle.SelectionBackColor = Color.FromArgb(230, 230, &HFF)
            End If
            e.CellStyle.ForeColor = Color.Blue
            e.CellStyle.SelectionForeColor = Color.Blue
        End If

        If GetDataGrid().Columns(e.ColumnIndex).Name = StringTable.om(-339661901) Then
            If GetDataGrid().Item(StringTable.om(-339662264), e.RowIndex).Value > GetDataGrid().Item(StringTable.om(-339661901), e.RowIndex).Value Then
                e.CellStyle.BackColor = Color.FromArgb(&HFF, 192, 192)
                e.CellStyle.SelectionBackColor = Color.FromArgb(&HFF, 230, 230)
            ElseIf GetDataGrid().Item(StringTable.om(-339662264), e.RowIndex).Value < GetDataGrid().Item(StringTable.om(-339661901), e.RowIndex).Value Then
                e.CellStyle.BackColor = Color.FromArgb(192, &HFF, 192)
                e.CellStyle.SelectionBackColor = Color.FromArgb(230, &HFF, 230)
            ElseIf GetDataGrid().Item(StringTable.om(-339662264), e.RowIndex).Value = GetDataGrid().Item(StringTable.om(-339661901), e.RowIndex).Value Then
                e.CellStyle.BackColor = Color.FromArgb(192, 192, &HFF)
                e.CellStyle.SelectionBackColor = Color.FromArgb(230, 230, &HFF)
            End If
            e.CellStyle.ForeColor = Color.Blue
            e.CellStyle.SelectionForeColor = Color.Blue
        End If

        If GetDataGrid().Columns(e.ColumnIndex).Name = StringTable.om(-339662597) Then
            If GetDataGrid().Item(StringTable.om(-339662702), e.RowIndex).Value > GetDataGrid().Item(StringTable.om(-339662597), e.RowIndex).Value Then
                e.CellStyle.BackColor = Color.FromArgb(&HFF, 192, 192)
                e.CellStyle.SelectionBackColor = Color.FromArgb(&HFF, 230, 230)
            ElseIf GetDataGrid().Item(StringTable.om(-339662702), e.RowIndex).Value < GetDataGrid().Item(StringTable.om(-339662597), e.RowIndex).Value Then
                e.CellStyle.BackColor = Color.FromArgb(192, &HFF, 192)
                e.CellStyle.SelectionBackColor = Color.FromArgb(230, &HFF, 230)
            ElseIf GetDataGrid().Item(StringTable.om(-339662702), e.RowIndex).Value = GetDataGrid().Item(StringTable.om(-339662597), e.RowIndex).Value Then
                e.CellStyle.BackColor = Color.FromArgb(192, 192, &HFF)
                e.CellStyle.SelectionBackColor = Color.FromArgb(230, 230, &HFF)
            End If
            e.CellStyle.ForeColor = Color.Blue
            e.CellStyle.SelectionForeColor = Color.Blue
        End If

        If GetDataGrid().Columns(e.ColumnIndex).Name = StringTable.om(-339662838) Then
            If GetDataGrid().Item(StringTable.om(-339662814), e.RowIndex).Value > GetDataGrid().Item(StringTable.om(-339662838), e.RowIndex).Value Then
                e.CellStyle.BackColor = Color.FromArgb(&HFF, 192, 192)
                e.CellStyle.SelectionBackColor = Color.FromArgb(&HFF, 230, 230)
            ElseIf GetDataGrid().Item(StringTable.om(-339662814), e.RowIndex).Value < GetDataGrid().Item(StringTable.om(-339662838), e.RowIndex).Value Then
                e.CellStyle.BackColor = Color.FromArgb(192, &HFF, 192)
                e.CellStyle.SelectionBackColor = Color.FromArgb(230, &HFF, 230)
            ElseIf GetDataGrid().Item(StringTable.om(-339662814), e.RowIndex).Value = GetDataGrid().Item(StringTable.om(-339662838), e.RowIndex).Value Then
                e.CellStyle.BackColor = Color.FromArgb(192, 192, &HFF)
                e.CellStyle.SelectionBackColor = Color.FromArgb(230, 230, &HFF)
            End If
            e.CellStyle.ForeColor = Color.Blue
            e.CellStyle.SelectionForeColor = Color.Blue
        End If

    End Sub

    ''' <summary>
    ''' Builds a DataView filter from the filter combo boxes, where index 0 of every box means no
    ''' condition, and applies it to ResultTable's default view.
    ''' </summary>
    Public Sub ApplyRowFilter()

        Dim filterText As String = String.Empty
        ' One slot per combo box; slots 0 to 12 are filled below, and slot 13 is never assigned,
        ' so it stays empty and adds nothing.
        Dim conditionsList(13) As String

        ' Clearing every slot lets the join loop below treat an empty string as no condition for
        ' that box.
        For Database.RowIndex = 0 To 13
            conditionsList(Database.RowIndex) = String.Empty
        Next

        Select Case GetComboBox11().SelectedIndex
            Case 1 : conditionsList(0) = "SUCCESS = true"
            Case 2 : conditionsList(0) = "SUCCESS = false"
            Case 3 : conditionsList(0) = "SUCCESSPROBABILIDADVOLTOSS = true"
        End Select

        Select Case GetComboBox13().SelectedIndex
            Case 1 : conditionsList(1) = "ROTURAAZVOLATILITYALERTS >= 1"
            Case 2 : conditionsList(1) = "ROTURABAJAVOLATILITYALERTS >= 1"
        End Select
        Select Case GetComboBox4().SelectedIndex
            Case 1 : conditionsList(2) = "RUEDA1VIDASECUENCIA >= 1"
            Case 2 : conditionsList(2) = "RUEDA1VIDASECUENCIA <= -1"
            Case 3 : conditionsList(2) = "RUEDA1VIDASECUENCIA = 0"
        End Select
        Select Case GetComboBox6().SelectedIndex
            Case 1 : conditionsList(3) = "RUEDA2POSITIVOALLTIMEVIDA >= 1"
            Case 2 : conditionsList(3) = "RUEDA2NEGATIVOALLTIMEVIDA >= 1"
            Case 3 : conditionsList(3) = "RUEDA2NEUTRALALLTIMEVIDA >= 1"
        End Select
        ' The symbol box also treats index 0 as no condition; any other selection excludes the
        ' symbol shown in its Text.
        If GetComboBox3().SelectedIndex > 0 Then
            conditionsList(4) = "NOT SYMBOL = " & GetComboBox3().Text & ""
        End If
        Select Case GetComboBox8().SelectedIndex
            Case 1 : conditionsList(5) = "BUYPRICEBOVEDABAJALOWCIRCLE1 = true"
            Case 2 : conditionsList(5) = "BUYPRICEBOVEDABAJALOWCIRCLE2 = true"
            Case 3 : conditionsList(5) = "BUYPRICEBOVEDABAJALOWCIRCLE2_3 = true"
        End Select
        Select Case GetComboBox10().SelectedIndex
            Case 1 : conditionsList(6) = "BUY = true"
            Case 2 : conditionsList(6) = "BUYCONFIRMED = true"
        End Select
        Select Case GetComboBox1().SelectedIndex
            Case 1 : conditionsList(7) = "SOUND = 1"
            Case 2 : conditionsList(7) = "SOUND = 2"
            Case 3 : conditionsList(7) = "SOUND = 3"
        End Select
        Select Case GetComboBox5().SelectedIndex
            Case 1 : conditionsList(8) = "SARCONTADOR >= 1"
            Case 2 : conditionsList(8) = "SARCONTADOR <= -1"
        End Select
        Select Case GetComboBox9().SelectedIndex
            ' This choice keeps rows whose status is either 1 or -1, that is, any nonzero status
            ' among the listed values.
            Case 1 : conditionsList(9) = "ISHIDOTZSTATUS = 1 OR ISHIDOTZSTATUS = -1"
            Case 2 : conditionsList(9) = "ISHIDOTZSTATUS = 1"
            Case 3 : conditionsList(9) = "ISHIDOTZSTATUS = -1"
            Case 4 : conditionsList(9) = "ISHIDOTZSTATUS = 0"
        End Select
        Select Case GetComboBox7().SelectedIndex
            Case 1 : conditionsList(10) = "BANDASROTURABAJAVOLATILITY = true"
            Case 2 : conditionsList(10) = "BANDASROTURAALTAVOLATILITY = true"
        End Select
        Select Case GetComboBox2().SelectedIndex
            Case 1 : conditionsList(11) = "LSTSTOCHRSISTATUS = 1"
            Case 2 : conditionsList(11) = "LSTSTOCHRSISTATUS = -1"
        End Select
        Select Case GetComboBox12().SelectedIndex
            Case 1 : conditionsList(12) = "ISHIBENTZSTATUS = 1"
            Case 2 : conditionsList(12) = "ISHIBENTZSTATUS = -1"
        End Select

        ' After this loop Database.RowIndex holds 14, which any other code reading that shared
        ' counter will see.
        For Database.RowIndex = 0 To 13
            ' Each present condition is prefixed with " AND "; for example BUY = true and SOUND =
            ' 2 produce " AND BUY = true AND SOUND = 2".
            If Not conditionsList(Database.RowIndex) = String.Empty Then filterText += " AND " & conditionsList(Database.RowIndex)
        Next

        ' Cutting the first five characters removes the leading " AND ", leaving "BUY = true AND
        ' SOUND = 2"; with no conditions the text stays empty.
        If filterText.Length >= 5 Then
            filterText = filterText.Substring(5)
        End If

        ' An empty RowFilter removes filtering, so clearing every box shows all rows again.
        ResultTable.DefaultView.RowFilter = filterText

    End Sub

    ''' <summary>
    ''' Assembles a negated filter from three other combo boxes into the SecondaryFilter field;
    ''' nothing is applied to a view here.
    ''' </summary>
    Public Sub BuildSecondaryFilter()

        ' Reset first because the loop below appends to the field, so a previous call's text would
        ' otherwise remain.
        SecondaryFilter = String.Empty
        Dim conditionsList(3) As String

        For Database.RowIndex = 0 To 3
            conditionsList(Database.RowIndex) = String.Empty
        Next

        ' Matching is on the displayed text, so "---ALL----" must match the item text exactly to
        ' mean no condition.
        Select Case GetComboBox22().Text
            Case "---ALL----"
            Case "NONE"
                conditionsList(0) = "PSARCONTADOR = 0"
            Case Else
                ' Any other entry is inserted as-is after the equals sign, so the item text must
                ' be a value the filter expression can parse.
                conditionsList(0) = "RUEDA1VIDASECUENCIA = " & GetComboBox22().Text & ""
        End Select

        ' The second box has no NONE case; anything other than the all entry becomes an equality
        ' test.
        If Not GetComboBox14().Text = "---ALL----" Then
            conditionsList(1) = "RUEDA2VIDASECUENCIA = " & GetComboBox14().Text & ""
        End If

        ' Index 0 adds nothing; indexes 1 to 6 each test a single status value.
        Select Case GetComboBox15().SelectedIndex
            Case 1 : conditionsList(2) = "ISHIDOTZSTATUS = -1"
            Case 2 : conditionsList(2) = "ISHIDOTZSTATUS = 1"
            Case 3 : conditionsList(2) = "LSTSTOCHRSISTATUS = 1"
            Case 4 : conditionsList(2) = "LSTSTOCHRSISTATUS = -1"
            Case 5 : conditionsList(2) = "LSTSTOCHRSISTATUS = 0"
            Case 6 : conditionsList(2) = "ISHIDOTZSTATUS = 0"
        End Select

        ' Same join as in ApplyRowFilter, with Database.RowIndex left at 4 afterwards.
        For Database.RowIndex = 0 To 3
            If Not conditionsList(Database.RowIndex) = String.Empty Then SecondaryFilter += " AND " & conditionsList(Database.RowIndex)
        Next

        ' Any single condition plus its " AND " is longer than five characters, so this holds
        ' exactly when something was added; otherwise SecondaryFilter stays empty.
        If SecondaryFilter.Length > 5 Then
            SecondaryFilter = SecondaryFilter.Substring(5)
            ' The stripped conditions are prefixed with "NOT (" so the combined group is negated.
            SecondaryFilter = "NOT (" & SecondaryFilter
        End If

    End Sub
#End Region

#Region "Trade Métodos ProFx Simulador Functions"

    ''' <summary>
    ''' Computes a fast-minus-slow exponential average of the HIGH column, a signal average of that
    ''' difference, and their gap, over HistoryRows in index order, so the outputs describe the row
    ''' at HistoryRows.Length - 1.
    ''' </summary>
    Private Sub ComputeSmoothing(ByVal symbDesc As String)

        Dim macdValues() As Double
        Dim k() As Double

        Try

            ' Val yields 0 for text that does not start with a number, and CInt rounds the parsed
            ' value.
            Period = CInt(Val(GetTextBox2().Text))
            MediumPeriod = CInt(Val(GetTextBox4().Text))
            LongPeriod = CInt(Val(GetTextBox5().Text))

            ' Smoothing factor 2/(n+1) for the fast, slow and signal averages; with periods 12, 26
            ' and 9 they are about 0.1538, 0.0741 and 0.2.
            ReDim k(2)
            k(0) = 2 / (Period + 1)
            k(1) = 2 / (MediumPeriod + 1)
            k(2) = 2 / (LongPeriod + 1)
            ReDim macdValues(5)
            ' Outputs start at zero so they remain zero when there is too little history.
            Momentum = 0
            Baseline = 0
            Deviation = 0

            ' Requires more rows than the three periods combined; with 12, 26 and 9 at least 48
            ' rows are needed.
            If HistoryRows.Length > (MediumPeriod + LongPeriod + Period) Then

                For Database.RowCount = 0 To 5
                    macdValues(Database.RowCount) = 0
                Next
                ' Both averages are seeded with simple means: the fast over rows 0 to Period-1,
                ' the slow over rows 0 to MediumPeriod-1.
                For Database.RowCount = 0 To Period - 1
                    macdValues(0) = macdValues(0) + HistoryRows(Database.RowCount).Item("HIGH")
                Next
                For Database.RowCount = 0 To MediumPeriod - 1
                    macdValues(1) = macdValues(1) + HistoryRows(Database.RowCount).Item("HIGH")
                Next
                macdValues(0) = macdValues(0) / Period
                macdValues(1) = macdValues(1) / MediumPeriod
                ' Brings the fast average forward exponentially to the same row as the slow seed,
                ' rows 12 to 25 in the example.
                For Database.RowCount = Period To MediumPeriod - 1
                    macdValues(0) = ((HistoryRows(Database.RowCount).Item("HIGH") - macdValues(0)) * k(0)) + macdValues(0)
                Next

                ' End of the signal seeding window; with 26 and 9 this is row 33.
                LastIndex = MediumPeriod + LongPeriod - 2
                ' The difference at the seed row is the first of LongPeriod samples summed for the
                ' signal seed.
                macdValues(3) = macdValues(3) + (macdValues(0) - macdValues(1))

                ' Rows 26 to 33 in the example add eight more differences, nine in total with the
                ' one above.
                For Database.RowCount = MediumPeriod To LastIndex
                    macdValues(0) = ((HistoryRows(Database.RowCount).Item("HIGH") - macdValues(0)) * k(0)) + macdValues(0)
                    macdValues(1) = ((HistoryRows(Database.RowCount).Item("HIGH") - macdValues(1)) * k(1)) + macdValues(1)
                    macdValues(3) = macdValues(3) + (macdValues(0) - macdValues(1))
                Next

                ' Dividing by LongPeriod turns the sum into a simple mean that seeds the signal
                ' average.
                macdValues(3) = macdValues(3) / LongPeriod

                ' SeriesStart is the first row after the seeding window, 34 in the example;
                ' LastIndex then becomes the final history row.
                SeriesStart = LastIndex + 1
                LastIndex = HistoryRows.Length - 1
                macdValues(2) = macdValues(0) - macdValues(1)
                macdValues(4) = macdValues(2) - macdValues(3)

                ' Advances both averages and the signal through the rows up to the final one;
                ' every row processed also moves the signal with factor k(2).
                For Database.RowCount = MediumPeriod To LastIndex
                    macdValues(0) = ((HistoryRows(Database.RowCount).Item("HIGH") - macdValues(0)) * k(0)) + macdValues(0)
                    macdValues(1) = ((HistoryRows(Database.RowCount).Item("HIGH") - macdValues(1)) * k(1)) + macdValues(1)
                    ' Saves the difference before this row's update, so after the loop slot 5
                    ' holds the difference from one step earlier.
                    macdValues(5) = macdValues(2)

                    macdValues(2) = macdValues(0) - macdValues(1)
                    macdValues(3) = ((macdValues(2) - macdValues(3)) * k(2)) + macdValues(3)
                    macdValues(4) = macdValues(2) - macdValues(3)
                Next

                ' Momentum is the final fast-minus-slow difference.
                Momentum = CSng(macdValues(2))

                ' Baseline is that difference from one step before the final row, letting callers
                ' compare the last two values.
                Baseline = CSng(macdValues(5))

                ' Deviation is the final difference minus the signal average.
                Deviation = CSng(macdValues(4))

            End If

        Catch eex As Exception

            ' Any exception during parsing or reading rows resets all three outputs to zero rather
            ' than leaving partial results.
            Baseline = 0
            Momentum = 0
            Deviation = 0

        End Try

    End Sub

#End Region

End Class
