' Hosts a sales search panel that turns combo-box choices into an OLE DB query, computes a
' per-name score, filters and colours the results in a grid, and reports the selected row. A click
' on the find button calls BuildCategoryClause to fill whereClause, builds the SQL with the chosen
' months, fills a DataTable and scores each row. It then calls BuildRowFilter to fill gainFilter,
' which becomes the table view's RowFilter. Both builders are public and overwrite their field on
' each call, so FindButton_Click always rebuilds them before use. Loops use the shared
' Database.RowIndex as their counter.
Imports System.Data.OleDb

Public NotInheritable Class SalesFilterControl
    Public Delegate Sub RefreshHandler()
    Public Event StartSearch As RefreshHandler
    ''' <summary>
    ''' Set by BuildCategoryClause and spliced into the inner query right after the joins; it is
    ''' either empty or starts with " WHERE".
    ''' </summary>
    Private whereClause As String = String.Empty '.............Condition clause for the query
    ''' <summary>
    ''' Set by BuildRowFilter and applied to the DataTable view; the conditions refer to the table's
    ''' column names FP1, FP2, FP3 and Score, not to grid column names.
    ''' </summary>
    Private gainFilter As String = String.Empty '.............Field Filter
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Restores the default choices: CategoryCombo goes to index 1 while every other combo goes to
    ''' index 0. The three year headers go back to January, as FindButton_Click would label them
    ''' with January selected.
    ''' </summary>
    Public Sub ResetSelections()
        Me.PmCombo.SelectedIndex = 0
        Me.MonthCombo.SelectedIndex = 0
        Me.CategoryCombo.SelectedIndex = 1
        Me.PriceCombo.SelectedIndex = 0
        Me.Comp1Combo.SelectedIndex = 0
        Me.Comp2Combo.SelectedIndex = 0
        Me.Comp3Combo.SelectedIndex = 0
        Me.Comp4Combo.SelectedIndex = 0
        Me.ResultsGrid.Columns(1).HeaderText = "January of " & Today.Year - 1
        Me.ResultsGrid.Columns(2).HeaderText = "January of " & Today.Year - 2
        Me.ResultsGrid.Columns(3).HeaderText = "January of " & Today.Year - 3
    End Sub

    Private Sub FindButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindButton.Click
        ' StartSearch is raised before any status, cursor or query work starts, so listeners run
        ' while the previous results are still shown.
        RaiseEvent StartSearch()
        StatusLabel.Text = "Generating....." : StatusLabel.Refresh() : Me.Cursor = Cursors.WaitCursor
        Me.FindButton.Enabled = False
        ' Gain text is cleared for any comparison left at index 0, so BuildRowFilter sees no stale
        ' value for it.
        If Me.Comp1Combo.SelectedIndex = 0 Then Me.Gain1Combo.Text = String.Empty
        If Me.Comp2Combo.SelectedIndex = 0 Then Me.Gain2Combo.Text = String.Empty
        If Me.Comp3Combo.SelectedIndex = 0 Then Me.Gain3Combo.Text = String.Empty
        If Me.Comp4Combo.SelectedIndex = 0 Then Me.Gain4Combo.Text = String.Empty

        ' Headers use the month text with one, two and three years back, e.g. "March of " and the
        ' previous year's number for column 1.
        Me.ResultsGrid.Columns(1).HeaderText = Me.MonthCombo.Text & " of " & Today.Year - 1
        Me.ResultsGrid.Columns(2).HeaderText = Me.MonthCombo.Text & " of " & Today.Year - 2
        Me.ResultsGrid.Columns(3).HeaderText = Me.MonthCombo.Text & " of " & Today.Year - 3

        Dim monthDates(2) As Date
        ' Day 15 keeps AddMonths away from month-end clamping. With January selected, monthDates(0) is
        ' January of last year and monthDates(1) is December of the year before, so each month/year pair
        ' is taken from its own date.
        monthDates(0) = DateSerial(Today.Year - 1, Me.MonthCombo.SelectedIndex + 1, 15)
        monthDates(1) = monthDates(0).AddMonths(-1)
        monthDates(2) = monthDates(1).AddMonths(-1)

        ' Must run before the CommandText is built, because whereClause is read while the string
        ' is assembled.
        BuildCategoryClause()
        ' AM (index 0) covers two months (monthDates(0), monthDates(1)); PM covers three. The NetSales branch
        ' repeats the same months one and two years earlier.
        If Me.PmCombo.SelectedIndex = 0 Then
            ' Per joined row, CostHundredN is Amount times RatioN when NameN is an empty string;
            ' otherwise a positive Amount is divided by 100 and any other Amount is used as is.
            ' For example, Amount 500 gives 5 and Amount -200 stays -200. The sums, grouped by
            ' Name, become FP1 to FP4.
            Database.CommandText = "SELECT [Name], Sum([Amount]) as [FP1], " _
                       & "Sum([CostHundred1]) as [FP2], " _
                       & "Sum([CostHundred2]) as [FP3], " _
                       & "Sum([CostHundred3]) as [FP4] FROM " _
                       & "(SELECT * FROM (SELECT [Sales].*, " _
                       & "[Agents].[Name] AS [Name], " _
                       & "[Agents].[Amount] AS [Amount], " _
                       & "IIf([Name1]='', [Amount]*[Ratio1], iif([Amount]>0,[Amount]/100, [Amount])) as [CostHundred1], " _
                       & "IIf([Name2]='', [Amount]*[Ratio2], iif([Amount]>0,[Amount]/100, [Amount])) as [CostHundred2], " _
                       & "IIf([Name3]='', [Amount]*[Ratio3], iif([Amount]>0,[Amount]/100, [Amount])) as [CostHundred3] " _
                       & "FROM ((Sales INNER JOIN Agents " _
                       & "ON Agents.ID = Sales.LabelName) " _
                       & "INNER JOIN Costvalue " _
                       & "ON Sales.Code = Costvalue.Code)" & whereClause _
                       & ") WHERE month(Date)=" & monthDates(0).Month & " And year(Date)=" & monthDates(0).Year _
                       & " Or month(Date)=" & monthDates(1).Month & " And year(Date)=" & monthDates(1).Year _
                       & " UNION Select *, '****Net', 0, 0, 0, 0" _
                       & " FROM NetSales WHERE month(Date)=" & monthDates(0).Month & " And year(Date)=" & monthDates(0).Year - 1 _
                       & " OR Month(date)=" & monthDates(1).Month & " And year(Date)=" & monthDates(1).Year - 1 _
                       & " OR month(Date)=" & monthDates(0).Month & " And year(Date)=" & monthDates(0).Year - 2 _
                       & " OR month(date)=" & monthDates(1).Month & " And year(Date)=" & monthDates(1).Year - 2 & ") " _
                       & "GROUP BY [Name] ORDER BY [Name];"
        Else
            ' Same shape as the branch above, but the Sales part and the NetSales part each test a
            ' third month taken from monthDates(2).
            Database.CommandText = "SELECT [Name],Sum([Amount]) as [FP1]," _
                        & "Sum([CostHundred1]) as [FP2]," _
                        & "Sum([CostHundred2]) as [FP3]," _
                        & "Sum([CostHundred3]) as [FP4] FROM (SELECT * FROM (SELECT [Sales].*, " _
                        & "[Agents].[Name] AS [Name], " _
                        & "[Agents].[Amount] AS [Amount], " _
                        & "IIf([Name1]='', [Amount]*[Ratio1], iif([Amount]>0,[Amount]/100, [Amount])) as [CostHundred1], " _
                        & "IIf([Name2]='', [Amount]*[Ratio2], iif([Amount]>0,[Amount]/100, [Amount])) as [CostHundred2], " _
                        & "IIf([Name3]='', [Amount]*[Ratio3], iif([Amount]>0,[Amount]/100, [Amount])) as [CostHundred3] " _
                        & "FROM ((Sales INNER JOIN Agents " _
                        & "ON Agents.ID = Sales.LabelName) " _
                        & "INNER JOIN Costvalue " _
                        & "ON Sales.Code=Costvalue.Code)" & whereClause _
                        & ") WHERE month(Date)=" & monthDates(0).Month & " And year(Date)=" & monthDates(0).Year _
                        & " Or month(Date)=" & monthDates(1).Month & " And year(Date)=" & monthDates(1).Year _
                        & " Or month(Date)=" & monthDates(2).Month & " And year(Date)=" & monthDates(2).Year _
                        & " UNION Select *, '****Net', 0, 0, 0, 0" _
                        & " FROM NetSales WHERE month(Date)=" & monthDates(0).Month & " And year(Date)=" & monthDates(0).Year - 1 _
                        & " OR month(Date)=" & monthDates(1).Month & " And year(Date)=" & monthDates(1).Year - 1 _
                        & " OR month(date)=" & monthDates(2).Month & " And year(Date)=" & monthDates(2).Year - 1 _
                        & " OR month(date) = " & monthDates(0).Month & " And year(Date)=" & monthDates(0).Year - 2 _
                        & " OR month([date])=" & monthDates(1).Month & " And year(Date)=" & monthDates(1).Year - 2 _
                        & " OR month([Date])=" & monthDates(2).Month & " And year(Date)=" & monthDates(2).Year - 2 & ") " _
                        & "GROUP BY [Name] ORDER BY [Name]"
        End If
        ' The adapter runs whatever Database.CommandText holds on Database.Connection, so this
        ' text must be fully set beforehand. Fill opens and closes the connection itself if it is
        ' closed.
        Dim ads As New OleDbDataAdapter(Database.CommandText, Database.Connection)
        Dim dt1 As New DataTable
        ads.Fill(dt1)

        ' Score is a new Double column added after the fill, so the query never returns it and it
        ' is computed only in the loop below.
        dt1.Columns.Add(New DataColumn("Score", Type.GetType("System.Double")))
        dt1.Columns("Score").DefaultValue = 0

        For Database.RowIndex = 0 To dt1.Rows.Count - 1
            Database.CurrentRow = dt1.Rows(Database.RowIndex)
            ' Score is the mean of the leading non-null sums: FP1=10, FP2=20, FP3=30 gives 20, and
            ' FP1=10, FP2=20 with FP3 null gives 15. Any other null pattern matches no branch and
            ' leaves Score unset by this loop.
            If Not Database.CurrentRow("FP1") Is DBNull.Value And Not Database.CurrentRow("FP2") Is DBNull.Value And Not Database.CurrentRow("FP3") Is DBNull.Value Then
                Database.CurrentRow("Score") = (Database.CurrentRow("FP1") + Database.CurrentRow("FP2") + Database.CurrentRow("FP3")) / 3
            ElseIf Not Database.CurrentRow("FP1") Is DBNull.Value And Not Database.CurrentRow("FP2") Is DBNull.Value And Database.CurrentRow("FP3") Is DBNull.Value Then
                Database.CurrentRow("Score") = (Database.CurrentRow("FP1") + Database.CurrentRow("FP2")) / 2
            ElseIf Not Database.CurrentRow("FP1") Is DBNull.Value And Database.CurrentRow("FP2") Is DBNull.Value And Database.CurrentRow("FP3") Is DBNull.Value Then
                Database.CurrentRow("Score") = Database.CurrentRow("FP1")
            End If
        Next
        ' Built after scoring, because the fourth comparison filters on Score.
        BuildRowFilter()
        ' An empty gainFilter shows every row.
        dt1.DefaultView.RowFilter = gainFilter
        ' Binding the table shows its DefaultView, so the grid and the count below reflect only
        ' rows that pass gainFilter.
        Me.ResultsGrid.DataSource = dt1
        StatusLabel.Text = "Found " & Me.ResultsGrid.RowCount & " transaction(s)." : Me.Cursor = Cursors.Default
        Me.FindButton.Enabled = True
    End Sub
    ''' <summary>
    ''' Used by CCE, which passes the Name of the row just entered.
    ''' </summary>
    Public Delegate Sub RowSelectedHandler(ByVal p As String)
    Public Event CCE As RowSelectedHandler
    ''' <summary>
    ''' Holds the Name of the last entered row, or an empty string when it could not be read.
    ''' </summary>
    Public SelectedValue As String = String.Empty
    Private Sub ResultsGrid_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ResultsGrid.CellEnter
        ' Any exception while reading the Name cell falls back to an empty string, and CCE is
        ' raised either way.
        Try : SelectedValue = Me.ResultsGrid.Item("Name", e.RowIndex).Value : Catch ex As Exception : SelectedValue = String.Empty : End Try
        RaiseEvent CCE(SelectedValue)
    End Sub
    ''' <summary>
    ''' For the four columns named clFP1 to clFP4, a negative value gets a red background, a
    ''' positive value gets a green one and zero keeps the default. The text is blue in all three
    ''' cases. Other columns are not touched.
    ''' </summary>
    Private Sub ResultsGrid_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles ResultsGrid.CellFormatting
        ' An exception anywhere in the styling is discarded, so a cell keeps whatever style was
        ' set before the throw.
        Try
            If Me.ResultsGrid.Columns(e.ColumnIndex).Name = "clFP1" Then
                If Me.ResultsGrid.Item("clFP1", e.RowIndex).Value < 0 Then
                    e.CellStyle.BackColor = Color.FromArgb(255, 192, 192)
                    e.CellStyle.SelectionBackColor = Color.FromArgb(255, 230, 230)
                ElseIf Me.ResultsGrid.Item("clFP1", e.RowIndex).Value > 0 Then
                    e.CellStyle.BackColor = Color.FromArgb(192, 255, 192)
                    e.CellStyle.SelectionBackColor = Color.FromArgb(230, 255, 230)
                End If
                e.CellStyle.ForeColor = Color.Blue
                e.CellStyle.SelectionForeColor = Color.Blue
            End If
            If Me.ResultsGrid.Columns(e.ColumnIndex).Name = "clFP2" Then
                If Me.ResultsGrid.Item("clFP2", e.RowIndex).Value < 0 Then
                    e.CellStyle.BackColor = Color.FromArgb(255, 192, 192)
                    e.CellStyle.SelectionBackColor = Color.FromArgb(255, 230, 230)
                ElseIf Me.ResultsGrid.Item("clFP2", e.RowIndex).Value > 0 Then
                    e.CellStyle.BackColor = Color.FromArgb(192, 255, 192)
                    e.CellStyle.SelectionBackColor = Color.FromArgb(230, 255, 230)
                End If
                e.CellStyle.ForeColor = Color.Blue
                e.CellStyle.SelectionForeColor = Color.Blue
            End If
            If Me.ResultsGrid.Columns(e.ColumnIndex).Name = "clFP3" Then
                If Me.ResultsGrid.Item("clFP3", e.RowIndex).Value < 0 Then
                    e.CellStyle.BackColor = Color.FromArgb(255, 192, 192)
                    e.CellStyle.SelectionBackColor = Color.FromArgb(255, 230, 230)
                ElseIf Me.ResultsGrid.Item("clFP3", e.RowIndex).Value > 0 Then
                    e.CellStyle.BackColor = Color.FromArgb(192, 255, 192)
                    e.CellStyle.SelectionBackColor = Color.FromArgb(230, 255, 230)
                End If
                e.CellStyle.ForeColor = Color.Blue
                e.CellStyle.SelectionForeColor = Color.Blue
            End If
            If Me.ResultsGrid.Columns(e.ColumnIndex).Name = "clFP4" Then
                If Me.ResultsGrid.Item("clFP4", e.RowIndex).Value < 0 Then
                    e.CellStyle.BackColor = Color.FromArgb(255, 192, 192)
                    e.CellStyle.SelectionBackColor = Color.FromArgb(255, 230, 230)
                ElseIf Me.ResultsGrid.Item("clFP4", e.RowIndex).Value > 0 Then
                    e.CellStyle.BackColor = Color.FromArgb(192, 255, 192)
                    e.CellStyle.SelectionBackColor = Color.FromArgb(230, 255, 230)
                End If
                e.CellStyle.ForeColor = Color.Blue
                e.CellStyle.SelectionForeColor = Color.Blue
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds SQL conditions from two combos into slots temp(0) and temp(2); temp(1) and temp(3)
    ''' stay empty. For example, CategoryCombo "&gt;" with PriceCombo index 2 gives " AND  Cost &gt;
    ''' 0 AND  Costvalue.Setting = 2" before trimming. That text then ends as " WHERE Cost &gt; 0
    ''' AND  Costvalue.Setting = 2".
    ''' </summary>
    Public Sub BuildCategoryClause()
        whereClause = String.Empty
        Dim temp(3) As String
        For Database.RowIndex = 0 To 3 : temp(Database.RowIndex) = String.Empty : Next
        ' "<>" adds no condition and "=" tests Cost = 0. Any other text is inserted as the
        ' operator, so the combo text must be a valid SQL comparison operator.
        Select Case Me.CategoryCombo.Text
            Case "<>"
            Case "=" : temp(0) = " Cost = 0"
            Case Else : temp(0) = " Cost " & Me.CategoryCombo.Text & " 0"
        End Select
        ' Indexes 1 to 7 map to the Setting of the same number; index 0 and any other index add no
        ' condition.
        Select Case Me.PriceCombo.SelectedIndex
            Case 1 : temp(2) = " Costvalue.Setting = 1"
            Case 2 : temp(2) = " Costvalue.Setting = 2"
            Case 3 : temp(2) = " Costvalue.Setting = 3"
            Case 4 : temp(2) = " Costvalue.Setting = 4"
            Case 5 : temp(2) = " Costvalue.Setting = 5"
            Case 6 : temp(2) = " Costvalue.Setting = 6"
            Case 7 : temp(2) = " Costvalue.Setting = 7"
        End Select
        For Database.RowIndex = 0 To 3
            If temp(Database.RowIndex) <> String.Empty Then whereClause = whereClause & " AND " & temp(Database.RowIndex)
        Next
        ' Drops the leading " AND " (5 characters) before prefixing WHERE. With no conditions, whereClause
        ' stays empty.
        If whereClause.Length > 5 Then whereClause = whereClause.Substring(5) : whereClause = " WHERE" & whereClause
    End Sub 'Generate SQL chunk. For use in Search button and other functions
    ''' <summary>
    ''' Each gain filter needs a comparison other than index 0 and a gain that Val reads as
    ''' non-zero. A gain of 0 or non-numeric text therefore adds no condition.
    ''' </summary>
    Public Sub BuildRowFilter()
        gainFilter = String.Empty
        Dim temp(3) As String
        For Database.RowIndex = 0 To 3 : temp(Database.RowIndex) = String.Empty : Next

        If Me.Comp1Combo.SelectedIndex > 0 And Val(String.Empty & Me.Gain1Combo.Text) <> 0 Then
            ' Gives, for example, "FP1> 10". The gain boxes accept typed text, so the filter takes
            ' the number that Val reads from it, as the check above does.
            temp(0) = "FP1" & Me.Comp1Combo.Text & Str(Val(Me.Gain1Combo.Text))
        End If
        ' The second slot filters the FP2 column.
        If Me.Comp2Combo.SelectedIndex > 0 And Val(String.Empty & Me.Gain2Combo.Text) <> 0 Then
            temp(1) = "FP2" & Me.Comp2Combo.Text & Str(Val(Me.Gain2Combo.Text))
        End If
        ' The third slot filters the FP3 column.
        If Me.Comp3Combo.SelectedIndex > 0 And Val(String.Empty & Me.Gain3Combo.Text) <> 0 Then
            temp(2) = "FP3" & Me.Comp3Combo.Text & Str(Val(Me.Gain3Combo.Text))
        End If
        ' The fourth slot filters the computed Score column, not FP4.
        If Me.Comp4Combo.SelectedIndex > 0 And Val(String.Empty & Me.Gain4Combo.Text) <> 0 Then
            temp(3) = "Score" & Me.Comp4Combo.Text & Str(Val(Me.Gain4Combo.Text))
        End If
        ' Only non-empty slots are joined, so the order of conditions is always FP1, FP2, FP3 and
        ' then Score.
        For Database.RowIndex = 0 To 3
            If temp(Database.RowIndex) <> String.Empty Then gainFilter = gainFilter & " AND " & temp(Database.RowIndex)
        Next
        ' Strips the leading " AND ". For example, comparison ">" with gain 10 in the first slot
        ' and "<" with gain 5 in the fourth gives "FP1> 10 AND Score< 5".
        If gainFilter.Length >= 5 Then gainFilter = gainFilter.Substring(5)
    End Sub 'Generate gainFilter chunk: Field Filter. For use in DataGridView

    ''' <summary>
    ''' All four gain boxes share this handler, which hands each key press to Database.KeyTab.
    ''' </summary>
    Private Sub GainCombo_KeyPress(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Gain1Combo.KeyPress, Gain2Combo.KeyPress, Gain3Combo.KeyPress, Gain4Combo.KeyPress
        Database.KeyTab(e)
    End Sub

    ''' <summary>
    ''' All four comparison combos share this handler. Each change re-checks all four and clears the
    ''' gain text of any combo at index 0, as FindButton_Click also does.
    ''' </summary>
    Private Sub Comp1Combo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Comp1Combo.SelectedIndexChanged, Comp2Combo.SelectedIndexChanged, Comp3Combo.SelectedIndexChanged, Comp4Combo.SelectedIndexChanged
        If Me.Comp1Combo.SelectedIndex = 0 Then Me.Gain1Combo.Text = String.Empty
        If Me.Comp2Combo.SelectedIndex = 0 Then Me.Gain2Combo.Text = String.Empty
        If Me.Comp3Combo.SelectedIndex = 0 Then Me.Gain3Combo.Text = String.Empty
        If Me.Comp4Combo.SelectedIndex = 0 Then Me.Gain4Combo.Text = String.Empty
    End Sub
End Class
