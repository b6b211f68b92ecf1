''' <summary>
''' Queries table webA for a chosen date, exchange and criterion and shows the rows in DGA.
''' ReloadDates fills cmbDate and must run before a search can proceed, since Find stops when
''' cmbDate is empty. Find stores the sort column in highlightColumn, which cell formatting reads to
''' tint cells. Entering a cell stores its clmnCNam value in SelectedName and raises NameSelected.
''' </summary>
Public NotInheritable Class StockSearchPanel

    Sub New()
        InitializeComponent()
    End Sub

    Public Delegate Sub SearchingHandler()
    Public Delegate Sub NameSelectedHandler(ByVal name As String)

    Public Event Searching As SearchingHandler
    Public Event NameSelected As NameSelectedHandler
    Public SelectedName As String = String.Empty
    Dim highlightColumn As Integer
    ''' <summary>
    ''' Resets both criteria combos, then refills cmbDate with each bot value in read order and
    ''' selects the first one if any were read.
    ''' </summary>
    Public Sub ReloadDates()
        cmbCrit.SelectedIndex = 0
        cmbEx.SelectedIndex = 0

        Database.Reader = Database.dy("select bot from webA;")
        cmbDate.Items.Clear()
        If Database.Reader.HasRows Then
            While Database.Reader.Read()
                cmbDate.Items.Add(Format(CDate(Database.Reader.Item("bot")), "dd-MMM-yy"))
            End While
        End If
        If cmbDate.Items.Count > 0 Then cmbDate.SelectedIndex = 0

    End Sub

    Private Sub walAct(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFind.Click
        RaiseEvent Searching()
        If cmbDate.Items.Count = 0 Then : Exit Sub : End If
        lblstat.Text = "..." : lblstat.Refresh()
        Me.Cursor = Cursors.WaitCursor
        btnFind.Enabled = False
        ' The exchange letter must match either of the first two characters of mE, and the
        ' criterion's first character becomes the lower bound for mar.
        Dim exchangeLetter = cmbEx.Text.Substring(0, 1) : Dim cOrd = cmbCrit.Text.Substring(0, 1)
        Dim csExcl = " AND NOT INSTR(code, ""%"") "
        If cmbCrit.SelectedIndex = 1 Then csExcl = String.Empty
        Dim csOrd As String = String.Empty
        ' Indexes 0 and 1 sort by mar, 2 by feb and 3 by day, and highlightColumn is set to that
        ' column in the grid. A higher index adds no ORDER BY and keeps the previous
        ' highlightColumn.
        If cmbCrit.SelectedIndex < 2 Then
            csOrd = " ORDER BY [mar] DESC; " : highlightColumn = 2
        ElseIf cmbCrit.SelectedIndex = 2 Then
            csOrd = " ORDER BY [feb] DESC; " : highlightColumn = 3
        ElseIf cmbCrit.SelectedIndex = 3 Then
            csOrd = " ORDER BY [day] DESC; " : highlightColumn = 4
        End If
        ' The date text, in the dd-MMM-yy form from ReloadDates, goes month first inside a #...# date literal.
        Database.CommandText = "Select * from webA WHERE ((MID(mE,1,1)='" & exchangeLetter & "') or (MID(mE,2,1)='" & exchangeLetter & "')) and " &
            "(mar > " & cOrd & ") " & " AND bot = #" & Format(CDate(cmbDate.Text), "MM\/dd\/yyyy") & "# " & csExcl & csOrd
        Try
            Dim da As New OleDb.OleDbDataAdapter(Database.CommandText, Database.Connection)
            Dim dt As New DataTable : da.Fill(dt)
            Me.DGA.DataSource = dt
            lblstat.Text = "# items: " & Me.DGA.RowCount & " from "
        Finally
            Me.Cursor = Cursors.Default
            btnFind.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' This handler fires on CellEnter, not on value changes. If the cell can't be read,
    ''' NameSelected is raised with an empty name.
    ''' </summary>
    Private Sub CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGA.CellEnter
        Try
            SelectedName = CStr(Me.DGA("clmnCNam", e.RowIndex).Value)
        Catch ex As Exception
            SelectedName = String.Empty
        End Try
        RaiseEvent NameSelected(SelectedName)

    End Sub

    ''' <summary>
    ''' The selection colours match the normal ones, so the sort column stays tinted when selected.
    ''' </summary>
    Private Sub clLinFoc(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGA.CellFormatting
        Try
            If e.ColumnIndex = highlightColumn Then
                e.CellStyle.ForeColor = Color.Blue : e.CellStyle.BackColor = Color.PapayaWhip
                e.CellStyle.SelectionForeColor = Color.Blue : e.CellStyle.SelectionBackColor = Color.PapayaWhip
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
