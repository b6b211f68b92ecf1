' Supports the chart's drawing tools and its cursor readout. A LineShape acts as the base line,
' and companion shapes are found by the base name plus a suffix. Mouse-down hit-tests the line and
' its end dots, records the press point and both ends, and works out the overlay kind from which
' companions exist. Mouse-move shifts the dragged ends by the mouse offset and redraws the
' companions for that kind, and mouse-up logs the result and clears the drag state. Other members
' map between chart pixels and data indexes through _chartOffset, build the crosshair text, and
' move the browser control between tabs.
Option Strict Off
Option Explicit On
Imports ChartDirector
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region " vars "

#End Region

    ''' <summary>
    ''' Builds a new base line and wires its handlers. _drawingKind must already be set, since it
    ''' picks both the colour and the set of companion shapes; for any other value only the base
    ''' line is created.
    ''' </summary>
    Private Sub InitializeLine()

        ' Passing the container puts the new line into ShapeHolder's shapes collection, where
        ' companions are later found by key.
        Dim LineF As New LineShape(ShapeHolder)


        With LineF
            ' Companion shapes are looked up by this name plus a digit suffix, so it must be
            ' unique among the shapes. Its parts are zero-padded and reach to the millisecond.
            .Name = Now.ToString("yyyyMMddHHmmssfff", System.Globalization.CultureInfo.InvariantCulture)

        End With
        With LineF
            .Cursor = Cursors.SizeAll
            .BorderWidth = 1
            .BorderColor = Color.Blue
            ' Only "ls" lines are violet; every other kind keeps the blue set just above.
            If _drawingKind = "ls" Then
                .BorderColor = Color.Violet

            End If

            AddHandler .KeyDown, AddressOf OnShapeKeyDown
            AddHandler .MouseDown, AddressOf ShowLineHandles
            AddHandler .MouseEnter, AddressOf ShowLineTooltip
            AddHandler .MouseLeave, AddressOf EnableCanvas

        End With

        ' The drag handlers and the name-keyed companion lookups all go through _baseLine, so from
        ' here it refers to the newest line.
        _baseLine = LineF

        If _drawingKind = "lhn" Then

            CreateGuideLines()

        ElseIf _drawingKind = "ls" Then

            CreateHighlightLines()

        ElseIf _drawingKind = "lvvln" Then

            CreateMeasurementOverlay()

        End If

    End Sub

    ''' <summary>
    ''' Moves only the base line. The end dots and companion shapes keep their positions until a
    ''' mouse-move redraws them.
    ''' </summary>
    Private Sub SetLinePoints(ByVal pnt0 As System.Drawing.Point _
                        , ByVal pnt1 As System.Drawing.Point)

        With _baseLine
            .StartPoint = pnt0
            .EndPoint = pnt1


        End With
    End Sub

    ''' <summary>
    ''' Draws the rectangle whose diagonal is the base line. For pnt0=(10,20) and pnt1=(50,80):
    ''' "_END" runs along x=10 from y 20 to 80, "_L" along x=50, "_R" along y=20 and "_START" along
    ''' y=80.
    ''' </summary>
    Private Sub MoveParallelLines(ByVal pnt0 As Drawing.Point, ByVal pnt1 As Drawing.Point)

        ' Reached only in "ls" mode, which mouse-down picks only when the highlight lines with
        ' suffixes "_END" and "_START" exist. There is no Try here, so a missing shape throws.
        Dim LineF As LineShape = CType(ShapeHolder.Shapes(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "_END")), LineShape)
        With LineF
            .StartPoint = pnt0
            .EndPoint = New System.Drawing.Point(pnt0.X, pnt1.Y)

        End With

        With CType(ShapeHolder.Shapes(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "_L")), LineShape)
            .StartPoint = pnt1
            .EndPoint = New System.Drawing.Point(pnt1.X, pnt0.Y)
        End With
        With CType(ShapeHolder.Shapes(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "_R")), LineShape)
            .StartPoint = pnt0
            .EndPoint = New System.Drawing.Point(pnt1.X, pnt0.Y)
        End With
        With CType(ShapeHolder.Shapes(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "_START")), LineShape)
            .StartPoint = pnt1
            .EndPoint = New System.Drawing.Point(pnt0.X, pnt1.Y)
        End With
    End Sub

    ''' <summary>
    ''' Draws three level lines at 38.2%, 50% and 61.8% of the vertical span. Each level is measured
    ''' from the right-hand point's Y toward the left-hand point's Y.
    ''' </summary>
    Private Sub DrawFibonacciLevels(ByVal pnt0 As System.Drawing.Point _
                                   , ByVal pnt1 As System.Drawing.Point)
        ' When both X values are equal the comparison is false, so pnt1 becomes the minimum and
        ' pnt0 the maximum.
        _boundsMin = IIf(pnt0.X < pnt1.X, pnt0, pnt1)
        _boundsMax = IIf(pnt0.X < pnt1.X, pnt1, pnt0)
        Dim fDisY As Single = Math.Abs(_boundsMin.Y - _boundsMax.Y)

        Dim fLvl(3) As Single

        ' Example: min=(10,100), max=(60,20) gives a span of 80. The levels are 20+30.56, 20+40
        ' and 20+49.44, which round to 51, 60 and 69 when passed on.
        If _boundsMin.Y > _boundsMax.Y Then

            fLvl(0) = _boundsMax.Y + fDisY * 0.382
            fLvl(1) = _boundsMax.Y + fDisY * 0.5
            fLvl(2) = _boundsMax.Y + fDisY * 0.618

        Else

            fLvl(0) = _boundsMax.Y - fDisY * 0.382
            fLvl(1) = _boundsMax.Y - fDisY * 0.5
            fLvl(2) = _boundsMax.Y - fDisY * 0.618

        End If
        ' Each level line starts at the left point, passes through (right X, level Y) and is
        ' extended. The Single level is rounded to Integer when passed, and the guide lines with
        ' suffixes "_END", "_L" and "_R" must exist.
        ExtendLine(_boundsMin, _boundsMax.X, fLvl(0), _baseLine.Name & "_END")
        ExtendLine(_boundsMin, _boundsMax.X, fLvl(1), _baseLine.Name & "_L")
        ExtendLine(_boundsMin, _boundsMax.X, fLvl(2), _baseLine.Name & "_R")

    End Sub
    ''' <summary>
    ''' Extends a ray from pnt through (x, y) toward the chart's right side and applies it to the
    ''' named line. The ray runs forward only while x is greater than pnt.X, which the Fibonacci
    ''' caller ensures because it passes the right-hand X.
    ''' </summary>
    Private Sub ExtendLine(ByVal pnt As System.Drawing.Point _
                         , ByVal x As Integer _
                         , ByVal y As Integer _
                         , ByVal ShapeName As String)

        ' The empty Catch swallows every failure, such as a missing shape name (index -1) or a NaN
        ' end point. In those cases the line keeps its previous position.
        Try
            Dim xx0 As Double
            Dim rr0 As Double
            Dim rr1 As Double

            ' The screen Y axis points down, so the rise is pnt.Y - y. When x equals pnt.X, the
            ' Double division gives an infinity and the line becomes vertical, or NaN if y also
            ' equals pnt.Y.
            xx0 = Math.Atan((pnt.Y - y) / (x - pnt.X))
            xx0 = xx0 * 180 / Math.PI
            ' The ray length is the distance from pnt to the chart's right edge plus 100 pixels,
            ' so a flat line overshoots the visible area. Example: pnt=(10,100) on a
            ' 500-pixel-wide chart gives length 590 and ends at (600,100).
            rr0 = chrtFin.Width - pnt.X + 100

            ' Using 360 minus the angle negates the sine while keeping the cosine, which turns the
            ' upward angle back into a downward screen offset.
            rr1 = Math.PI / 180 * (360 - xx0)

            ' The Double results are rounded to Integer on assignment. An infinite or NaN value
            ' throws here, and the Catch absorbs it.
            Dim x0 As Integer = rr0 * Math.Cos(rr1) + pnt.X
            Dim y0 As Integer = rr0 * Math.Sin(rr1) + pnt.Y

            With CType(ShapeHolder.Shapes(ShapeHolder.Shapes.IndexOfKey(ShapeName)), LineShape)
                .StartPoint = pnt
                .EndPoint = New System.Drawing.Point(x0, y0)


            End With
        Catch ex As Exception
        End Try

    End Sub

    Private Sub OnLineMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ShapeHolder.MouseDown

        ' Or evaluates all three HitTest calls. They take the screen-based MousePosition, while
        ' the drag origin below is taken from the event's own coordinates.
        If _baseLine.HitTest(MousePosition.X, MousePosition.Y) _
            Or _startDot.HitTest(MousePosition.X, MousePosition.Y) _
            Or _endDot.HitTest(MousePosition.X, MousePosition.Y) Then
            _pressX = e.X
            _pressY = e.Y
            _lineStartAtPress = _baseLine.StartPoint
            _lineEndAtPress = _baseLine.EndPoint

            ' Pressing near one end drags only that end. Pressing elsewhere on the line sets both
            ' flags, so the whole line moves.
            _draggingStart = IsPointNearMouse(_lineStartAtPress)
            _draggingEnd = IsPointNearMouse(_lineEndAtPress)

            If _draggingStart = False AndAlso _draggingEnd = False Then
                _draggingStart = True
                _draggingEnd = True

            End If


            ' The overlay kind is inferred from which suffixed companion shapes exist, checked
            ' from fewest companions to most. Reordering the checks changes the classification. If
            ' no branch matches, the drawing kind stays empty and only the base line moves.
            _drawingKind = String.Empty

            If Not ShapeHolder.Shapes.ContainsKey(_baseLine.Name & "_END") Then

                _drawingKind = StringLookup.om(-339713701)

            ElseIf Not ShapeHolder.Shapes.ContainsKey(_baseLine.Name & "_START") Then

                _drawingKind = "lhn"

            ElseIf Not ShapeHolder.Shapes.ContainsKey(_baseLine.Name & StringLookup.om(-339702081)) Then

                _drawingKind = "ls"

            ElseIf Not ShapeHolder.Shapes.ContainsKey(_baseLine.Name & StringLookup.om(-339702045)) Then

                _drawingKind = "lvvln"

            ElseIf ShapeHolder.Shapes.ContainsKey(_baseLine.Name & StringLookup.om(-339702038)) Then

                _drawingKind = "lvrs"

            End If
        End If

    End Sub

    ''' <summary>
    ''' Each move recomputes the ends from the values saved at press time plus the total mouse
    ''' offset, so rounding errors do not build up across events.
    ''' </summary>
    Private Sub OnLineMouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ShapeHolder.MouseMove

        ' In "lvrs" mode only the horizontal offset is used. The point handed to PlaceLevelLines
        ' keeps the Y of the start point at press time.
        If _drawingKind = "lvrs" Then
            If _draggingStart Then
                Me.PlaceLevelLines(New System.Drawing.Point(_lineStartAtPress.X + e.X - _pressX _
                                                , _lineStartAtPress.Y))
            End If
            If _draggingEnd Then
                Me.PlaceLevelLines(New System.Drawing.Point(_lineStartAtPress.X + e.X - _pressX _
                                                    , _lineStartAtPress.Y))
            End If
            ' Each dot's top-left corner sits 2 pixels left of and above its line end.
            With _startDot

                .Location = New System.Drawing.Point(_baseLine.StartPoint.X - 2 _
                                                , _baseLine.StartPoint.Y - 2)
            End With

            With _endDot
                .Location = New System.Drawing.Point(_baseLine.EndPoint.X - 2 _
                                                , _baseLine.EndPoint.Y - 2)
            End With
        Else
            ' Example: press at (100,50) with the start at (80,40), then mouse at (110,45): the
            ' start moves to (90,35).
            If _draggingStart Then
                _baseLine.StartPoint = New System.Drawing.Point(_lineStartAtPress.X + e.X - _pressX _
                                                , _lineStartAtPress.Y + e.Y - _pressY)
            End If
            If _draggingEnd Then
                _baseLine.EndPoint = New System.Drawing.Point(_lineEndAtPress.X + e.X - _pressX _
                                                    , _lineEndAtPress.Y + e.Y - _pressY)
            End If
            With _startDot
                .Location = New System.Drawing.Point(_baseLine.StartPoint.X - 2 _
                                                , _baseLine.StartPoint.Y - 2)
            End With

            With _endDot
                .Location = New System.Drawing.Point(_baseLine.EndPoint.X - 2 _
                                                , _baseLine.EndPoint.Y - 2)
            End With
            Dim startPnt As System.Drawing.Point = _baseLine.StartPoint
            Dim endPnt As System.Drawing.Point = _baseLine.EndPoint
            ' Companions are redrawn only during a drag. The move events that arrive after
            ' mouse-up, when both flags are false, only move the dots.
            If (_draggingStart = True) Or (_draggingEnd = True) Then

                If (_drawingKind = "ls") Then

                    MoveParallelLines(startPnt, endPnt)

                ElseIf (_drawingKind = "lvvln") Then

                    DrawRetracement(startPnt, endPnt)

                ElseIf (_drawingKind = "lhn") Then

                    DrawFibonacciLevels(startPnt, endPnt)

                End If


            End If

        End If

    End Sub

    ''' <summary>
    ''' Ends a drag. It logs the line's ends as chart index and value text, then resets the state
    ''' that mouse-down set up.
    ''' </summary>
    Private Sub OnLineMouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ShapeHolder.MouseUp

        ' The log line is written only when the drawing kind holds more than one character, which
        ' excludes an empty one.
        If Me._drawingKind.Length > 1 AndAlso (Not _baseLine Is Nothing) Then

            Database.WriteLog("frmMain.ShapeMouseUp - step 1: " & GetNearestChartIndex(_baseLine.StartPoint.X) _
                                  & StringLookup.om(-339699832) & PixelToValueText(_baseLine.StartPoint.Y) _
                                  & StringLookup.om(-339699814) & GetNearestChartIndex(_baseLine.EndPoint.X) _
                                  & StringLookup.om(-339699740) & PixelToValueText(_baseLine.EndPoint.Y) _
                                  & StringLookup.om(-339699722) & _baseLine.Name _
                                  & StringLookup.om(-339734307))

        End If

        ' The drawing kind is cleared so the next mouse-down has to classify the line again.
        _drawingKind = String.Empty

        ' The chart is repainted only when a drag took place. The flags are cleared afterward, so
        ' later moves without a press leave the line alone.
        If (_draggingStart = True) Or (_draggingEnd = True) Then
            chrtFin.Refresh()

        End If
        _draggingStart = False
        _draggingEnd = False

    End Sub
    ''' <summary>
    ''' Converts a pixel X on the first chart into a data index by adding _chartOffset - 1 to the
    ''' nearest X value. GetChartXCoordinate reverses this: with offset 5, X value 10 maps to index
    ''' 14, and index 14 maps back to getXCoor(10).
    ''' </summary>
    Private Function GetNearestChartIndex(ByVal iX As Integer) As Integer

        Dim cc As MultiChart = chrtFin.Chart
        Dim m0 As XYChart = cc.getChart(0)


        GetNearestChartIndex = m0.getNearestXValue(iX) + _chartOffset - 1
    End Function
    Private Function GetChartXCoordinate(ByVal idx As Integer) As Integer


        Dim cc As MultiChart = chrtFin.Chart
        Dim m0 As XYChart = cc.getChart(0)

        GetChartXCoordinate = m0.getXCoor(idx - _chartOffset + 1)

    End Function
    ''' <summary>
    ''' Builds the cursor readout for the data point nearest mouseX. It scans every layer of every
    ''' chart and sorts the values into the price line (msg0), two named slots (msg1, msg2), range
    ''' text (tradeInfo) and a running list (tradeX).
    ''' </summary>
    Private Sub UpdateCrosshairLabel(ByVal cc As MultiChart, ByVal mouseX As Integer, ByVal mouseY As Integer _
                                    , ByVal belowMainChart As Boolean)

        Dim msg0 As String = String.Empty
        Dim msg1 As String = String.Empty
        Dim msg2 As String = String.Empty
        Dim tradeInfo As String = String.Empty
        Dim tradeX As String = String.Empty

        ' Returning here keeps getChart(0) below from being called on an empty MultiChart.
        If cc.getChartCount = 0 Then Exit Sub

        ' Get the data x-value that is nearest to the mouse
        Dim xValue As Integer = CInt(Int(CType(cc.getChart(0), XYChart).getNearestXValue(mouseX)))

        Dim i As Integer

        Dim c As XYChart = Nothing

        ' After the loop c holds the last chart, and its x axis formats the date text in the
        ' label.
        For i = 0 To cc.getChartCount - 1
            c = cc.getChart(i)

            ' Iterate through all layers
            For j As Integer = 0 To c.getLayerCount - 1
                Dim layer As Layer = c.getLayerByZ(j)

                Dim xIndex As Integer = layer.getXIndexOf(xValue)
                Dim dataSetCount As Integer = layer.getDataSetCount

                ' A layer with four data sets is treated as the price bars, read by data set
                ' position: high, low, open, close, the order the candlestick layer adds them.
                If dataSetCount = 4 Then

                    Dim yHigh As Double = layer.getDataSet(0).getValue(xIndex)
                    Dim yOpen As Double = layer.getDataSet(2).getValue(xIndex)
                    Dim yClose As Double = layer.getDataSet(3).getValue(xIndex)
                    Dim yLow As Double = layer.getDataSet(1).getValue(xIndex)

                    ' Bar width is set again on each pass over a price layer, as plot-area width
                    ' divided by _pointCount.
                    _barWidth = c.getPlotArea.getWidth / _pointCount

                    msg0 = "Open=" & Format(yOpen, "0.0000") _
                    & StringLookup.om(-339699753) _
                    & Format(yHigh, "0.0000") _
                    & StringLookup.om(-339699935) _
                    & Format(yLow, "0.0000") _
                    & StringLookup.om(-339699917) _
                    & Format(yClose, "0.0000")


                Else

                    For k As Integer = 0 To layer.getDataSetCount - 1
                        Dim oDs As ChartDirector.DataSet = layer.getDataSetByZ(k)
                        Dim dsName As String = oDs.getDataName

                        Dim vl As Double = oDs.getValue(xIndex)

                        Dim digit As String

                        ' Data sets with no name, or with no value at this X, add nothing to the
                        ' readout.
                        If Not String.IsNullOrEmpty(dsName) And Not vl = Chart.NoValue Then

                            ' The last character of the name is appended to the formatted text
                            ' later. It is dropped when it falls inside the range set by the two
                            ' lookup strings, under culture-aware comparison.
                            digit = dsName.Substring(dsName.Length - 1)

                            If digit.CompareTo(StringLookup.om(-339728707)) >= 0 And digit.CompareTo(StringLookup.om(-339699907)) <= 0 Then

                                digit = String.Empty

                            End If

                            ' The name is cut at the first marker, then cut again and trimmed at a
                            ' second marker. Names without the first marker stay whole.
                            Dim iPos As Integer = dsName.IndexOf(StringLookup.om(-339736231))

                            If iPos <> -1 Then

                                dsName = dsName.Substring(0, iPos)

                                iPos = dsName.IndexOf(StringLookup.om(-339719524))

                                If iPos <> -1 Then

                                    dsName = dsName.Substring(0, iPos).Trim

                                End If

                            End If

                            ' Two-set layers show a low–high pair taken from data sets 0 and 1,
                            ' whatever data set the loop is on. The pair is in ascending order
                            ' even if set 1 holds the smaller value.
                            If dataSetCount = 2 Then

                                vl = layer.getDataSet(0).getValue(xIndex)
                                Dim yy As Double = layer.getDataSet(1).getValue(xIndex)


                                dsName = dsName & StringLookup.om(-339699963) _
                                & c.formatValue(Math.Min(vl, yy), StringLookup.om(-339699956)) _
                                & StringLookup.om(-339699869) _
                                & c.formatValue(Math.Max(vl, yy), StringLookup.om(-339699956))

                                If (dsName.IndexOf(StringLookup.om(-339699863)) >= 0) Then

                                    tradeInfo = dsName

                                End If
                            Else

                                If dataSetCount = 3 Then

                                    'volume
                                    vl = layer.getDataSet(0).getValue(xIndex) + layer.getDataSet(1).getValue(xIndex) + layer.getDataSet(2).getValue(xIndex)

                                End If

                                ' These renames run in sequence on the current name, so a
                                ' replacement can match a later check, and the last match decides
                                ' the final label.
                                If (dsName.IndexOf(StringLookup.om(-339699849)) >= 0) Then

                                    dsName = StringLookup.om(-339699898)

                                End If

                                If (dsName.IndexOf(StringLookup.om(-339699892)) >= 0) Then

                                    dsName = StringLookup.om(-339700571)

                                End If

                                If (dsName.IndexOf(StringLookup.om(-339700557)) >= 0) Then

                                    dsName = StringLookup.om(-339700608)

                                End If

                                If (dsName.IndexOf(StringLookup.om(-339700594)) >= 0) Then

                                    dsName = StringLookup.om(-339700584)

                                End If

                                If (dsName.IndexOf(StringLookup.om(-339700506)) >= 0) Then

                                    dsName = StringLookup.om(-339700486)

                                End If

                                If (dsName.IndexOf(StringLookup.om(-339700544)) >= 0) Then

                                    dsName = StringLookup.om(-339700518)

                                End If

                                If (dsName.IndexOf(StringLookup.om(-339700694)) >= 0) Then

                                    dsName = StringLookup.om(-339700676)

                                End If

                                If (dsName.IndexOf(StringLookup.om(-339700724)) >= 0) Then

                                    dsName = StringLookup.om(-339700630)
                                End If

                                If (dsName.IndexOf(StringLookup.om(-339700624)) >= 0) Then

                                    dsName = StringLookup.om(-339700663)
                                End If


                                If (dsName.IndexOf(StringLookup.om(-339700651)) >= 0) Then

                                    dsName = StringLookup.om(-339700310)

                                End If

                                If (dsName.IndexOf(StringLookup.om(-339700300)) >= 0) Then

                                    dsName = StringLookup.om(-339700341)

                                End If

                                If (dsName.IndexOf(StringLookup.om(-339700331)) >= 0) Then

                                    dsName = StringLookup.om(-339700250)

                                End If

                                ' One lookup string is removed from the name before the formatted
                                ' value and the saved last character are appended.
                                dsName = (dsName.Replace(StringLookup.om(-339738100), String.Empty) & StringLookup.om(-339699963) & c.formatValue(vl, StringLookup.om(-339699956))) & digit

                                ' msg1 and msg2 keep only the last matching data set. tradeX
                                ' collects all the others, except that a name with the third
                                ' marker is added only if it also has the fourth.
                                If (dsName.IndexOf(StringLookup.om(-339700240)) >= 0) Then

                                    msg1 = dsName

                                ElseIf (dsName.IndexOf(StringLookup.om(-339700226)) >= 0) Then

                                    msg2 = dsName

                                ElseIf (dsName.IndexOf(StringLookup.om(-339700280)) >= 0) Then

                                    If (dsName.IndexOf(StringLookup.om(-339700265)) >= 0) Then

                                        tradeX = tradeX & StringLookup.om(-339700260) & dsName

                                    End If

                                Else
                                    tradeX = tradeX & StringLookup.om(-339700437) & dsName

                                End If
                            End If
                        End If

                    Next

                End If

            Next

        Next

        ' belowMainChart selects the short form, showing only tradeX. Otherwise intraOption picks
        ' the date-only or intraday format, and optPV picks msg2 or msg0 with tradeInfo.
        If Not belowMainChart Then

            If intraOption.Checked = True Then

                If optPV.Checked = True Then

                    dTextLabel.Text = c.xAxis.getFormattedLabel(xValue, "yyyy-mm-dd") _
                                    & StringLookup.om(-339700466) _
                                    & msg2 _
                                    & StringLookup.om(-339700437) _
                                    & msg1 _
                                    & StringLookup.om(-339700453) _
                                    & _cursorValueText
                Else
                    dTextLabel.Text = c.xAxis.getFormattedLabel(xValue, "yyyy-mm-dd") _
                                    & StringLookup.om(-339700466) _
                                    & msg0 _
                                    & StringLookup.om(-339700437) _
                                    & msg1 _
                                    & StringLookup.om(-339700437) _
                                    & tradeInfo _
                                    & StringLookup.om(-339700453) _
                                    & _cursorValueText
                End If

            Else
                If optPV.Checked = True Then

                    dTextLabel.Text = c.xAxis.getFormattedLabel(xValue, "dd-Mon-hh:nn") _
                                    & StringLookup.om(-339700466) _
                                    & msg2 _
                                    & StringLookup.om(-339700437) _
                                    & msg1 _
                                    & StringLookup.om(-339700453) _
                                    & _cursorValueText
                Else

                    dTextLabel.Text = c.xAxis.getFormattedLabel(xValue, "dd-Mon-hh:nn") _
                                    & StringLookup.om(-339700466) _
                                    & msg0 _
                                    & StringLookup.om(-339700437) _
                                    & msg1 _
                                    & StringLookup.om(-339700437) _
                                    & tradeInfo _
                                    & StringLookup.om(-339700453) _
                                    & _cursorValueText
                End If

            End If

        Else
            ' Below the main chart the day-month-time format is used whatever intraOption says,
            ' and the price and range texts are left out.
            dTextLabel.Text = c.xAxis.getFormattedLabel(xValue, "dd-Mon-hh:nn") _
                            & StringLookup.om(-339700466) _
                            & tradeX.Trim


        End If


        ' Refresh repaints the label at once, so the text keeps pace with mouse movement.
        dTextLabel.Refresh()

    End Sub


    Private Sub OnReportTabChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MainTabs.SelectedIndexChanged

        ' The report is reloaded each time the tab at position 2 is selected. The check is by
        ' position, so adding or removing earlier tabs changes which page triggers it.
        If MainTabs.SelectedIndex = 2 Then
            wb1Control.ShowReport(ReportName, ReportIndex)
        End If


    End Sub

    ''' <summary>
    ''' Moves the browser control between its own tab page and the form as the check box changes,
    ''' then reapplies the colour scheme in both cases.
    ''' </summary>
    Private Sub OnPanelToggled(sender As Object, e As EventArgs) Handles newsCheck.CheckedChanged

        If Not newsCheck.Checked Then
            wb1Control.Visible = False
            ' The control is moved onto the form before its tab page is removed, so it stays off
            ' the page being taken out.
            wb1Control.Parent = Me
            Me.MainTabs.TabPages.RemoveByKey("tbc010")

        Else
            ' The key "tbc010" is what RemoveByKey uses later to find this page. Add appends the
            ' page at the end of the tab list.
            Me.MainTabs.TabPages.Add("tbc010", "True")
            wb1Control.Parent = MainTabs.TabPages("tbc010")
            wb1Control.Top = 0
            wb1Control.Left = 0
            wb1Control.Visible = True
            wb1Control.WebBrowser1.Width = MainTabs.Width - 10

            ' When this changes the selection it raises SelectedIndexChanged, so
            ' OnReportTabChanged shows the report. The new page sits at index 2 only when two
            ' pages come before it.
            Me.MainTabs.SelectedIndex = 2

        End If
        ApplyColorScheme()

    End Sub

    ''' <summary>
    ''' Copies the current report name into the database module's dbVName field.
    ''' </summary>
    Private Sub SyncReportName()

        Database.dbVName = ReportName

    End Sub
End Class
