' Places named line shapes and labels on the chart for two drawing tools: price levels between two
' clicked points, and vertical time lines spaced by Fibonacci bar counts from an anchor.
' CreateTimestampedLine makes the blue base marker and stores it in _baseLine. CreateLevelLines
' must follow, since it names ten red shapes by appending a three-digit suffix to _baseLine.Name.
' DrawRetracement and PlaceLevelLines then find those shapes again in ShapeHolder by the same
' composed keys and only move them, so a suffix changed in one method must change in all. The
' level labels are likewise found by name among chrtFin's controls.
Imports System.Math
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' Точка привязки курсора к графику
    ' Точка привязки курсора к графику


    Private Sub DrawRetracement(firstPoint As Point, secondPoint As Point) ' Корекция цены.
        ' The drawn lines reach 30 pixels left of the leftmost point and 60 pixels right of the
        ' rightmost; for X values 100 and 150 they run from 70 to 210. _boundsMin and _boundsMax
        ' are fields, so they keep the last drawing's extent after the call returns.
        _boundsMin.X = Min(firstPoint.X, secondPoint.X) - 30
        _boundsMax.X = Max(firstPoint.X, secondPoint.X) + 60

        ' Линии направляющие
        Dim span As Integer, label090 As Label, label097 As Label, label104 As Label, label111 As Label, label118 As Label, line100 As LineShape, line138 As LineShape, line145 As LineShape, line152 As LineShape, line159 As LineShape

        Dim levels() As Integer

        ' Screen Y grows downward, so firstPoint.Y < secondPoint.Y means the first point is drawn
        ' above the second. That case is tagged "Back" and puts the three extension lines below
        ' the lower point; any other case, including equal Y, puts them above the upper point.
        Dim direction As String = ""
        If firstPoint.Y < secondPoint.Y Then
            direction = "Back"
        End If

        ' The vertical bounds ignore which point came first; only direction keeps that. On equal Y
        ' values span is 0 and every level falls on the same row.
        _boundsMin.Y = (Min(firstPoint.Y, secondPoint.Y))
        _boundsMax.Y = (Max(firstPoint.Y, secondPoint.Y))

        '====================================================================================
        ReDim levels(8)

        ' levels has nine entries, indices 0 to 8. Indices 0-2 lie between the bounds, measured
        ' down from the top; 3-5 lie below the bottom bound, measured from the top by ratios above
        ' 1; 6-8 lie above the top bound, measured up from the bottom. With Y values 200 and 300,
        ' span 100 gives 238, 250, 262, 327, 362, 462, 173, 138 and 38, each product rounded by
        ' CInt.
        span = _boundsMax.Y - _boundsMin.Y
        levels(0) = CInt(_boundsMin.Y + span * 0.382)
        levels(1) = CInt(_boundsMin.Y + span * 0.5)
        levels(2) = CInt(_boundsMin.Y + span * 0.618)
        levels(3) = CInt(_boundsMin.Y + span * 1.272)
        levels(4) = CInt(_boundsMin.Y + span * 1.618)
        levels(5) = CInt(_boundsMin.Y + span * 2.618)
        levels(6) = CInt(_boundsMax.Y - span * 1.272)
        levels(7) = CInt(_boundsMax.Y - span * 1.618)
        levels(8) = CInt(_boundsMax.Y - span * 2.618)
        '====================================================================================

        line100 = DirectCast(ShapeHolder.Shapes.Item(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "100")), LineShape)
        ' line100 marks the top bound and line159 the bottom bound, both across the widened X
        ' range. Every lookup here needs shapes already named for the current _baseLine, which
        ' CreateLevelLines provides.
        line100.StartPoint = New Point(_boundsMin.X, _boundsMin.Y)
        line100.EndPoint = New Point(_boundsMax.X, _boundsMin.Y)

        ' The three inner lines read levels(0) to levels(2), so line138 sits nearest the top at
        ' 0.382 of the span and line152 nearest the bottom.
        line138 = DirectCast(ShapeHolder.Shapes.Item(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "138")), LineShape)
        line138.StartPoint = New Point(_boundsMin.X, levels(0))
        line138.EndPoint = New Point(_boundsMax.X, levels(0))
        line145 = DirectCast(ShapeHolder.Shapes.Item(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "145")), LineShape)
        line145.StartPoint = New Point(_boundsMin.X, levels(1))
        line145.EndPoint = New Point(_boundsMax.X, levels(1))
        line152 = DirectCast(ShapeHolder.Shapes.Item(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "152")), LineShape)
        line152.StartPoint = New Point(_boundsMin.X, levels(2))
        line152.EndPoint = New Point(_boundsMax.X, levels(2))
        line159 = DirectCast(ShapeHolder.Shapes.Item(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "159")), LineShape)
        line159.StartPoint = New Point(_boundsMin.X, _boundsMax.Y)
        ' _boundsMax already holds the right X and the bottom Y, so it serves directly as the end
        ' point.
        line159.EndPoint = _boundsMax

        ' Both branches move the same three shapes (suffixes 300, 311, 318) and the same three
        ' labels (363, 370, 377). Only the levels they read differ, so the extension lines appear
        ' on one side of the range at a time.
        If direction = "Back" Then
            '====================================================================================
            Dim line300 As LineShape = DirectCast(ShapeHolder.Shapes.Item(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "300")), LineShape)
            ' Levels 3 to 5 fall below _boundsMax.Y and move further down the screen as the ratio
            ' grows; with top 200 and span 100 they sit at 327, 362 and 462.
            line300.StartPoint = New Point(_boundsMin.X, levels(3))
            line300.EndPoint = New Point(_boundsMax.X, levels(3))
            '====================================================================================
            Dim line311 As LineShape = DirectCast(ShapeHolder.Shapes.Item(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "311")), LineShape)
            line311.StartPoint = New Point(_boundsMin.X, levels(4))
            line311.EndPoint = New Point(_boundsMax.X, levels(4))
            '====================================================================================
            Dim line318 As LineShape = DirectCast(ShapeHolder.Shapes.Item(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "318")), LineShape)
            line318.StartPoint = New Point(_boundsMin.X, levels(5))
            line318.EndPoint = New Point(_boundsMax.X, levels(5))
            '====================================================================================

            '====================================================================================
            Dim label363 As Label = DirectCast(chrtFin.Controls.Item(_baseLine.Name & "363"), Label)
            ' Each label is pinned to its line's left end. Its text joins a fixed caption, the
            ' PixelToValueText result for that line's Y, and nameCurrency(False).
            label363.Location = line300.StartPoint
            label363.Text = "Уровень 4.236" & " - " & PixelToValueText(line300.StartPoint.Y) & " " & nameCurrency(False)
            '====================================================================================
            Dim label370 As Label = DirectCast(chrtFin.Controls.Item(_baseLine.Name & "370"), Label)
            label370.Location = line311.StartPoint
            label370.Text = "Уровень 4.618" & " - " & PixelToValueText(line311.StartPoint.Y) & " " & nameCurrency(False)
            '====================================================================================
            Dim label377 As Label = DirectCast(chrtFin.Controls.Item(_baseLine.Name & "377"), Label)
            label377.Location = line318.StartPoint
            label377.Text = "Уровень 6.854" & " - " & PixelToValueText(line318.StartPoint.Y) & " " & nameCurrency(False)
            '====================================================================================
        Else
            '====================================================================================
            Dim downLine300 As LineShape = DirectCast(ShapeHolder.Shapes.Item(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "300")), LineShape)
            ' Levels 6 to 8 are measured upward from the bottom bound, so they land above the top
            ' bound; with bottom 300 and span 100 they are 173, 138 and 38. A span large enough
            ' that span times 2.618 exceeds the bottom Y gives a negative Y.
            downLine300.StartPoint = New Point(_boundsMin.X, levels(6))
            downLine300.EndPoint = New Point(_boundsMax.X, levels(6))
            '====================================================================================
            Dim downLine311 As LineShape = DirectCast(ShapeHolder.Shapes.Item(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "311")), LineShape)
            downLine311.StartPoint = New Point(_boundsMin.X, levels(7))
            downLine311.EndPoint = New Point(_boundsMax.X, levels(7))
            '====================================================================================
            Dim downLine318 As LineShape = DirectCast(ShapeHolder.Shapes.Item(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "318")), LineShape)
            downLine318.StartPoint = New Point(_boundsMin.X, levels(8))
            downLine318.EndPoint = New Point(_boundsMax.X, levels(8))
            '====================================================================================
            ' Надписи на линиях
            Dim downLabel363 As Label = DirectCast(chrtFin.Controls.Item(_baseLine.Name & "363"), Label)
            ' The labelling matches the other branch; only the Y positions taken from the moved
            ' lines differ.
            downLabel363.Location = downLine300.StartPoint
            downLabel363.Text = "Уровень 4.236" & " - " & PixelToValueText(downLine300.StartPoint.Y) & " " & nameCurrency(False)
            '====================================================================================
            Dim downLabel370 As Label = DirectCast(chrtFin.Controls.Item(_baseLine.Name & "370"), Label)
            downLabel370.Location = downLine311.StartPoint
            downLabel370.Text = "Уровень 4.618" & " - " & PixelToValueText(downLine311.StartPoint.Y) & " " & nameCurrency(False)
            '====================================================================================
            Dim downLabel377 As Label = DirectCast(chrtFin.Controls.Item(_baseLine.Name & "377"), Label)
            downLabel377.Location = downLine318.StartPoint
            downLabel377.Text = "Уровень 6.854" & " - " & PixelToValueText(downLine318.StartPoint.Y) & " " & nameCurrency(False)
            '====================================================================================
        End If
        '====================================================================================
        label090 = DirectCast(chrtFin.Controls.Item(_baseLine.Name & "090"), Label)
        ' The five labels for the top, inner and bottom lines are set after the branch, so they
        ' are updated the same way in either direction.
        label090.Location = line100.StartPoint
        label090.Text = "Уровень 0.000" & " - " & PixelToValueText(line100.StartPoint.Y) & " " & nameCurrency(False)
        '====================================================================================
        label097 = DirectCast(chrtFin.Controls.Item(_baseLine.Name & "097"), Label)
        label097.Location = line138.StartPoint
        label097.Text = "Уровень 0.382" & " - " & PixelToValueText(line138.StartPoint.Y) & " " & nameCurrency(False)
        '====================================================================================
        label104 = DirectCast(chrtFin.Controls.Item(_baseLine.Name & "104"), Label)
        label104.Location = line145.StartPoint
        label104.Text = "Уровень 0.500" & " - " & PixelToValueText(line145.StartPoint.Y) & " " & nameCurrency(False)
        '====================================================================================
        label111 = DirectCast(chrtFin.Controls.Item(_baseLine.Name & "111"), Label)
        label111.Location = line152.StartPoint
        label111.Text = "Уровень 0.618" & " - " & PixelToValueText(line152.StartPoint.Y) & " " & nameCurrency(False)
        '====================================================================================
        label118 = DirectCast(chrtFin.Controls.Item(_baseLine.Name & "118"), Label)
        label118.Location = line159.StartPoint
        label118.Text = "Уровень 1.000" & " - " & PixelToValueText(line159.StartPoint.Y) & " " & nameCurrency(False)
        '====================================================================================
    End Sub

    Private Sub CreateTimestampedLine(location As Point)
        ' Passing ShapeHolder to the constructor puts the shape in that container, so it is shown
        ' without a separate add.
        Dim newLine = New LineShape(ShapeHolder)

        ' Built from a new GUID so each marker gets a distinct name. All level-line names
        ' and their lookups derive from this string.
        newLine.Name = Guid.NewGuid().ToString("N")

        newLine.Cursor = Cursors.SizeAll
        newLine.BorderWidth = 1
        newLine.BorderColor = Color.Blue
        ' The marker is vertical, from Y 28 down to 10 pixels above _mainChartHeight.
        ' PlaceLevelLines reuses this extent for the base line and all ten time lines.
        newLine.StartPoint = New Point(location.X, 28)
        newLine.EndPoint = New Point(location.X, _mainChartHeight - 10)

        ' Only the base marker gets key and mouse handlers here; the shapes made by
        ' CreateLevelLines are given none in this code.
        AddHandler newLine.KeyDown, AddressOf OnShapeKeyDown
        AddHandler newLine.MouseDown, AddressOf ShowLineHandles
        ' _baseLine is replaced on each call, so every later lookup in the other methods finds
        ' only the shapes named for the newest marker.
        _baseLine = newLine
    End Sub

    ''' <summary>
    ''' Must run after CreateTimestampedLine, because each key is built from _baseLine.Name. It
    ''' makes ten shapes. DrawRetracement moves eight of them; 095 and 102 are used only by
    ''' PlaceLevelLines.
    ''' </summary>
    Private Sub CreateLevelLines()
        Dim line100 = New LineShape(ShapeHolder)
        Dim line102 As LineShape
        Dim line138 = New LineShape(ShapeHolder)
        Dim line145 = New LineShape(ShapeHolder)
        Dim line152 = New LineShape(ShapeHolder)
        Dim line159 = New LineShape(ShapeHolder)
        Dim line300 = New LineShape(ShapeHolder)
        Dim line311 = New LineShape(ShapeHolder)
        Dim line318 = New LineShape(ShapeHolder)
        Dim line095 = New LineShape(ShapeHolder)
        line102 = New LineShape(ShapeHolder)

        ' Every shape copies line100's red, so a single change here recolours the whole set.
        line100.BorderColor = Color.Red
        line138.BorderColor = line100.BorderColor
        line145.BorderColor = line100.BorderColor
        line152.BorderColor = line100.BorderColor
        line159.BorderColor = line100.BorderColor
        line300.BorderColor = line100.BorderColor
        line311.BorderColor = line100.BorderColor
        line318.BorderColor = line100.BorderColor
        line095.BorderColor = line100.BorderColor
        line102.BorderColor = line100.BorderColor

        ' The suffixes are the only link to the placement methods, which find shapes by IndexOfKey
        ' on the composed name. No positions are set here; a placement method must run before the
        ' lines sit anywhere meaningful.
        line100.Name = _baseLine.Name & "100"
        line138.Name = _baseLine.Name & "138"
        line145.Name = _baseLine.Name & "145"
        line152.Name = _baseLine.Name & "152"
        line159.Name = _baseLine.Name & "159"
        line300.Name = _baseLine.Name & "300"
        line311.Name = _baseLine.Name & "311"
        line318.Name = _baseLine.Name & "318"
        line095.Name = _baseLine.Name & "095"
        line102.Name = _baseLine.Name & "102"
    End Sub

    ''' <summary>
    ''' Lays out time-zone lines to the right of anchor. Each line is offset from the previous one
    ''' by the next Fibonacci number of bars (1, 2, 3, 5, 8, 13, 21, 34, 55, 89), giving cumulative
    ''' offsets of 1, 3, 6, 11, 19, 32, 53, 87, 142 and 231 bars. With _barWidth 10 and anchor X
    ''' 100, the lines fall at 110, 130, 160, 210, 290 and so on.
    ''' </summary>
    Private Sub PlaceLevelLines(anchor As Point)
        ' The base marker is moved to the anchor first, with the same vertical extent it was
        ' created with.
        _baseLine.StartPoint = New Point(anchor.X, 28)
        _baseLine.EndPoint = New Point(anchor.X, _mainChartHeight - 10)

        Dim line100 As LineShape = DirectCast(ShapeHolder.Shapes.Item(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "100")), LineShape)
        ' line100 is placed one bar right of the anchor; with _barWidth 10 and anchor X 100 it
        ' sits at 110.
        line100.StartPoint = New Point(CInt(anchor.X + 1 * _barWidth), 28)
        line100.EndPoint = New Point(CInt(anchor.X + 1 * _barWidth), _mainChartHeight - 10)

        Dim line138 As LineShape = DirectCast(ShapeHolder.Shapes.Item(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "138")), LineShape)
        ' anchor is replaced by the previous line's start before each step. This makes the offsets
        ' cumulative rather than all measured from the first anchor. With a fractional _barWidth,
        ' each CInt rounding carries into the next line.
        anchor = line100.StartPoint
        line138.StartPoint = New Point(CInt(anchor.X + 2 * _barWidth), 28)
        line138.EndPoint = New Point(CInt(anchor.X + 2 * _barWidth), _mainChartHeight - 10)

        Dim line145 As LineShape = DirectCast(ShapeHolder.Shapes.Item(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "145")), LineShape)
        anchor = line138.StartPoint
        line145.StartPoint = New Point(CInt(anchor.X + 3 * _barWidth), 28)
        line145.EndPoint = New Point(CInt(anchor.X + 3 * _barWidth), _mainChartHeight - 10)

        Dim line152 As LineShape = DirectCast(ShapeHolder.Shapes.Item(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "152")), LineShape)
        anchor = line145.StartPoint
        line152.StartPoint = New Point(CInt(anchor.X + 5 * _barWidth), 28)
        line152.EndPoint = New Point(CInt(anchor.X + 5 * _barWidth), _mainChartHeight - 10)

        Dim line159 As LineShape = DirectCast(ShapeHolder.Shapes.Item(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "159")), LineShape)
        anchor = line152.StartPoint
        line159.StartPoint = New Point(CInt(anchor.X + 8 * _barWidth), 28)
        line159.EndPoint = New Point(CInt(anchor.X + 8 * _barWidth), _mainChartHeight - 10)

        Dim line300 As LineShape = DirectCast(ShapeHolder.Shapes.Item(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "300")), LineShape)
        ' From here the steps grow quickly: 13, 21, 34, 55 and 89 bars, putting line300 at 320,
        ' line311 at 530 and line318 at 870 for anchor X 100 and _barWidth 10.
        anchor = line159.StartPoint
        line300.StartPoint = New Point(CInt(anchor.X + 13 * _barWidth), 28)
        line300.EndPoint = New Point(CInt(anchor.X + 13 * _barWidth), _mainChartHeight - 10)

        Dim line311 As LineShape = DirectCast(ShapeHolder.Shapes.Item(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "311")), LineShape)
        anchor = line300.StartPoint
        line311.StartPoint = New Point(CInt(anchor.X + 21 * _barWidth), 28)
        line311.EndPoint = New Point(CInt(anchor.X + 21 * _barWidth), _mainChartHeight - 10)

        Dim line318 As LineShape = DirectCast(ShapeHolder.Shapes.Item(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "318")), LineShape)
        anchor = line311.StartPoint
        line318.StartPoint = New Point(CInt(anchor.X + 34 * _barWidth), 28)
        line318.EndPoint = New Point(CInt(anchor.X + 34 * _barWidth), _mainChartHeight - 10)

        Dim line095 As LineShape = DirectCast(ShapeHolder.Shapes.Item(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "095")), LineShape)
        anchor = line318.StartPoint
        line095.StartPoint = New Point(CInt(anchor.X + 55 * _barWidth), 28)
        line095.EndPoint = New Point(CInt(anchor.X + 55 * _barWidth), _mainChartHeight - 10)

        Dim line102 As LineShape = DirectCast(ShapeHolder.Shapes.Item(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & "102")), LineShape)
        anchor = line095.StartPoint
        ' The last line is 231 bars from the original anchor, 2310 pixels with _barWidth 10, so it
        ' can fall far to the right of the visible chart.
        line102.StartPoint = New Point(CInt(anchor.X + 89 * _barWidth), 28)
        line102.EndPoint = New Point(CInt(anchor.X + 89 * _barWidth), _mainChartHeight - 10)

        ' A single Refresh after all the moves repaints the container once, with every line in its
        ' new place.
        ShapeHolder.Refresh()
    End Sub


End Class
