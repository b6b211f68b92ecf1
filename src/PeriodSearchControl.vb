''' <summary>
''' A Windows Forms control that lets the user choose a reporting period and a comparison period,
''' queries an OleDb connection for both, and shows the rows in PriceGrid. Choosing an entry in
''' SetSelector fills the four date pickers and either locks them to a preset or unlocks them for
''' manual entry. FindButton raises Searching, then runs the query under a wait cursor and binds the
''' result to the grid. Entering a grid cell stores that row's Nam value in SelectedValue and raises
''' Clicked with it. FindPanel slides in when the mouse enters SearchButton and slides back to
''' hiddenPanelLeft from the grid, the status label, ResetSelection or HideFindPanel.
''' </summary>
Public NotInheritable Class PeriodSearchControl

    Dim sSf As String = String.Empty
    ''' <summary>
    ''' Left coordinate FindPanel is parked at when hidden; 0 is its shown position.
    ''' </summary>
    Dim hiddenPanelLeft As Integer = -400
    Public Event Searching As RefreshRequestedHandler
    Public Event Clicked As ValueSelectedHandler

    Public SelectedValue As String = String.Empty

    Private Sub Row_Enter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles PriceGrid.CellEnter
        ' A DBNull or unconvertible Nam cell throws when assigned to a String; the catch falls
        ' back to empty so Clicked is still raised.
        Try
            SelectedValue = PriceGrid("Nam", e.RowIndex).Value
        Catch ex As Exception
            SelectedValue = String.Empty
        End Try
        ' Raised on every cell entry, including moves between columns of the same row, so handlers
        ' can receive the same value repeatedly.
        RaiseEvent Clicked(SelectedValue)
    End Sub

    Private Sub PriceGrid_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles PriceGrid.CellFormatting
        ' Only the PChg and VChng columns are styled: negative values get a red tint, positive
        ' green and zero blue, with a lighter shade of the same tint while selected.
        If PriceGrid.Columns(e.ColumnIndex).Name = "PChg" Then
            If PriceGrid("PChg", e.RowIndex).Value < 0 Then
                e.CellStyle.BackColor = Color.FromArgb(255, 192, 192)
                e.CellStyle.SelectionBackColor = Color.FromArgb(255, 230, 230)
            ElseIf PriceGrid("PChg", e.RowIndex).Value > 0 Then
                e.CellStyle.BackColor = Color.FromArgb(192, 255, 192)
                e.CellStyle.SelectionBackColor = Color.FromArgb(230, 255, 230)
            ElseIf PriceGrid("PChg", e.RowIndex).Value = 0 Then
                e.CellStyle.BackColor = Color.FromArgb(192, 192, 255)
                e.CellStyle.SelectionBackColor = Color.FromArgb(230, 230, 255)
            End If
            ' Blue text is applied even when none of the three sign branches matched.
            e.CellStyle.ForeColor = Color.Blue
            e.CellStyle.SelectionForeColor = Color.Blue
        End If

        If PriceGrid.Columns(e.ColumnIndex).Name = "VChng" Then
            If PriceGrid("VChng", e.RowIndex).Value < 0 Then
                e.CellStyle.BackColor = Color.FromArgb(255, 192, 192)
                e.CellStyle.SelectionBackColor = Color.FromArgb(255, 230, 230)
            ElseIf PriceGrid("VChng", e.RowIndex).Value > 0 Then
                e.CellStyle.BackColor = Color.FromArgb(192, 255, 192)
                e.CellStyle.SelectionBackColor = Color.FromArgb(230, 255, 230)
            ElseIf PriceGrid("VChng", e.RowIndex).Value = 0 Then
                e.CellStyle.BackColor = Color.FromArgb(192, 192, 255)
                e.CellStyle.SelectionBackColor = Color.FromArgb(230, 230, 255)
            End If
            e.CellStyle.ForeColor = Color.Blue
            e.CellStyle.SelectionForeColor = Color.Blue
        End If

    End Sub

    Private Sub Search()
        ' Each picker date is written as eight digits, year then month then day, in the order
        ' period start, period end, compare start, compare end.
        Database.CommandText = "" & Format(PeriodStartPicker.Value, "yyyyMMdd") & "" & Format(PeriodEndPicker.Value, "yyyyMMdd") & "" & Format(CompareStartPicker.Value, "yyyyMMdd") & "" & Format(CompareEndPicker.Value, "yyyyMMdd") & ""
        Dim myDA As New OleDb.OleDbDataAdapter(Database.CommandText, Database.Connection)
        Dim ds As New DataTable
        ds.Clear()
        myDA.Fill(ds)
        ' Each search binds a fresh table, replacing earlier rows; the column names that other
        ' handlers look up (Nam, PChg, VChng) must come from this query's result.
        PriceGrid.DataSource = ds
    End Sub

    Private Sub cmbSet_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetSelector.SelectedIndexChanged
        ' On Monday the period ends two days back and on Sunday one day back. The match uses
        ' culture-dependent abbreviated day names, so other cultures always end on today.
        Dim s As String = Format(Date.Today, "ddd")
        If s.IndexOf("Mon") >= 0 Then
            PeriodEndPicker.Value = Date.Today.AddDays(-2)
        ElseIf s.IndexOf("Sun") >= 0 Then
            PeriodEndPicker.Value = Date.Today.AddDays(-1)
        Else
            PeriodEndPicker.Value = Date.Today
        End If
        ' Index 1 compares this month with last month, index 2 compares this year to date with all
        ' of last year, and index 3 unlocks both groups while keeping whatever dates the pickers
        ' hold.
        Select Case SetSelector.SelectedIndex
            Case 0
                PeriodStartPicker.Value = LastDayNamed(Date.Today, "")
                ' Each comparison bound is found by stepping back from the bound before it, so the
                ' three calls must run in this order.
                CompareEndPicker.Value = LastDayNamed(PeriodStartPicker.Value, "")
                CompareStartPicker.Value = LastDayNamed(CompareEndPicker.Value, "")
                PeriodGroup.Enabled = False
                CompareGroup.Enabled = False
            Case 1
                PeriodStartPicker.Value = DateSerial(Date.Today.Year, Date.Today.Month, 1)
                CompareEndPicker.Value = PeriodStartPicker.Value.AddDays(-1)
                ' In January, Month - 1 is 0, which DateSerial turns into December of the previous
                ' year.
                CompareStartPicker.Value = DateSerial(Date.Today.Year, Date.Today.Month - 1, 1)
                PeriodGroup.Enabled = False
                CompareGroup.Enabled = False
            Case 2
                PeriodStartPicker.Value = DateSerial(Date.Today.Year, 1, 1)
                CompareEndPicker.Value = PeriodStartPicker.Value.AddDays(-1)
                CompareStartPicker.Value = DateSerial(Date.Today.Year - 1, 1, 1)
                PeriodGroup.Enabled = False
                CompareGroup.Enabled = False
            Case 3
                PeriodGroup.Enabled = True
                CompareGroup.Enabled = True
        End Select

    End Sub

    ''' <summary>
    ''' Steps back one day at a time, starting at fromDate itself, and returns the first date whose
    ''' current-culture abbreviated day name contains dayName.
    ''' </summary>
    Private Function LastDayNamed(ByVal fromDate As Date, ByVal dayName As String) As Date
        ' Starting at -1 makes the first pass test fromDate itself. For "Fri" searched from a
        ' Wednesday, the loop checks Wednesday through Friday and returns after five days back.
        ' The loop has no limit; it stops only on a match.
        Dim daysBack As Integer = -1
        Do While True
            daysBack += 1
            Dim s As String = Format(fromDate.AddDays(-daysBack), "ddd")
            If s.IndexOf(dayName) >= 0 Then
                LastDayNamed = fromDate.AddDays(-daysBack) : Exit Function
            End If
        Loop
    End Function

    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindButton.Click
        RaiseEvent Searching()
        Me.Cursor = Cursors.WaitCursor
        Search()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub SearchButton_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchButton.MouseEnter
        FindPanel.Left = 0
    End Sub

    Private Sub PriceGrid_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PriceGrid.MouseEnter, StatusLabel.MouseEnter
        FindPanel.Left = hiddenPanelLeft
    End Sub

    Public Sub ResetSelection()
        ' Setting index 0 goes through the SelectedIndexChanged handler, which recomputes the
        ' preset dates when the index changes.
        SetSelector.SelectedIndex = 0
        FindPanel.Left = hiddenPanelLeft
    End Sub

    Public Sub HideFindPanel()
        FindPanel.Left = hiddenPanelLeft
    End Sub

    Public Delegate Sub RefreshRequestedHandler()
    ''' <summary>
    ''' The Nam parameter carries the same value that is stored in SelectedValue.
    ''' </summary>
    Public Delegate Sub ValueSelectedHandler(ByVal Nam As String)
End Class
