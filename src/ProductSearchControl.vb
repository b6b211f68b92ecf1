''' <summary>
''' A search panel that filters rows of the ART table by up to three chosen columns and lists the
''' matching items in a grid. LoadColumns must run before the first search, because it defines the
''' columns of tblORG, which FindButton_Click later fills and binds to ResultsGrid. FindPanel slides
''' in and out by changing its Left position. A search first validates the three filter combos, then
''' loads tblDET and asks RetSearchString for a verdict on each item for each chosen column.
''' Entering a grid cell raises RecordSelected with that row's name.
''' </summary>
Public NotInheritable Class ProductSearchControl
    Public Event SearchStarted As SearchStartedHandler
    Private tblORG As New DataTable
    Private tblDET As New DataTable
    ''' <summary>
    ''' Left offset that hides FindPanel past the control's left edge; prShow moves the panel to 0
    ''' and the other handlers move it back here.
    ''' </summary>
    Private hiddenPanelLeft As Integer = -400

    Public Sub New()
        InitializeComponent()
    End Sub
    Public Event RecordSelected As RecordSelectedHandler
    ''' <summary>
    ''' Updated on every cell enter, and set to empty when the name cannot be read.
    ''' </summary>
    Public SelectedValue As String = String.Empty

    Private strSQL As String

    ''' <summary>
    ''' Call this only once, because adding a column name that already exists throws
    ''' DuplicateNameException; the column order here matches the field order of the search query.
    ''' </summary>
    Public Sub LoadColumns()
        FindPanel.Left = hiddenPanelLeft
        tblORG.Columns.Add(New DataColumn("CNam", Type.GetType("System.String")))
        tblORG.Columns.Add(New DataColumn("DLTP", Type.GetType("System.Double")))
        tblORG.Columns.Add(New DataColumn("LPE", Type.GetType("System.Double")))
        tblORG.Columns.Add(New DataColumn("YPE", Type.GetType("System.Double")))
        tblORG.Columns.Add(New DataColumn("F2011", Type.GetType("System.Double")))
        tblORG.Columns.Add(New DataColumn("F2012", Type.GetType("System.Double")))
        tblORG.Columns.Add(New DataColumn("F2013", Type.GetType("System.Double")))
        tblORG.Columns.Add(New DataColumn("F2014", Type.GetType("System.Double")))
        tblORG.Columns.Add(New DataColumn("F15", Type.GetType("System.Double")))
    End Sub

    Public Sub ResetPanelPosition()
        FindPanel.Left = hiddenPanelLeft
    End Sub

    Private Sub prShow(ByVal sender As Object, ByVal e As EventArgs) Handles SearchButton.MouseEnter
        FindPanel.Left = 0
    End Sub

    Private Sub prHide(ByVal sender As Object, ByVal e As EventArgs) Handles ResultsGrid.MouseEnter, StatusLabel.MouseEnter
        FindPanel.Left = hiddenPanelLeft
    End Sub

    Private Sub ResultsGrid_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles ResultsGrid.CellEnter
        Try
            ' If the row index is invalid or the cell holds DBNull, the assignment throws and the
            ' catch below clears the value; RecordSelected is raised in both cases.
            SelectedValue = ResultsGrid.Item("NameColumn", e.RowIndex).Value
        Catch ex As Exception
            SelectedValue = String.Empty
        End Try
        RaiseEvent RecordSelected(SelectedValue)
    End Sub

    Private Sub FindButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindButton.Click
        ' Index 0 means "no filter" and maps to an empty field in RetField. Two combos may not
        ' name the same column, and focus moves to the later of the two.
        If FilterCombo1.SelectedIndex > 0 And FilterCombo2.SelectedIndex > 0 Then
            If FilterCombo1.Text = FilterCombo2.Text Then
                MsgBox("Selected Item cannot be same", MsgBoxStyle.Information)
                FilterCombo2.Focus()
                Exit Sub
            End If
        End If
        If FilterCombo1.SelectedIndex > 0 And FilterCombo3.SelectedIndex > 0 Then
            If FilterCombo1.Text = FilterCombo3.Text Then
                MsgBox("Selected Item cannot be same", MsgBoxStyle.Information)
                FilterCombo3.Focus()
                Exit Sub
            End If
        End If
        If FilterCombo2.SelectedIndex > 0 And FilterCombo3.SelectedIndex > 0 Then
            If FilterCombo2.Text = FilterCombo3.Text Then
                MsgBox("Selected Item cannot be same", MsgBoxStyle.Information)
                FilterCombo3.Focus()
                Exit Sub
            End If
        End If
        ' With no filter chosen there is nothing to match, so the method returns before
        ' SearchStarted is raised.
        If FilterCombo1.SelectedIndex = 0 And FilterCombo2.SelectedIndex = 0 And FilterCombo3.SelectedIndex = 0 Then
            Exit Sub
        End If

        RaiseEvent SearchStarted()
        StatusLabel.Text = "Checking for Matched Records"
        StatusLabel.Refresh()
        Cursor = Cursors.WaitCursor
        FindButton.Enabled = False
        ' Clears the previous results and any row filter so that the grid shows only this run's
        ' matches.
        tblORG.Rows.Clear()
        tblORG.DefaultView.RowFilter = String.Empty
        ' dtbX holds every ART row in the nine columns that tblORG expects, ordered by name, and
        ' it drives the loop below.
        CommandText = "Select ""CNam"", ""DLTP"", ""LPE"", ""YPE"", ""F2011"", ""F2012"", ""F2013"", ""F2014"", ""F15"" from ""ART"" order by 1"
        Dim daX As New System.Data.OleDb.OleDbDataAdapter(CommandText, Connection)
        Dim dtbX As New DataTable
        daX.Fill(dtbX)

        Dim field1 As String = RetField(FilterCombo1.SelectedIndex)
        Dim field2 As String = RetField(FilterCombo2.SelectedIndex)
        Dim field3 As String = RetField(FilterCombo3.SelectedIndex)

        ' tblDET keeps rows in which each chosen column is non-null, sorted by the first column in
        ' descending order; that order decides which two rows RetSearchString compares first.
        Dim daT As New System.Data.OleDb.OleDbDataAdapter("Select * from ""ART"" where """ + field1 + """ is not null and """ + _
        field2 + """ is not null and """ + field3 + """ is not null order by 1 desc", Connection)
        ' Cleared first because Fill adds to rows already in the table.
        tblDET.Rows.Clear()
        daT.Fill(tblDET)

        Dim itemName As String
        For RowIndex = 0 To dtbX.Rows.Count - 1
            itemName = dtbX.Rows(RowIndex).Item(0)
            SetCaption(StatusLabel, "Checking for Matched Records " + itemName)

            Dim match1 As String = String.Empty
            Dim match2 As String = String.Empty
            Dim match3 As String = String.Empty

            ' An unused filter returns the item name itself, so it never blocks a match.
            If field1 <> String.Empty Then
                match1 = RetSearchString(itemName, field1, CategoryCombo1.Text)
            Else
                match1 = itemName
            End If

            If field2 <> String.Empty Then
                match2 = RetSearchString(itemName, field2, CategoryCombo2.Text)
            Else
                match2 = itemName
            End If

            If field3 <> String.Empty Then
                match3 = RetSearchString(itemName, field3, CategoryCombo3.Text)
            Else
                match3 = itemName
            End If

            ' A filter that fails returns an empty string, so all three must equal the item name,
            ' and the length test rejects the all-empty case. For example, with filters 1 and 2
            ' set on item ABC, "ABC","","ABC" is rejected, while "ABC","ABC","ABC" is kept.
            If (match1 = match2 And match2 = match3) AndAlso match1.Length > 1 Then
                Dim r As DataRow = tblORG.NewRow
                r.Item("CNam") = dtbX.Rows(RowIndex).Item(0)
                r.Item("DLTP") = dtbX.Rows(RowIndex).Item(1)
                r.Item("LPE") = dtbX.Rows(RowIndex).Item(2)
                r.Item("YPE") = dtbX.Rows(RowIndex).Item(3)
                r.Item("F2011") = dtbX.Rows(RowIndex).Item(4)
                r.Item("F2012") = dtbX.Rows(RowIndex).Item(5)
                r.Item("F2013") = dtbX.Rows(RowIndex).Item(6)
                r.Item("F2014") = dtbX.Rows(RowIndex).Item(7)
                r.Item("F15") = dtbX.Rows(RowIndex).Item(8)
                tblORG.Rows.Add(r)
            End If
        Next

        ResultsGrid.DataSource = tblORG
        StatusLabel.Text = "Match Records: " + CStr(ResultsGrid.RowCount) + " record(s)"
        Cursor = Cursors.Default
        FindButton.Enabled = True
    End Sub

    ''' <summary>
    ''' Looks up tblDET rows whose F15 equals the item name (quotes are doubled for the filter
    ''' expression) and whose field is non-null. With at least two rows, it compares their Amount
    ''' values: for Amounts 120 then 100, "&gt;" returns the item name and "&lt;" returns empty. Any
    ''' other comparison text, or fewer than two rows, gives an empty result.
    ''' </summary>
    Private Function RetSearchString(ByVal itemName As String, ByVal field As String, ByVal comparison As String) As String
        Dim matches() As DataRow = tblDET.Select("F15 = '" + Replace(itemName, "'", "''") + "' AND " + field + " is not null")
        If matches.Length > 1 Then
            If comparison = ">" Then
                If matches(0)("Amount") > matches(1)("Amount") Then
                    RetSearchString = itemName
                Else
                    RetSearchString = String.Empty
                End If
            ElseIf comparison = "<" Then
                If matches(0)("Amount") < matches(1)("Amount") Then
                    RetSearchString = itemName
                Else
                    RetSearchString = String.Empty
                End If
            Else
                RetSearchString = String.Empty
            End If
        Else
            RetSearchString = String.Empty
        End If

    End Function

    ''' <summary>
    ''' Converts a combo index into a column name. Indexes 0, 8 and above return empty, which the
    ''' search treats as no filter.
    ''' </summary>
    Private Function RetField(ByVal i As Integer) As String
        Select Case i
            Case 1
                RetField = "F2011"
            Case 2
                RetField = "F2012"
            Case 3
                RetField = "F2013"
            Case 4
                RetField = "F2014"
            Case 5
                RetField = "F2015"
            Case 6
                RetField = "LPE"
            Case 7
                RetField = "YPE"
            Case Else
                RetField = String.Empty
        End Select
    End Function

    ''' <summary>
    ''' Signatures for the SearchStarted and RecordSelected events declared at the top of the class.
    ''' </summary>
    Public Delegate Sub SearchStartedHandler()
    Public Delegate Sub RecordSelectedHandler(ByVal recordName As String)

End Class
