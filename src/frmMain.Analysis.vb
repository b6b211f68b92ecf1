' Loads trade records from the OleDb table named by the form's Text into the results grids,
' colours them, computes a lot allocation from a balance and a stop loss, and fills a secondary
' grid with OPEN records, either raw or grouped into fixed-size blocks. DoAnalysis works out
' _startDate from the period selector, rebuilds the shared _dataTable that both MainResultsGrid
' and printGrid bind to, and reselects the row whose key Database.SelectedKeys keeps for this
' form. RefreshGrid uses the _startDate that DoAnalysis last set, so its date window follows the
' most recent analysis. The two CellFormatting handlers colour rows by their sign, or by
' comparison with the next row.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'auto lot size calc


#Region "PRIVATE/PUBLIC None-Control scope methods, functions & subs"

    Public Sub DoAnalysis()

        ' The flag stays False while the table is refilled and a row is selected; both the success
        ' path and the error path set it back to True.
        _isGridReady = False     'false dhulu, bile siap closeposition bru buleh true , ntah giti dia bleh akses .showValue

        Dim selectedKey As String = String.Empty

        ' The form's Name picks which slot of Database.SelectedKeys holds the key to reselect; a
        ' Name not listed leaves selectedKey empty, so row 0 is selected instead.
        Select Case Me.Name
            Case "frmMain"
                selectedKey = Database.SelectedKeys(0)
            Case "frmMain_Bisa"
                selectedKey = Database.SelectedKeys(1)
            Case "frmMain_Recovery"
                selectedKey = Database.SelectedKeys(2)
            Case "frmBalanceSafetyNet"
                selectedKey = Database.SelectedKeys(3)
            Case "frmMain_MartingaleArb"
                selectedKey = Database.SelectedKeys(4)
            Case "frmMain_Ariz"
                selectedKey = Database.SelectedKeys(5)
        End Select

        ' The query below appends _filterFrom and _filterSecondary after pairString, so it runs
        ' after this call.
        MakeFilter()

        '-------- display period of the record to show! 
        Select Case Me.FifthSelectorBox.SelectedIndex
            ' Each index maps to a number of days back; with no index in 0 to 10 (for example -1
            ' when nothing is selected), ReportIndex keeps its previous value.
            Case 0
                ReportIndex = -30
            Case 1
                ReportIndex = -120
            Case 2
                ReportIndex = -180
            Case 3
                ReportIndex = -270
            Case 4
                ReportIndex = -365
            Case 5
                ReportIndex = -545
            Case 6
                ReportIndex = -730
            Case 7
                ReportIndex = -910
            Case 8
                ReportIndex = -1095
            Case 9
                ReportIndex = -1460
            Case 10
                ReportIndex = -1825
        End Select

        ' For example, index 1 gives -120, so records from 120 days before today onward are shown.
        _startDate = Today.AddDays(ReportIndex)

        Try
            'display the events to perform
            If My.Forms.frmMainView.ucMainView.ViewMode.SelectedIndex = 0 Then
                ' Chr(35) is '#', the Access date delimiter, and the escaped slashes keep the date
                ' as MM/dd/yyyy whatever the culture. View mode 0 filters on eventDate and any
                ' other mode filters on closeDate; both sort by eventDate.
                Database.CommandText = "SELECT * FROM " & Me.Text & " WHERE eventDate>=" & Chr(35) & Format(_startDate, "MM\/dd\/yyyy") & Chr(35) & " AND " & _
                        "pairString " & _filterFrom & " " & _filterSecondary & " ORDER BY eventDate ASC;"
            Else
                Database.CommandText = "SELECT * FROM " & Me.Text & " WHERE closeDate>=" & Chr(35) & Format(_startDate, "MM\/dd\/yyyy") & Chr(35) & " AND " & _
                        "pairString " & _filterFrom & " " & _filterSecondary & " ORDER BY eventDate ASC;"
            End If

            Dim adapter As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(Database.CommandText, Database.Connection)

            ' _dataTable is reused across calls, so its rows are cleared before Fill to keep a
            ' refresh from appending to the old records.
            _dataTable.Rows.Clear()
            adapter.Fill(_dataTable)
            Me.MainResultsGrid.DataSource = _dataTable
            Me.printGrid.DataSource = _dataTable

            'b.v. select the specified row
            Try
                ' A key shorter than two characters is ignored. On a match, Exit Try leaves the
                ' block so the fallback to row 0 below does not run. On an empty grid, indexing
                ' row 0 throws and the empty Catch swallows it.
                If selectedKey.Length > 1 Then
                    Dim i As Integer
                    For i = 0 To Me.MainResultsGrid.RowCount - 1
                        If Me.MainResultsGrid(0, i).Value = selectedKey Then
                            Me.MainResultsGrid.CurrentCell = Me.MainResultsGrid(0, i)
                            SelectRow(i)
                            Exit Try
                        End If
                    Next
                End If
                'selected row = 0
                Me.MainResultsGrid.CurrentCell = Me.MainResultsGrid(0, 0)
                SelectRow(0)
            Catch ex As Exception
            End Try

            _isGridReady = True     'YES, allow subroutine ini run .showResults

            ' Each Compute sums profit over CLOSE rows only: all of them, then the positive ones,
            ' then the negative ones.
            Me.EighthCaptionLabel.Text = CStr(Me.MainResultsGrid.Rows.Count) & " record(s)  Net: " & _dataTable.Compute("SUM(profit)", "type='CLOSE'") & "   Wins: " & _dataTable.Compute("SUM(profit)", "type='CLOSE' AND profit>0") & "   Loss: " & _dataTable.Compute("SUM(profit)", "type='CLOSE' AND profit<0")

            adapter.Dispose()

        Catch ex As Exception
            _isGridReady = True     'YES, allow subroutine ini run .showResults

            ' The error is shown only in view mode 0; in other modes a failed load is silent apart
            ' from re-enabling the grid flag.
            If My.Forms.frmMainView.ucMainView.ViewMode.SelectedIndex = 0 Then MsgBox(ex.Message, MsgBoxStyle.Critical, "DoAnalysis()")
        End Try

    End Sub

    ''' <summary>
    ''' Every cell in a row is coloured by the sign of that row's column 7 value; Val of text that
    ''' is not a number gives 0, so such rows turn blue. For example, "-12.5" gives -12.5 and a red
    ''' row.
    ''' </summary>
    Private Sub ColorCellByValue(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles MainResultsGrid.CellFormatting
        'clear specified row/column color
        e.CellStyle.ForeColor = Color.Black
        e.CellStyle.SelectionForeColor = Color.White

        'give defect color to specified row
        If Val(String.Empty & Me.MainResultsGrid(7, e.RowIndex).Value) > 0 Then
            e.CellStyle.SelectionBackColor = Color.FromArgb(0, 100, 0)
            e.CellStyle.BackColor = Color.FromArgb(220, 255, 220)
        ElseIf Val(String.Empty & Me.MainResultsGrid(7, e.RowIndex).Value) = 0 Then
            e.CellStyle.SelectionBackColor = Color.FromArgb(0, 0, 100)
            e.CellStyle.BackColor = Color.FromArgb(220, 220, 255)
        ElseIf Val(String.Empty & Me.MainResultsGrid(7, e.RowIndex).Value) < 0 Then
            e.CellStyle.SelectionBackColor = Color.FromArgb(100, 0, 0)
            e.CellStyle.BackColor = Color.FromArgb(255, 220, 220)
        End If

    End Sub

#End Region

#Region "TextBoxSTOP"

    ''' <summary>
    ''' All the numeric price and amount boxes share one key filter in Database.NumberKey.
    ''' </summary>
    Private Sub HandleNumericKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrice1.KeyPress, txtPrice2.KeyPress, ThirdInputBox.KeyPress, SecondInputBox.KeyPress, SixthInputBox.KeyPress, FifthInputBox.KeyPress, movAvg3.KeyPress
        Database.NumberKey(e)
    End Sub

    Private Sub HandleTextKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FourthInputBox.KeyPress
        Database.KeyTab(e)
    End Sub

#End Region


    ''' <summary>
    ''' Recomputes whenever the balance (ThirdInputBox) or the stop loss (SecondInputBox) text
    ''' changes.
    ''' </summary>
    Private Sub ComputeAllocation(ByVal sender As Object, ByVal e As System.EventArgs) Handles ThirdInputBox.TextChanged, SecondInputBox.TextChanged
        Dim balance As Double = Val(Me.ThirdInputBox.Text), stopLoss As Double = Val(Me.SecondInputBox.Text)
        ' A zero balance, or a zero lot count at either step below, exits without touching
        ' FirstInputBox, so the earlier result stays on screen. A zero stop loss or a zero
        ' _lotSize clears it instead.
        If balance = 0 Then Exit Sub
        If stopLoss = 0 Then GoTo L1

        On Error GoTo L1
        ' From here on, any runtime error, such as a failed lookup, an overflow or a division by
        ' zero, jumps to L1 and clears the result.
        Dim positionNum As Integer, risk, leverage As Long
        ' The lot size comes from the periodNum field of the Config row for the current
        ' ReportName; a missing or non-numeric value gives 0 and clears the result.
        _lotSize = CInt(Val(Database.FtchRcd("periodNum", "Config", "pair='" + ReportName + "';")))

        If _lotSize = 0 Then GoTo L1

        ' Integer division rounds both operands to whole numbers first, so a stop loss below 0.5
        ' becomes 0 and the resulting error jumps to L1. The count is then cut down to a whole
        ' multiple of _lotSize. For example, balance 1000, stop 30 and _lotSize 5 give 33,
        ' then 6, then 30 lots.
        positionNum = balance \ stopLoss  'math formula: Pr = n*Pu => n=Pr/Pu(n=number of order; r= return of investment(ROI); 
        If positionNum = 0 Then Exit Sub
        positionNum = positionNum \ _lotSize
        If positionNum = 0 Then Exit Sub
        positionNum = positionNum * _lotSize

        'return finding value
        risk = CLng(positionNum * stopLoss)
        ' Leverage is risk scaled by _rateFactor and is then added to risk. Continuing the
        ' example, 30 lots times stop 30 gives 900; with a _rateFactor of 0.1, leverage is 90,
        ' risk becomes 990, and the balance shown is 1000 - 990 = 10.
        leverage = CLng(risk * _rateFactor)
        risk = risk + leverage

        Me.FirstInputBox.Text = "" + CStr(positionNum) + " lot(s)" + vbNewLine + _
            Database.Separator + "Risk: " + CStr(risk) + " USD" + _
            Database.Separator + "Leverage: " + CStr(leverage) + " USD" + _
            Database.Separator + "Balance: " + CStr(balance - risk) + " USD"

        Exit Sub
L1:
        Me.FirstInputBox.Text = String.Empty
    End Sub


#Region "handle.name.Checked"

    ''' <summary>
    ''' The end-of-day and intraday blocks are independent; if both options are checked, the
    ''' intraday result replaces the end-of-day DataSource.
    ''' </summary>
    Private Sub RefreshGrid()
        'not eq to ucConfig.CheckBoxUsingAllPair().checked
        Dim query As String

        ' End-of-day mode binds OPEN rows as they are; scripOption limits them to ReportName,
        ' while ThirdRadioButton takes every pair and relabels the profit column as a weighted
        ' value.
        If eodOption.Checked = True Then
            If Me.scripOption.Checked = True Then        'checked=surrent 1 pair
                Me.FirstTabPage.Text = ReportName
                query = "SELECT * FROM " & Me.Text & " WHERE pairString=? AND type='OPEN' AND eventDate>=" & Chr(35) & Format(_startDate, "MM\/dd\/yyyy") & Chr(35) & " ORDER BY eventDate ASC;"
                Me.SecondaryGrid.Columns.Item("profit").HeaderText = "SL"
                Me.SecondaryGrid.Columns.Item("eventDate").DefaultCellStyle.Format = "MM/dd/yyyy"
            ElseIf Me.ThirdRadioButton.Checked = True Then    'checked=surrent ALL pairs
                Me.FirstTabPage.Text = "All Pairs"
                query = "SELECT * FROM " & Me.Text & " WHERE type='OPEN' AND eventDate>=" & Chr(35) & Format(_startDate, "MM\/dd\/yyyy") & Chr(35) & " ORDER BY eventDate ASC;"
                Me.SecondaryGrid.Columns.Item("profit").HeaderText = "Weighted SL"
                Me.SecondaryGrid.Columns.Item("eventDate").DefaultCellStyle.Format = "MM/dd/yyyy"
            End If


            Dim adapter As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(query, Database.Connection)
            ' OleDb uses positional ? placeholders, so the value is added only for the single-pair
            ' query, the only one that contains one.
            If Me.scripOption.Checked = True Then adapter.SelectCommand.Parameters.AddWithValue("?", ReportName)
            Dim tmp As DataTable = New DataTable

            tmp.Rows.Clear()
            tmp.Clear()
            adapter.Fill(tmp)
            ' The sort is applied to DefaultView, which is what the grid displays once bound.
            tmp.DefaultView.Sort = "eventDate"
            Me.SecondaryGrid.DataSource = tmp

            adapter.Dispose()
            tmp.Dispose()
        End If

        If intraOption.Checked = True Then
            Dim dayAdapter As OleDb.OleDbDataAdapter

            If Me.scripOption.Checked = True Then        'checked=surrent 1 pair
                Me.FirstTabPage.Text = ReportName
                ' Intraday data is read through Database.SecondConnection, not the main
                ' connection.
                dayAdapter = New OleDb.OleDbDataAdapter("SELECT * FROM " & Me.Text & " WHERE pairString=? AND type='OPEN' AND eventDate>=" & Chr(35) & Format(_startDate, "MM\/dd\/yyyy") & Chr(35) & " ORDER BY eventDate ASC;", Database.SecondConnection)
                dayAdapter.SelectCommand.Parameters.AddWithValue("?", ReportName)
            ElseIf Me.ThirdRadioButton.Checked = True Then    'checked=surrent ALL pairs
                Me.FirstTabPage.Text = "All Pairs"
                dayAdapter = New OleDb.OleDbDataAdapter("SELECT * FROM " & Me.Text & " WHERE type='OPEN' AND eventDate>=" & Chr(35) & Format(_startDate, "MM\/dd\/yyyy") & Chr(35) & " ORDER BY eventDate ASC;", Database.SecondConnection)
            End If

            Dim sourceTable As DataTable = New DataTable
            sourceTable.Rows.Clear()
            dayAdapter.Fill(sourceTable)

            Dim groupedTable As DataTable = New DataTable
            groupedTable.Rows.Clear()
            ' Clone copies the schema without rows, so each grouped row has the same columns as
            ' the source rows.
            groupedTable = sourceTable.Clone

            Dim firstIndex, lastIndex As Integer, lastRow As Integer = sourceTable.Rows.Count - 1
            ' The block size is read from the first two characters of tickBox; for example, "5
            ' ticks" gives "5 " and then 5.
            Dim blockSize As Integer = CInt(Val(Me.tickBox.Text.Substring(0, 2).Trim))
            Dim grandMin, grandMax, lastOpenVal As Double, totalCount As Integer
            Dim tmpDatarow As DataRow

            '---------------------------------------------------------------------------
            For i As Integer = 0 To lastRow Step blockSize
                ' If a row fails to convert, the empty Catch drops its whole block, and the loop
                ' carries on with the next block.
                Try


                    Database.CurrentRow = sourceTable.Rows.Item(i)

                    tmpDatarow = groupedTable.NewRow

                    grandMax = Database.CurrentRow.Item("openVal")
                    grandMin = Database.CurrentRow.Item("openVal")
                    totalCount = Database.CurrentRow.Item("TotalCount")
                    lastOpenVal = Database.CurrentRow.Item("openVal")
                    tmpDatarow("eventDate") = Database.CurrentRow.Item("eventDate")
                    firstIndex = i + 1
                    lastIndex = i + (blockSize - 1)


                    ' When the final block is short, reading past the last row throws here; the
                    ' partial block is still added with the rows read so far.
                    Try
                        For j As Integer = firstIndex To lastIndex

                            Database.CurrentRow = sourceTable.Rows.Item(j)

                            grandMax = Math.Max(grandMax, CDbl(Database.CurrentRow.Item("openVal")))
                            grandMin = Math.Min(grandMin, CDbl(Database.CurrentRow.Item("openVal")))
                            totalCount += Database.CurrentRow.Item("TotalCount")

                            lastOpenVal = Database.CurrentRow.Item("openVal")

                            tmpDatarow("eventDate") = Database.CurrentRow.Item("eventDate")
                        Next j
                    Catch ex As Exception

                    End Try

                    tmpDatarow("Highvalue") = grandMax
                    tmpDatarow("LowValue") = grandMin
                    tmpDatarow("TotalCount") = totalCount
                    tmpDatarow("openVal") = lastOpenVal
                    groupedTable.Rows.Add(tmpDatarow)


                Catch ex As Exception

                End Try

            Next
            '-------------------------------------------------------------------------------

            Me.SecondaryGrid.Columns.Item("profit").HeaderText = "Weighted SL"

            Me.SecondaryGrid.Columns.Item("eventDate").DefaultCellStyle.Format = "MM/dd/yyyy"
            ' Sorting by eventDate keeps the grouped rows in date order in the view the grid
            ' shows.
            groupedTable.DefaultView.Sort = "eventDate"
            Me.SecondaryGrid.DataSource = groupedTable


            dayAdapter.Dispose()
            sourceTable.Dispose()
            groupedTable.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' In intraday mode the grouped rows keep the default colours; otherwise each cell in columns 2
    ''' and 5 is compared with the same column in the next row.
    ''' </summary>
    Private Sub ColorCompareCells(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles SecondaryGrid.CellFormatting
        If intraOption.Checked = True Then Exit Sub

        'clear specified row/column color
        e.CellStyle.SelectionBackColor = Color.LightYellow
        e.CellStyle.SelectionForeColor = Color.Black

        'give defect sorted row looking
        If e.RowIndex = Me.SecondaryGrid.RowCount - 1 Then Exit Sub

        ' Green means the profit value is above the next row's, blue equal and red below; for
        ' example, 10 over 8 is green. The last row has no next row, so it is skipped above.
        If e.ColumnIndex = 2 Then
            If Val(String.Empty & Me.SecondaryGrid("profit", e.RowIndex).Value) > Val(String.Empty & Me.SecondaryGrid("profit", e.RowIndex + 1).Value) Then
                e.CellStyle.ForeColor = Color.Green
                e.CellStyle.SelectionForeColor = Color.Green
            ElseIf Val(String.Empty & Me.SecondaryGrid("profit", e.RowIndex).Value) = Val(String.Empty & Me.SecondaryGrid("profit", e.RowIndex + 1).Value) Then
                e.CellStyle.ForeColor = Color.Blue
                e.CellStyle.SelectionForeColor = Color.Blue
            ElseIf Val(String.Empty & Me.SecondaryGrid("profit", e.RowIndex).Value) < Val(String.Empty & Me.SecondaryGrid("profit", e.RowIndex + 1).Value) Then
                e.CellStyle.ForeColor = Color.Red
                e.CellStyle.SelectionForeColor = Color.Red
            End If
        End If

        ' Column 5 applies the same green, blue and red rule to openVal against the next row.
        If e.ColumnIndex = 5 Then
            If Val(String.Empty & Me.SecondaryGrid("openVal", e.RowIndex).Value) > Val(String.Empty & Me.SecondaryGrid("openVal", e.RowIndex + 1).Value) Then
                e.CellStyle.ForeColor = Color.Green
                e.CellStyle.SelectionForeColor = Color.Green
            ElseIf Val(String.Empty & Me.SecondaryGrid("openVal", e.RowIndex).Value) = Val(String.Empty & Me.SecondaryGrid("openVal", e.RowIndex + 1).Value) Then
                e.CellStyle.ForeColor = Color.Blue
                e.CellStyle.SelectionForeColor = Color.Blue
            ElseIf Val(String.Empty & Me.SecondaryGrid("openVal", e.RowIndex).Value) < Val(String.Empty & Me.SecondaryGrid("openVal", e.RowIndex + 1).Value) Then
                e.CellStyle.ForeColor = Color.Red
                e.CellStyle.SelectionForeColor = Color.Red
            End If
        End If

    End Sub

#End Region

End Class
