' Draws small blue squares on chrtFin for dates in the ReportName table that fall in the visible
' chart window. Hovering over a square shows that date's comments in a yellow label. DrawMarkers
' reads the dates and matches each to a visible point through IsSameDay, which compares against
' the shared _markerDate field. _markerNames records each square so that later calls can remove
' it. Leaving a square starts tipTimer, whose tick hides the label, recomputes _chartOffset from
' _markerDate and redraws. The checkbox handler draws or clears the squares.
Imports ChartDirector

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    Dim _markerDate As DateTime

    ''' <summary>
    ''' Adds a blue 5x5 square for each stored comment that falls in the visible chart window, only
    ''' when GetShowDetailsCheckBox is checked.
    ''' </summary>
    Private Sub DrawMarkers()

        ' This returns before the old squares are cleared, so unchecking relies on OnToggleMarkers
        ' to remove them.
        If GetShowDetailsCheckBox.Checked = False Then
            Exit Sub
        End If
        ' The squares and label of the previous call go first, so only one set stays.
        For Each dh In _markerNames
            If ShapeHolder.Shapes.ContainsKey(dh) Then ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(dh))
        Next
        _markerNames.Clear()
        ' The old hover label is dropped, because a fresh one is added below whenever rows exist.
        chrtFin.Controls.RemoveByKey("lblCColor")

        ' Both slices take _pointCount elements starting at _chartOffset, which is the on-screen
        ' window; for example, offset 100 and count 50 give elements 100 to 149.
        Dim slicedTime() As DateTime = ChartDirector.Chart.arraySlice(_dates, _chartOffset, _pointCount)
        Dim slicedVal() As Double = ChartDirector.Chart.arraySlice(_highValues, _chartOffset, _pointCount)

        Dim cmd2 As New OleDb.OleDbDataAdapter("SELECT date_time FROM " & ReportName & " WHERE date_time>=?", Connection)
        ' Only the date part is used, so any time on the first visible day still matches.
        cmd2.SelectCommand.Parameters.Add("date_time", OleDb.OleDbType.Date).Value = slicedTime(0).Date

        Dim dt As New DataTable
        dt.Rows.Clear()
        cmd2.Fill(dt)
        If dt.Rows.Count = 0 Then
            Exit Sub
        End If

        ' The label starts hidden; OnMarkerHover's 220, 225 and 132 offsets are based on this
        ' 220x130 size.
        Dim lblW As New Label
        lblW.Visible = False
        lblW.Name = "lblCColor"
        lblW.AutoSize = False
        lblW.BackColor = Color.LightYellow
        lblW.ForeColor = Color.Blue
        lblW.Size = New Size(220, 130)
        lblW.AutoEllipsis = True
        lblW.BorderStyle = BorderStyle.FixedSingle
        lblW.Font = New Font("Book Antiqure", 8, FontStyle.Regular)
        chrtFin.Controls.Add(lblW)

        Dim TRChart As MultiChart = CType(chrtFin.Chart, MultiChart)
        Dim cc As ChartDirector.XYChart = CType(TRChart.getChart(0), ChartDirector.XYChart)

        Dim dayIndex, markerX As Double, markerY As Double
        For Each CurrentRow In dt.Rows
            ' _markerDate is set here because IsSameDay, passed as a Predicate, reads it instead
            ' of taking an argument.
            _markerDate = CurrentRow.Item("date_time")


            Dim commentDate As DateTime = _markerDate
            Dim daysBack As Integer = 0

            ' A date with no chart point is moved back one day at a time, and offsets of 0 to 6
            ' days are tried before the row is skipped. For example, a Sunday comment, when only
            ' weekdays are plotted, lands on Friday at daysBack 2.
            While True
                dayIndex = Array.FindIndex(slicedTime, New Predicate(Of DateTime)(AddressOf IsSameDay))

                If dayIndex < 0 Then
                    _markerDate = _markerDate.AddDays(-1)
                    daysBack = daysBack + 1
                    If daysBack = 7 Then
                        GoTo NxtRow
                    End If
                Else
                    Exit While
                End If
            End While

            'then the " rect start " is the same time with the partitioned time
            Try
                ' The square is placed at the x coordinate of dayIndex + 1 and at the y from that
                ' day's high value, then shifted by -5 and -20. Any failure drops only this row's
                ' square.
                markerX = cc.getXCoor(dayIndex + 1)
                markerY = ValueToRowIndex(slicedVal(CInt(dayIndex)))

                Dim markerShape As New Microsoft.VisualBasic.PowerPacks.RectangleShape(ShapeHolder)

                With markerShape
                    .FillColor = Drawing.Color.Blue
                    .FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
                    ' commentDate keeps the comment's own date even after _markerDate moved back. Rnd keeps
                    ' names distinct when two rows share a date, and _markerNames keeps each name so
                    ' the shape can later be removed by key.
                    .Name = commentDate & " - " & Rnd()
                    _markerNames.Add(.Name)
                    .Height = 5
                    .Width = 5

                    .Location = New Point(markerX - 5, markerY - 20)

                    AddHandler .MouseHover, AddressOf OnMarkerHover
                    AddHandler .MouseLeave, AddressOf OnMarkerLeave
                End With

            Catch ex As Exception

            End Try

NxtRow:
        Next

    End Sub

    ''' <summary>
    ''' Only the calendar day counts; the time of day is ignored on both sides.
    ''' </summary>
    Private Function IsSameDay(ByVal e As DateTime) As Boolean

        Dim d1 As Date = DateSerial(e.Year, e.Month, e.Day)
        Dim d2 As Date = DateSerial(_markerDate.Year, _markerDate.Month, _markerDate.Day)

        If d1 = d2 Then
            Return True
        End If

        Return False
    End Function

    Private Sub OnMarkerHover(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim dtTC As DateTime
        Try
            ' sender.Name, which is the comment date plus " - " and a random number, is passed
            ' with that separator to getdBlock, whose result is used as the date.
            dtTC = getdBlock(sender.Name, 0, String.Empty, " - ", String.Empty, False, False, False)

            Database.Reader = dy("SELECT comments FROM " & ReportName & " WHERE date_time=#" & Format(dtTC, "MM\/dd\/yy") & "#")

            If Database.Reader.HasRows Then
                Dim lblW As Label = CType(chrtFin.Controls.Item("lblCColor"), Label)
                lblW.Text = String.Empty
                ' The label is raised 132 pixels above the square and clamped to stay at least 10
                ' from the top and within the chart's right edge. For example, with a 600-wide
                ' chart and Left at 500, X 502 becomes 375.
                Dim pt As Point = New Point(sender.Left + 2, sender.Top - 132)

                If pt.Y < 10 Then pt.Y = 10
                If pt.X + 220 > Me.chrtFin.Width Then pt.X = (Me.chrtFin.Width - 225)

                lblW.Location = pt

                While Database.Reader.Read
                    ' Each comment is put in front of the existing text, so the last row read
                    ' shows first, with rows separated by two Separators.
                    lblW.Text = Format(dtTC, "MM/dd/yy") & "  " & Database.Reader.Item("comments") & Separator & Separator & lblW.Text
                End While

                lblW.Visible = True
                lblW.BringToFront()
            End If
        Catch ex As Exception

        End Try

        ' This sits outside the Try, so the reader is closed even when the lookup fails.
        Database.Reader.Close()
    End Sub

    ''' <summary>
    ''' Hiding happens later through tipTimer, not here.
    ''' </summary>
    Private Sub OnMarkerLeave(ByVal sender As Object, ByVal e As System.EventArgs)

        tipTimer.Enabled = True
    End Sub


    Private Sub OnMarkerLabelsHidden(ByVal sender As Object, ByVal e As System.EventArgs) Handles tipTimer.Tick

        ' Disabling the timer makes each leave cause one tick. On Error Resume Next lets the
        ' redraw run even if a step above it fails.
        tipTimer.Enabled = False
        On Error Resume Next

        ' _markerDate holds the date that DrawMarkers last examined.
        _chartOffset = formatMChart(_markerDate)

        'delete coloring
        chrtFin.Controls.Item("lblCColor").Visible = False
        chrtFin.Controls.Item("pnlCCol").Visible = False

        'recolor
        Call DrawMarkers()
    End Sub

    Private Sub OnToggleMarkers(ByVal sender As Object, ByVal e As System.EventArgs) Handles GetShowDetailsCheckBox.CheckedChanged
        ' This stops a pending tick from redrawing after the toggle.
        tipTimer.Enabled = False

        If GetShowDetailsCheckBox.Checked Then
            Call DrawMarkers()
        Else
            For Each dh In _markerNames
                If ShapeHolder.Shapes.ContainsKey(dh) Then ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(dh))
            Next
            chrtFin.Controls.RemoveByKey("pnlCColor")
            _markerNames.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Selects the first grid row whose first cell equals fComps; if no row matches, the current
    ''' cell stays as it was.
    ''' </summary>
    Public Sub FindComps(ByVal fComps As String)
        Try
            If FourthInputBox.Text <> String.Empty Then FourthInputBox.Text = String.Empty
            Dim fM As Integer
            For fM = 0 To Me.MainResultsGrid.RowCount - 1
                If MainResultsGrid.Item(0, fM).Value = fComps Then
                    MainResultsGrid.CurrentCell = MainResultsGrid.Item(0, fM)

                    Exit Sub
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub OnSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EleventhSelectorBox.SelectedIndexChanged
        ' Index 0 offers eight choices without "DatesN_" and "Hr." and hides lblDaysL; any other
        ' index offers ten choices and shows the label. Both branches reset the choice to "Date".
        If EleventhSelectorBox.SelectedIndex = 0 Then
            TwelfthSelectorBox.Items.Clear()
            TwelfthSelectorBox.Items.AddRange(New Object() {"Date", "DayofWeek", "DayN", "No.N", "Sequence.", "DatesPerTotal", "DayTimeFromT", "Time"})
            lblDaysL.Visible = False
            TwelfthSelectorBox.SelectedIndex = 0
        Else
            TwelfthSelectorBox.Items.Clear()
            TwelfthSelectorBox.Items.AddRange(New Object() {"Date", "DayofWeek", "DayN", "No.N", "Sequence.", "DatesN_", "DatesPerTotal", "DayTimeFromT", "Time", "Hr."})
            lblDaysL.Visible = True
            TwelfthSelectorBox.SelectedIndex = 0
        End If
    End Sub

End Class
