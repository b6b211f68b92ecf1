' Drives the main form's side panels, its setup list, the chart's mouse input, grid sorting,
' column layout, indicator picking and note saving. Each side panel keeps the report it last
' loaded in its Tag, and it reloads only when that differs from ReportName. On the chart surface,
' a right click toggles a selected pane through RenderChart. A left press and drag either moves a
' crosshair or builds a drawing whose kind comes from cmbDraw. Mouse up then discards a tiny
' drag's shapes or records the drawing through Database.crl, and both paths set cmbDraw back to 0.
' PixelToValueText and ValueToRowIndex are inverse mappings built on the same 28-pixel offset and
' value scale.
Imports System.Data.OleDb
Imports System.ComponentModel
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class frmMain
    Inherits Form

    Private Sub OnPanelButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fundButton.Click, RefreshButton2.Click, searchButton.Click, newsButton.Click, HoverButton.Click
        ' All four panels are hidden first, so at most one ends up visible. A HoverButton click
        ' shows none of them and only loads the note.
        fundPanel.Visible = False
        findPanel.Visible = False
        newsPanel.Visible = False
        DetailPanel2.Visible = False
        If sender Is fundButton Then
            ' Concatenating String.Empty turns a Nothing Tag into text so it can be compared with
            ' ReportName. Because & binds tighter than <>, the concatenation happens before the
            ' comparison.
            If (ThirdGrid.Tag & String.Empty <> ReportName) Then
                FillData()
                ThirdGrid.Tag = ReportName
            End If
            fundPanel.Visible = True
            fundPanel.BringToFront()
        ElseIf sender Is RefreshButton2 Then
            If (DetailPanel2.Tag & String.Empty <> ReportName) Then
                DetailPanel2.LoadCharts(ReportName)
                DetailPanel2.Tag = ReportName
            End If
            DetailPanel2.Visible = True
            DetailPanel2.BringToFront()
        ElseIf sender Is searchButton Then
            Try
                ' If the grid has no current row, the exception is swallowed and SecondInputBox
                ' keeps its previous text.
                SecondInputBox.Text = String.Empty & (MainResultsGrid.Item("Symbol", MainResultsGrid.CurrentRow.Index).Value)
            Catch ex As Exception
            End Try
            findPanel.Visible = True
            findPanel.BringToFront()
        ElseIf sender Is newsButton Then
            If (newsGrid.Tag & String.Empty <> ReportName) Then
                ' LoadDataTable sets newsGrid.Tag itself, so this branch assigns no Tag. The
                ' Integer 20 is converted to the String parameter.
                LoadDataTable(String.Empty, 20)
            End If
            newsPanel.Visible = True
            newsPanel.BringToFront()
        ElseIf sender Is HoverButton AndAlso (txtNote.Tag & String.Empty <> ReportName) Then
            ' Concatenating String.Empty gives an empty text when FtchRcd returns Nothing. The Tag
            ' then records which report the note belongs to.
            txtNote.Text = String.Empty & Database.FtchRcd("°", "®", "Make Target Table For <strong>" & ReportName & StringTable.GetString(-339734307))
            txtNote.Tag = ReportName
        End If
        ' Panel2 and panCCrit are raised after the side panel, so they stay in front of whichever
        ' panel was just shown.
        Panel2.Left = 0
        Panel2.BringToFront()
        panCCrit.BringToFront()
    End Sub

    ''' <summary>
    ''' Each link reloads the setup list with the top 20 rows. The first argument is a substring
    ''' filter, and FirstLinkLabel passes an empty one so the list is unfiltered.
    ''' </summary>
    Private Sub OnLinkLabelClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FirstLinkLabel.LinkClicked, SecondLinkLabel.LinkClicked, ThirdLinkLabel.LinkClicked, lnkQuart.LinkClicked, lnkRight.LinkClicked, recordLink.LinkClicked, agmLink.LinkClicked
        If sender Is ThirdLinkLabel Then
            LoadDataTable("2", "20")
        ElseIf sender Is SecondLinkLabel Then
            LoadDataTable("0", "20")
        ElseIf sender Is FirstLinkLabel Then
            LoadDataTable(String.Empty, "20")
        ElseIf sender Is lnkQuart Then
            LoadDataTable("Symbol", "20")
        ElseIf sender Is lnkRight Then
            LoadDataTable("ROI", "20")
        ElseIf sender Is recordLink Then
            LoadDataTable("Type", "20")
        ElseIf sender Is agmLink Then
            LoadDataTable("%Change", "20")
        End If
    End Sub

    Private Sub LoadDataTable(ByVal filterText As String, ByVal topCount As String)
        ' The query takes the top rows by [%] for setups whose TimeFrame equals ReportName. Single
        ' quotes in ReportName are doubled before they are placed in the SQL literal. SetupID is
        ' rebuilt as "Instrument | TimeFrame SetupID", and that combined text is what the filter
        ' searches.
        Dim queryParts() As String = {"SELECT TOP ", topCount, " * FROM (SELECT Instrument & ' | ' & TimeFrame & ' ' & SetupID AS SetupID, ScrollIndex, [%] FROM Setups WHERE TimeFrame = '", Replace(ReportName, "'", "''"), "') ORDER BY [%] DESC"}
        Dim adapter As New OleDbDataAdapter(String.Concat(queryParts), Database.Connection)
        Dim table As New DataTable()
        adapter.Fill(table)
        If filterText = String.Empty Then
            newsGrid.DataSource = table
        Else
            ' Clone copies only the schema, so filtered starts with the same columns and no rows.
            Dim filtered As New Data.DataTable
            filtered = table.Clone
            ' The loop assigns each row to the shared Database.CurrentRow member, so this filter
            ' overwrites whatever that member held before.
            For Each Database.CurrentRow In table.Rows
                ' InStr returns the 1-based match position, or 0 for no match, and any nonzero
                ' position counts as True. CompareMethod.Text makes the match case-insensitive, so
                ' the filter "roi" keeps a row whose text contains "ROI".
                If InStr(Database.CurrentRow("SetupID"), filterText, CompareMethod.Text) Then
                    ' Only ScrollIndex and SetupID are copied, so the [%] cell of each filtered
                    ' row is left unset.
                    Dim newRow As Data.DataRow = filtered.NewRow
                    newRow.Item("ScrollIndex") = Database.CurrentRow("ScrollIndex")
                    newRow.Item("SetupID") = Database.CurrentRow("SetupID")
                    filtered.Rows.Add(newRow)
                End If
            Next
            newsGrid.DataSource = filtered
        End If
        ' Column 0 is SetupID, following the select order of the inner query.
        newsGrid.Columns(0).HeaderText = ReportName & " System Setups"
        newsGrid.Tag = ReportName
    End Sub

    Private Sub OnChartMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ShapeHolder.MouseDown
        favPanel.Visible = False
        ' Right clicks alternate between picking a pane and clearing it, tracked by
        ' _hasSavedSelection. With optPV checked, right clicks are ignored.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If (optPV.Checked) Then Exit Sub
            If Not _hasSavedSelection Then
                If _paneHeight = 0 Then Exit Sub
                If (_paneHeight > 0 And _mainChartHeight > 0) Then
                    If e.Y < _mainChartHeight Then
                        RenderChart(0)
                        _selectedPane = 0
                    Else
                        ' The distance below the main chart is divided by _paneHeight, used as one
                        ' pane's height. With _mainChartHeight 300 and _paneHeight 100, a click at
                        ' Y=450 gives 1.5 and renders pane 2. A ratio above 4.99 matches no case,
                        ' so nothing is redrawn, but the selection is still marked as saved.
                        Dim ratio As Double = ((e.Y - _mainChartHeight) / _paneHeight)
                        Select Case ratio
                            Case Is <= 1
                                RenderChart(1)
                                _selectedPane = 1
                            Case Is <= 2
                                RenderChart(2)
                                _selectedPane = 2
                            Case Is <= 3
                                RenderChart(3)
                                _selectedPane = 3
                            Case Is <= 4
                                RenderChart(4)
                                _selectedPane = 4
                            Case Is <= 4.99
                                RenderChart(5)
                                _selectedPane = 5
                        End Select
                    End If
                ElseIf (_paneHeight > 0 And _mainChartHeight = 0) Then
                    ' With no main chart, panes are counted from the top. With _paneHeight 100, a
                    ' click at Y=250 gives 2.5 and selects pane 3. A ratio of exactly 1 still
                    ' selects pane 1 because each case uses <=.
                    Dim ratio As Double = (e.Y / _paneHeight)
                    Select Case ratio
                        Case Is <= 1
                            RenderChart(1)
                            _selectedPane = 1
                        Case Is <= 2
                            RenderChart(2)
                            _selectedPane = 2
                        Case Is <= 3
                            RenderChart(3)
                            _selectedPane = 3
                        Case Is <= 4
                            RenderChart(4)
                            _selectedPane = 4
                        Case Is <= 4.99
                            RenderChart(5)
                            _selectedPane = 5
                    End Select
                End If
                _hasSavedSelection = True
            Else
                ' The second right click clears the selection, and RenderChart(-1) redraws with no
                ' pane selected.
                _selectedPane = -1
                _hasSavedSelection = False
                RenderChart(-1)
            End If
            ' Any right click that gets this far returns the draw mode to crosshair.
            cmbDraw.SelectedIndex = 0
        ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
            _drawingKind = String.Empty
            ' _dragStart is the anchor that MouseMove stretches shapes from and MouseUp measures
            ' the drag length against.
            _dragStart = e.Location
            If cmbDraw.SelectedIndex = 0 Then
                ' In crosshair mode the two lines span the full chart width and height through the
                ' pressed point.
                _crosshairHorizontal.StartPoint = New Point(0, e.Y)
                _crosshairHorizontal.EndPoint = New Point(_chartWidth, e.Y)
                _crosshairVertical.StartPoint = New Point(e.X, 0)
                _crosshairVertical.EndPoint = New Point(e.X, _chartHeight)
                _crosshairHorizontal.Visible = True
                _crosshairVertical.Visible = True
            Else
                ' Drawing tools need a main chart. Without one, the mode falls back to crosshair
                ' and no shape is started.
                If (_mainChartHeight <= 0) Then
                    cmbDraw.SelectedIndex = 0
                    Exit Sub
                End If
                If cmbDraw.SelectedIndex = 1 Then
                    _drawingKind = "TrendLine"
                ElseIf cmbDraw.SelectedIndex = 2 Then
                    _drawingKind = "ls"
                ElseIf cmbDraw.SelectedIndex = 3 Then
                    _drawingKind = StringTable.GetString(-339703712)
                ElseIf cmbDraw.SelectedIndex = 4 Then
                    _drawingKind = "lhn"
                ElseIf cmbDraw.SelectedIndex = 5 Then
                    _drawingKind = "lvrs"
                End If
                ' The level-line tool builds its shapes at the pressed point. Every other tool
                ' starts a single line through InitializeLine.
                If cmbDraw.SelectedIndex = 5 Then
                    CreateTimestampedLine(e.Location)
                    CreateLevelLines()
                    PlaceLevelLines(e.Location)
                Else
                    InitializeLine()
                End If
            End If
        End If
    End Sub

    Private Sub OnChartMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ShapeHolder.MouseMove
        ' The value under the cursor is refreshed on every move, whether or not a button is held.
        _cursorValueText = PixelToValueText(e.Y)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If (cmbDraw.SelectedIndex = 0) Then
                _crosshairHorizontal.StartPoint = New Point(0, e.Y)
                _crosshairHorizontal.EndPoint = New Point(_chartWidth, e.Y)
                _crosshairVertical.StartPoint = New Point(e.X, 0)
                _crosshairVertical.EndPoint = New Point(e.X, _chartHeight)
            Else
                ' During a left drag, the level lines follow the cursor. Every other tool
                ' stretches its base line from _dragStart, and indexes 2, 3 and 4 add their extra
                ' shapes from the same two points.
                If cmbDraw.SelectedIndex = 5 Then
                    PlaceLevelLines(e.Location)
                Else
                    SetLinePoints(_dragStart, e.Location)
                End If
                If cmbDraw.SelectedIndex = 2 Then
                    MoveParallelLines(_dragStart, e.Location)
                End If
                If cmbDraw.SelectedIndex = 3 Then
                    DrawRetracement(_dragStart, e.Location)
                End If
                If cmbDraw.SelectedIndex = 4 Then
                    DrawFibonacciLevels(_dragStart, e.Location)
                End If
            End If
        End If
    End Sub

    Private Function PixelToValueText(ByVal pixelY As Integer) As String
        Try
            ' The mapping is linear: pixel 28 maps to _maxValue and pixel _mainChartHeight maps to
            ' _maxPrice. With _maxValue 110, _maxPrice 100 and _mainChartHeight 128, each pixel is
            ' 0.1, so pixel 78 gives 110 - 50 * 0.1 = 105, shown as "105.0000".
            Dim valuePerPixel As Double = (_maxValue - _maxPrice) / (_mainChartHeight - 28)
            Dim valueAtPixel As Double = _maxValue - (pixelY - 28) * (valuePerPixel)
            ' Any value below _maxPrice is reported as 0.
            If valueAtPixel < _maxPrice Then valueAtPixel = 0
            PixelToValueText = Format(valueAtPixel, "###,##0.0000###")
        Catch ex As Exception
            ' The Integer 0 is returned as the text "0".
            Return 0
        End Try
    End Function

    Private Function ValueToRowIndex(ByVal value As Double) As Integer
        Try
            Dim valuePerPixel As Double = (_maxValue - _maxPrice) / (_mainChartHeight - 28)
            ' This inverts PixelToValueText as (_maxValue - value) / valuePerPixel + 28. Using the
            ' same figures, a value of 105 maps back to pixel 78.
            Dim pixelY As Double = ((_maxValue - value) + (28 * valuePerPixel)) / valuePerPixel
            If value = 0 Then pixelY = 0
            ' The Double pixel is converted to the Integer return value by rounding.
            Return pixelY
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Private Sub OnChartMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ShapeHolder.MouseUp
        _crosshairHorizontal.Visible = False
        _crosshairVertical.Visible = False
        If cmbDraw.SelectedIndex > 0 Then
            _boundsMax = e.Location
            ' Outside level-line mode, a drag shorter than 10 pixels on both axes counts as a
            ' click, and the drawing started on mouse down is discarded.
            If cmbDraw.SelectedIndex <> 5 AndAlso ((Math.Abs(_dragStart.X - _boundsMax.X) < 10) And (Math.Abs(_dragStart.Y - _boundsMax.Y) < 10)) Then
                Try
                    _drawingKind = String.Empty
                    ' Shapes are found by _baseLine.Name plus a suffix. Any exception in this
                    ' block, such as one from a missing key, skips the removals after it.
                    ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name))
                    ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "Null"))
                    ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "Type"))
                    ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "Left"))
                    ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "SL"))
                    ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "Rem"))
                    ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "CAP"))
                    ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "BuyEntr"))
                    ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "SellEntr"))
                    ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "Ind"))
                    ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "TL"))
                Catch ex As Exception
                End Try
                Try
                    chrtFin.Controls.RemoveByKey(_baseLine.Name & "Bottom")
                    chrtFin.Controls.RemoveByKey(_baseLine.Name & "Top")
                    chrtFin.Controls.RemoveByKey(_baseLine.Name & "TimeFrame")
                    chrtFin.Controls.RemoveByKey(_baseLine.Name & "Summary")
                    chrtFin.Controls.RemoveByKey(_baseLine.Name & "Symbol")
                    chrtFin.Controls.RemoveByKey(_baseLine.Name & "MsgBtn")
                    chrtFin.Controls.RemoveByKey(_baseLine.Name & "DelBtn")
                    chrtFin.Controls.RemoveByKey(_baseLine.Name & "SaveBtn")
                Catch ex As Exception
                End Try
            Else
                ' The drawing is stored with X as the nearest chart index and Y as value text, not
                ' as pixels. Its group is "FiboShapes" when ThirdRadioButton is checked and the
                ' report name otherwise.
                If Not _baseLine Is Nothing Then
                    _drawingGroup = IIf(ThirdRadioButton.Checked, "FiboShapes", ReportName)
                    Database.crl(StringTable.GetString(-339702216) & Format(Today, "yyyy/MM/dd HH:mm:ss") & StringTable.GetString(-339726067) & _baseLine.Name & StringTable.GetString(-339702195) & _drawingGroup & StringTable.GetString(-339702195) & _drawingKind & StringTable.GetString(-339725977) & GetNearestChartIndex(_baseLine.StartPoint.X) & StringTable.GetString(-339733086) & PixelToValueText(_baseLine.StartPoint.Y) & StringTable.GetString(-339733086) & GetNearestChartIndex(_baseLine.EndPoint.X) & StringTable.GetString(-339733086) & PixelToValueText(_baseLine.EndPoint.Y) & StringTable.GetString(-339726005))
                End If
                chrtFin.Refresh()
                ' Both outcomes return the tool to crosshair mode, so each drawing needs its tool
                ' chosen again.
                cmbDraw.SelectedIndex = 0
                _drawingKind = String.Empty
            End If
        End If
    End Sub

    Private Sub OnSortClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tgPriceMenuItem.Click, tlPriceMenuItem.Click, tgVolMenuItem.Click, tlVolMenuItem.Click
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        If sender Is tgPriceMenuItem Then
            ' Each menu item sorts on ROI or Per Change in one direction.
            MainResultsGrid.Sort(MainResultsGrid.Columns("ROI"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf sender Is tlPriceMenuItem Then
            MainResultsGrid.Sort(MainResultsGrid.Columns("ROI"), System.ComponentModel.ListSortDirection.Ascending)
        ElseIf sender Is tgVolMenuItem Then
            MainResultsGrid.Sort(MainResultsGrid.Columns("Per Change"), System.ComponentModel.ListSortDirection.Descending)
        ElseIf sender Is tlVolMenuItem Then
            MainResultsGrid.Sort(MainResultsGrid.Columns("Per Change"), System.ComponentModel.ListSortDirection.Ascending)
        End If
        ' Selecting the first cell and scrolling to the top can throw on an empty grid, which is
        ' ignored.
        Try
            MainResultsGrid.CurrentCell = MainResultsGrid.Item(0, 0)
            MainResultsGrid.FirstDisplayedScrollingRowIndex = 0
        Catch ex As Exception
        End Try
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub

    Private Sub ApplyColumnOrder()
        ' ShowColumns is a comma-separated list of column indexes. Math.Abs makes each number
        ' non-negative before it is used as a column index. An entry whose first character equals
        ' the StringTable marker marks its column as hidden.
        Dim columnSetting As String = Database.ReadSetting("ShowColumns", StringTable.GetString(-339702182))
        Dim index As Integer
        Dim parts() As String
        Dim columnIndex As Integer
        parts = columnSetting.Split(","c)
        ' Entries 2 to 38 set the main grid's display order, so the setting needs at least 39
        ' entries. Entries 0 and 1 leave the main grid unchanged.
        For index = 2 To 38
            columnIndex = Math.Abs(CInt(parts(index)))
            MainResultsGrid.Columns(columnIndex).DisplayIndex = index
        Next
        For index = 2 To 38
            columnIndex = Math.Abs(CInt(parts(index)))
            ' Visibility is reset to True before the marker check, so a column hidden earlier
            ' shows again unless its entry still carries the marker.
            MainResultsGrid.Columns(columnIndex).Visible = True
            If parts(index).Substring(0, 1) = StringTable.GetString(-339737398) Then
                MainResultsGrid.Columns(columnIndex).Visible = False
            End If
        Next
        printGrid.Columns.Clear()
        BuildColumns()
        ' Columns are added in the same order as the entries, so printGrid.Columns(index)
        ' matches parts(index) in the next loop.
        For index = 0 To parts.Length - 1
            columnIndex = Math.Abs(CInt(parts(index)))
            printGrid.Columns.Add(_columnsByIndex(columnIndex))
        Next
        For index = 0 To parts.Length - 1
            columnIndex = Math.Abs(CInt(parts(index)))
            If parts(index).Substring(0, 1) = StringTable.GetString(-339737398) Then
                printGrid.Columns(index).Visible = False
            Else
                printGrid.Columns(index).Visible = True
            End If
        Next
        printGrid.AutoResizeColumns(Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells)
    End Sub

    ''' <summary>
    ''' Database.CommandText carries the choice back from the modal frmIndList. It is cleared first
    ''' so an earlier pick is not reused. If it is still empty after the dialog closes, no text box
    ''' changes.
    ''' </summary>
    Private Sub OnPickFieldClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrw1.Click, btnBrw2.Click, btnBrw3.Click, btnBrw4.Click, btnBrw5.Click
        Database.CommandText = String.Empty
        My.Forms.frmIndList.Left = 0
        My.Forms.frmIndList.Top = 0
        My.Forms.frmIndList.ShowDialog()
        If Database.CommandText = String.Empty Then Exit Sub
        If sender Is btnBrw1 Then
            txtInd1.Text = Database.CommandText
        ElseIf sender Is btnBrw2 Then
            txtInd2.Text = Database.CommandText
        ElseIf sender Is btnBrw3 Then
            txtInd3.Text = Database.CommandText
        ElseIf sender Is btnBrw4 Then
            txtInd4.Text = Database.CommandText
        ElseIf sender Is btnBrw5 Then
            txtInd5.Text = Database.CommandText
        End If
    End Sub

    Private Sub OnSubmitClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNoteSv.Click
        ' The marker appended to the note text in the HoverButton branch is stripped before
        ' saving.
        txtNote.Text = txtNote.Text.Replace(StringTable.GetString(-339734307), String.Empty)
        Try
            ' An empty note and a non-empty note each send their own command, with quotes in the
            ' note doubled. Exit Try skips to after End Try.
            If txtNote.Text = String.Empty Then
                Database.crl(StringTable.GetString(-339701815) & ReportName & StringTable.GetString(-339734307))
                Exit Try
            End If
            Database.crl(StringTable.GetString(-339701965) & ReportName & StringTable.GetString(-339702195) & Replace(txtNote.Text, "'", "''") & StringTable.GetString(-339728140))
        Catch ex As Exception
            ' If the first command throws, a different command carrying the same note and report
            ' is sent instead.
            Database.crl(StringTable.GetString(-339702000) & Replace(txtNote.Text, "'", "''") & StringTable.GetString(-339721289) & ReportName & StringTable.GetString(-339734307))
        End Try
        ' The message is shown on every path, including after the fallback command.
        MsgBox(StringTable.GetString(-339701904), MsgBoxStyle.Information)
    End Sub

End Class
