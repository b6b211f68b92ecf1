' Event handlers and helpers for trend lines drawn over the chart chrtFin. Pressing the mouse on a
' line stores it in _baseLine and shows the two endpoint dots. Hovering puts a tooltip label near
' the cursor with the line's span in days, its value range and its percent change. Pressing Delete
' removes the line, its trend_lines row and its companion shapes and labels. The companions are
' the objects the Create methods make, found by the line's name plus a suffix. Those methods read
' _baseLine.Name, so ShowLineHandles must have set _baseLine before they run.
Imports System.Data.OleDb, dProc

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub ShowLineHandles(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        _baseLine = sender
        _baseLine.Name = sender.name
        ' Each dot is placed 2 pixels up and left of its endpoint, so a dot about 4 pixels wide
        ' sits centred on the point.
        _startDot.Location = New Point(_baseLine.StartPoint.X - 2, _baseLine.StartPoint.Y - 2)
        _endDot.Location = New Point(_baseLine.EndPoint.X - 2, _baseLine.EndPoint.Y - 2)
        _startDot.Visible = True
        _endDot.Visible = True

    End Sub


    ''' <summary>
    ''' Repositions and refills the shared "mousePrice" label that lives in chrtFin.Controls,
    ''' instead of creating a new tooltip each time.
    ''' </summary>
    Private Sub ShowLineTooltip(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim lbl As Label = CType(chrtFin.Controls.Item("mousePrice"), Label)

        Dim wLoc As Point = chrtFin.PointToClient(MousePosition)
        ' The label sits 15 px right of and 10 px below the cursor, in chart client coordinates.
        ' It is then clamped to a top of at least 10 and a right edge inside the chart, allowing a
        ' 120 px label width. For example, with the chart 500 wide and the cursor at X 400, X
        ' becomes 415, and since 415 + 120 > 500 it is pulled back to 380.
        wLoc.X += 15: wLoc.Y += 10
        If wLoc.Y < 10 Then wLoc.Y = 10
        If wLoc.X + 120 > chrtFin.Width Then wLoc.X = chrtFin.Width - 120
        lbl.Location = wLoc
        lbl.Visible = True
        lbl.BringToFront()
        lbl.Text = BuildLineTooltipText(sender)
    End Sub
    Private Sub EnableCanvas(ByVal sender As Object, ByVal e As System.EventArgs)

        tipTimer.Enabled = True

    End Sub

    ''' <summary>
    ''' The slots of tarr are 0 and 2 for the start and end chart indices, 1 and 3 for the start and
    ''' end values, 4 for the max, 5 for the min and 6 for the percent range. Val turns unparseable
    ''' text into 0.
    ''' </summary>
    Private Function BuildLineTooltipText(ByVal trendLine As Microsoft.VisualBasic.PowerPacks.LineShape) As String
        Dim tarr(6) As Double
        tarr(0) = GetNearestChartIndex(trendLine.StartPoint.X)
        tarr(1) = Val(PixelToValueText(trendLine.StartPoint.Y))
        tarr(2) = GetNearestChartIndex(trendLine.EndPoint.X)
        tarr(3) = Val(PixelToValueText(trendLine.EndPoint.Y))
        ' The day count comes from the _dates entries at the two nearest chart indices. It is
        ' negative when the line was drawn right to left, and Math.Abs in the result hides the
        ' sign.
        Dim dayCount As Integer = DateDiff(DateInterval.Day, _dates(tarr(0)), _dates(tarr(2)))

        ' calculating variations
        tarr(4) = Math.Max(tarr(1), tarr(3))
        tarr(5) = Math.Min(tarr(1), tarr(3))
        ' The range is taken relative to the lower value whatever the line's direction. With
        ' values 50 and 60 the range is 10, and 10 / 50 * 100 gives 20%.
        tarr(6) = (tarr(4) - tarr(5)) / tarr(5) * 100

        ' return formatted string
        Return "D: " & Math.Abs(dayCount) & " d   " & Database.Separator & "Ra: " & Format(tarr(4) - tarr(5), "###,###,###,##0.####") & "   " & vbCr & "Rg: " & Format(tarr(6), "###,###,###,##0.####") & "%"

    End Function

    Private Sub OnShapeKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        ' Only the Delete key does anything. The dots are hidden because _startDot and _endDot are
        ' shared by every line.
        If e.KeyCode = Keys.Delete Then
            _startDot.Visible = False
            _endDot.Visible = False
            ShapeHolder.Shapes.Remove(sender)
            Try
                ' Single quotes in the name are doubled before it is put into the SQL literal. The
                ' database call is inside the same Try as the shape removals, so if it throws,
                ' none of the companion shapes are removed.
                Database.crl("delete from trend_lines where name = '" & Replace(sender.name, "'", "''") & "'")
                ' IndexOfKey gives -1 for a missing name, and then RemoveAt throws. The first
                ' missing companion therefore ends this block, leaving any later ones in place,
                ' and the exception is discarded.
                ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(sender.name & "_END"))
                ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(sender.name & "_L"))
                ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(sender.name & "_R"))
                ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(sender.name & "_START"))
                ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(sender.name & "_UL"))
                ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(sender.name & "_UR"))
                ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(sender.name & "_LL"))
                ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(sender.name & "_LR"))
                ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(sender.name & StringTable.om(-339702045)))
                ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(sender.name & StringTable.om(-339702038)))
            Catch ex As Exception
            End Try
            ' These are the labels made by CreateMeasurementOverlay. They share the line suffixes
            ' but live in chrtFin.Controls, not ShapeHolder.
            Try
                chrtFin.Controls.RemoveByKey(sender.name & "_UL")
                chrtFin.Controls.RemoveByKey(sender.name & "_UR")
                chrtFin.Controls.RemoveByKey(sender.name & "_LR")
                chrtFin.Controls.RemoveByKey(sender.name & "_LL")
                chrtFin.Controls.RemoveByKey(sender.name & "_R")
                chrtFin.Controls.RemoveByKey(sender.name & "_L")
                chrtFin.Controls.RemoveByKey(sender.name & "_START")
                chrtFin.Controls.RemoveByKey(sender.name & "_END")
            Catch ex As Exception
            End Try
        End If

    End Sub

    ''' <summary>
    ''' The chart-relative point is converted to screen coordinates to match MousePosition. The test
    ''' is a square box, not a circle: each axis may differ by up to 10 pixels.
    ''' </summary>
    Private Function IsPointNearMouse(ByVal pt As Point) As Boolean
        pt = chrtFin.PointToScreen(pt)
        If Math.Abs(pt.X - MousePosition.X) > 10 Then Return False
        If Math.Abs(pt.Y - MousePosition.Y) > 10 Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Passing ShapeHolder to the LineShape constructor places each shape in that container. The
    ''' shapes are never assigned to fields and are found later only by name.
    ''' </summary>
    Private Sub CreateHighlightLines()

        Dim Ll As New Microsoft.VisualBasic.PowerPacks.LineShape(ShapeHolder)
        Dim Lu As New Microsoft.VisualBasic.PowerPacks.LineShape(ShapeHolder)
        Dim Lr As New Microsoft.VisualBasic.PowerPacks.LineShape(ShapeHolder)
        Dim Lb As New Microsoft.VisualBasic.PowerPacks.LineShape(ShapeHolder)

        Ll.BorderColor = Color.Blue
        Lu.BorderColor = Color.Blue
        Lr.BorderColor = Color.Blue
        Lb.BorderColor = Color.Blue

        ' The suffixes _END, _L, _R and _START are ones that OnShapeKeyDown removes when the base
        ' line is deleted.
        Ll.Name = _baseLine.Name & "_END"
        Lu.Name = _baseLine.Name & "_L"
        Lr.Name = _baseLine.Name & "_R"
        Lb.Name = _baseLine.Name & "_START"

    End Sub

    ''' <summary>
    ''' Makes only three lines, with no _START suffix. During deletion the lookup for the absent
    ''' _START name fails, which ends removal of the remaining suffixes after it.
    ''' </summary>
    Private Sub CreateGuideLines()

        Dim Ll As New Microsoft.VisualBasic.PowerPacks.LineShape(ShapeHolder)
        Dim Lr As New Microsoft.VisualBasic.PowerPacks.LineShape(ShapeHolder)
        Dim Lb As New Microsoft.VisualBasic.PowerPacks.LineShape(ShapeHolder)

        Ll.BorderColor = Color.Green
        Lr.BorderColor = Color.Red
        Lb.BorderColor = Color.Green

        Ll.Name = _baseLine.Name & "_END"
        Lr.Name = _baseLine.Name & "_L"
        Lb.Name = _baseLine.Name & "_R"

    End Sub


    ''' <summary>
    ''' Makes eight lines in ShapeHolder and eight labels in chrtFin.Controls. Each of the eight
    ''' suffixes is used once in each collection, so the two removal blocks in OnShapeKeyDown can
    ''' find every object by name.
    ''' </summary>
    Private Sub CreateMeasurementOverlay()

        Dim Ll As New Microsoft.VisualBasic.PowerPacks.LineShape(ShapeHolder)
        Dim Lu As New Microsoft.VisualBasic.PowerPacks.LineShape(ShapeHolder)
        Dim Lr As New Microsoft.VisualBasic.PowerPacks.LineShape(ShapeHolder)
        Dim Lb As New Microsoft.VisualBasic.PowerPacks.LineShape(ShapeHolder)

        Dim LiLe As New Microsoft.VisualBasic.PowerPacks.LineShape(ShapeHolder)
        Dim LiLa As New Microsoft.VisualBasic.PowerPacks.LineShape(ShapeHolder)
        Dim LiRe As New Microsoft.VisualBasic.PowerPacks.LineShape(ShapeHolder)
        Dim LiRa As New Microsoft.VisualBasic.PowerPacks.LineShape(ShapeHolder)

        Ll.BorderColor = Color.Blue
        Lu.BorderColor = Color.Red
        Lr.BorderColor = Color.Blue
        Lb.BorderColor = Color.Red

        LiLe.BorderColor = Color.Blue
        LiLa.BorderColor = Color.Red
        LiRe.BorderColor = Color.Red
        LiRa.BorderColor = Color.Red

        Ll.Name = _baseLine.Name & "_END"
        Lu.Name = _baseLine.Name & "_L"
        Lr.Name = _baseLine.Name & "_R"
        Lb.Name = _baseLine.Name & "_START"
        LiLe.Name = _baseLine.Name & "_UL"
        LiLa.Name = _baseLine.Name & "_UR"
        LiRe.Name = _baseLine.Name & "_LL"
        LiRa.Name = _baseLine.Name & "_LR"

        Dim mwe As New Label
        Dim mwa As New Label
        Dim mpd As New Label
        Dim mpa As New Label
        Dim mec As New Label
        Dim mcc As New Label
        Dim mee As New Label
        Dim mea As New Label

        mwe.Name = _baseLine.Name & "_UL"
        mwa.Name = _baseLine.Name & "_UR"
        mpd.Name = _baseLine.Name & "_LR"
        mpa.Name = _baseLine.Name & "_LL"
        mec.Name = _baseLine.Name & "_R"
        mcc.Name = _baseLine.Name & "_L"
        mee.Name = _baseLine.Name & "_START"
        mea.Name = _baseLine.Name & "_END"
        chrtFin.Controls.Add(mec)
        chrtFin.Controls.Add(mpa)
        chrtFin.Controls.Add(mpd)
        chrtFin.Controls.Add(mwe)
        chrtFin.Controls.Add(mwa)
        chrtFin.Controls.Add(mcc)
        chrtFin.Controls.Add(mee)
        chrtFin.Controls.Add(mea)
        mwe.BackColor = Color.Transparent
        mwa.BackColor = Color.Transparent
        mpd.BackColor = Color.Transparent
        mpa.BackColor = Color.Transparent
        mec.BackColor = Color.Transparent
        mcc.BackColor = Color.Transparent
        mee.BackColor = Color.Transparent
        mea.BackColor = Color.Transparent
        ' Each label gets its own Font instance rather than sharing one.
        mwe.Font = New Font("Verdana", 7, FontStyle.Regular)
        mwa.Font = New Font("Verdana", 7, FontStyle.Regular)
        mpd.Font = New Font("Verdana", 7, FontStyle.Regular)
        mpa.Font = New Font("Verdana", 7, FontStyle.Regular)
        mec.Font = New Font("Verdana", 7, FontStyle.Regular)
        mcc.Font = New Font("Verdana", 7, FontStyle.Regular)
        mee.Font = New Font("Verdana", 7, FontStyle.Regular)
        mea.Font = New Font("Verdana", 7, FontStyle.Regular)

    End Sub

End Class
