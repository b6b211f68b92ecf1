' Implements a panel that runs a user-chosen script file through ChartEngine.Translator and lists
' the resulting signals in a grid. LoadSettings must run before any scan: it fills the title watch
' list, restores the script path and day count, and defines the result columns. SaveSettings
' stores the path and day count back in the same comma-joined form. A scan exports the engine's
' output to a temporary CSV, keeps only rows whose title is watched, and binds them to ResultGrid.
' The grid handlers color BUY/SELL cells and pass the entered row's value on through
' ValueSelected.
Imports System.IO

Public NotInheritable Class ScanPanel

#Region " Members "

    ''' <summary>
    ''' Only the keys are used, for exact, case-sensitive title lookups during import; the values
    ''' are always 0.
    ''' </summary>
    Private watchTitles As New Dictionary(Of String, Integer)

    ''' <summary>
    ''' Columns are added in LoadSettings and rows are filled per scan; the same instance is rebound
    ''' to ResultGrid each time.
    ''' </summary>
    Private resultTable As New DataTable

    ''' <summary>
    ''' Ends with a separator so "__rslt.csv" can be appended directly.
    ''' </summary>
    Private tempFolder As String = My.Computer.FileSystem.SpecialDirectories.Temp + IO.Path.DirectorySeparatorChar

    ''' <summary>
    ''' Updated on every CellEnter; it is empty when the entered row has no readable value.
    ''' </summary>
    Public SelectedValue As String = String.Empty

    Public Event ScanStarting As ScanStartingHandler

    Public Event ValueSelected As ValueSelectedHandler

    Public Delegate Sub ScanStartingHandler()

    Public Delegate Sub ValueSelectedHandler(ByVal p As String)

#End Region

#Region " Methods "

    Public Sub LoadSettings()

        '''''''''''''''''
        'Check Folder or List of Collumn
        watchTitles.Clear()
        ' Titles come from the "list" table plus one fixed entry; Dictionary.Add raises an
        ' exception if a key repeats.
        Reader = dy("select * from list")
        Do While Reader.Read()
            watchTitles.Add(Reader("Title"), 0)
        Loop
        watchTitles.Add("KLOSE.MT", 0)
        Reader.Close()
        '''''''''''''''''

        '''''''''''''''''
        'Get Latest Folder Loaded, if it's the first time or not found Pass "Latest Loaded Folder" Item in Setting Table
        Dim settingParts() As String
        Try
            ' The stored value is "path,days", e.g. "x.afl,30" gives path "x.afl" and day count
            ' 30.
            settingParts = ReadSetting("afFolder", "lastDashLayout").Split(",")
            AflTextBox.Text = settingParts(0)
            ' Val takes the leading number, so "30d" gives 30 and non-numeric text gives 0.
            DayTextBox.Text = Val(settingParts(1))
        Catch ex As Exception
            ' Used when reading or splitting fails: the parts become "lastDashLayout" and "", so
            ' the day box gets Val("") = 0.
            settingParts = "lastDashLayout,".Split(",")
            AflTextBox.Text = settingParts(0)
            DayTextBox.Text = Val(settingParts(1))
        End Try
        '''''''''''''''''

        '''''''''''''''''
        'Define DataTable
        resultTable.Columns.Add(New DataColumn("Title", System.Type.GetType("System.String")))
        resultTable.Columns.Add(New DataColumn("BS", System.Type.GetType("System.String")))
        ' Typed columns make DataRow convert the CSV strings assigned during import; text that
        ' cannot convert raises an exception.
        resultTable.Columns.Add(New DataColumn("DataTime", System.Type.GetType("System.DateTime")))
        resultTable.Columns.Add(New DataColumn("Price", System.Type.GetType("System.Double")))
        '''''''''''''''''

    End Sub

    Public Sub SaveSettings()

        ' Written in the same comma-joined order that LoadSettings splits.
        SaveSetting("afFolder", AflTextBox.Text + "," + DayTextBox.Text)

    End Sub

#End Region

#Region " Events "

    Private Sub ResultGrid_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ResultGrid.CellEnter

        Try
            ' Any failure reading the "clmnCNam" cell falls back to an empty string; ValueSelected
            ' is raised in both cases.
            SelectedValue = ResultGrid.Item("clmnCNam", e.RowIndex).Value
        Catch ex As Exception
            SelectedValue = String.Empty
        End Try
        RaiseEvent ValueSelected(SelectedValue)

    End Sub

    Private Sub ResultGrid_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles ResultGrid.CellFormatting

        ' Only the clBS column is styled; cells other than BUY or SELL keep their default back
        ' color but still get blue text.
        If (ResultGrid.Columns(e.ColumnIndex).Name = "clBS") Then

            ''Set the Green BUY or Red SELL Color
            If ResultGrid.Item("clBS", e.RowIndex).Value = "BUY" Then
                e.CellStyle.BackColor = Color.FromArgb(192, 255, 192)
                e.CellStyle.SelectionBackColor = Color.FromArgb(230, 255, 230)

            ElseIf ResultGrid.Item("clBS", e.RowIndex).Value = "SELL" Then
                e.CellStyle.BackColor = Color.FromArgb(255, 192, 192)
                e.CellStyle.SelectionBackColor = Color.FromArgb(255, 230, 230)
            End If

            ''Set the Text Fore Color 
            e.CellStyle.ForeColor = Color.Blue
            e.CellStyle.SelectionForeColor = Color.Blue

        End If

    End Sub

    Private Sub DayTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DayTextBox.KeyPress

        ' Keystrokes in the day box are filtered by NumbersOnly.
        NumbersOnly(e)

    End Sub

    Private Sub AflButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AflButton.Click

        FileDialog.Filter = "Aformula files (*.afl)|*.afl"
        ' The dialog opens on the current path; Cancel clears it, so a scan stops at its
        ' File.Exists check until a file is chosen again.
        FileDialog.FileName = AflTextBox.Text
        Dim dr As DialogResult = FileDialog.ShowDialog()

        'if cancel
        If dr = Windows.Forms.DialogResult.Cancel Then
            AflTextBox.Text = String.Empty : Exit Sub
        End If

        If FileDialog.FileName.Length > 1 Then

            'Open File and read the script text
            CommandText = File.ReadAllText(FileDialog.FileName)
            CommandText = CommandText.Replace(vbLf, String.Empty)
            CommandText = CommandText.Replace(vbLf, String.Empty)
            ' Line feeds are removed and the text is lowercased, so "Filter" or "FILTER" anywhere
            ' in the script counts as a match.
            CommandText = CommandText.ToLower

            'if strict AFL scripts (has Filter)
            If CommandText.IndexOf("filter") >= 0 Then

                AflTextBox.Text = FileDialog.FileName

            Else

                MsgBox("The selected script not a strict AFL Scripts, Please select correct Aformula scripts", MsgBoxStyle.Information)
                AflTextBox.Text = String.Empty

            End If

            'if filename cancel or nothing
        Else
            AflTextBox.Text = String.Empty
        End If

    End Sub

    Private Sub ScanButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanButton.Click

        ' Raised before any checks, so listeners are notified even when the scan then exits early.
        RaiseEvent ScanStarting()

        '''''''''''''''''
        'Clean UP & Clear Data
        Me.Cursor = Cursors.WaitCursor
        Try
            resultTable.Rows.Clear()
            ' Clearing old rows and deleting the previous CSV prevents stale output from being
            ' imported; errors here are ignored.
            File.Delete(tempFolder + "__rslt.csv")
        Catch ex As Exception

        End Try
        '''''''''''''''''

        '''''''''''''''''
        'File Existed
        If Not File.Exists(AflTextBox.Text) Then
            Me.Cursor = Cursors.Default
            MsgBox("Please select correct Aformula Folder", MsgBoxStyle.Information)
            Exit Sub
        End If
        '''''''''''''''''

        ''''''''''''''''''
        'Run
        If crrConDialog(False, False) = 9 Then Me.Cursor = Cursors.Default : Exit Sub

        ''''''''''''''''''
        ''Run AFL via AB

        Dim AB As Object = ChartEngine.Translator
        ' AB is late-bound, so these members are resolved at run time; the day length comes from
        ' the day box through Val.
        AB.FullName(AflTextBox.Text)
        AB.Reset()
        AB.pStartDate = 0
        AB.pTimeFrame = 2
        AB.pDataDayLen = Val(DayTextBox.Text)
        ChartEngine.pOnlySaveWarning = False
        AB.Run()
        AB.ExportTo(tempFolder + "__rslt.csv")

        '''''''''''''''''
        'Import to ResultGrid

        Timeout(tempFolder + "__rslt.csv", 500, 100)

        ' Import runs only if the export produced the file; otherwise the grid is bound with an
        ' empty table.
        If File.Exists(tempFolder + "__rslt.csv") Then

            Dim csvText As String = File.ReadAllText(tempFolder + "__rslt.csv")
            ' Empty lines are dropped, and the loop starts at 1 to skip the header row.
            Dim csvLines As String() = csvText.Split(LineSeparators, StringSplitOptions.RemoveEmptyEntries)
            For i As Integer = 1 To csvLines.Length - 1
                Dim fields As String() = csvLines(i).Split(",")
                If watchTitles.ContainsKey(fields(0)) Then
                    CurrentRow = resultTable.NewRow
                    ' Fields are title, signal, date/time and price; e.g. " Buy " becomes "BUY" to
                    ' match the coloring, while other signals stay lowercase.
                    fields(1) = fields(1).ToLower.Trim
                    If fields(1) = "buy" Then fields(1) = "BUY"
                    If fields(1) = "sell" Then fields(1) = "SELL"
                    CurrentRow("Title") = fields(0)
                    CurrentRow("BS") = fields(1)
                    CurrentRow("DataTime") = fields(2)
                    CurrentRow("Price") = fields(3)
                    resultTable.Rows.Add(CurrentRow)
                End If
            Next
        End If

        ResultGrid.DataSource = resultTable
        '''''''''''''''''

        '''''''''''''''''
        ' Clear trash AB from Memory
        Try
            Dim app0 As New ProcessHandles
            ' For every AddInProcess32 process, each entry whose text contains "Translator" has
            ' its key passed to KILLP; failures are ignored.
            Dim prcs0 As Process() = Process.GetProcessesByName("AddInProcess32")
            For Each prc0 As Process In prcs0
                Dim dict As IDictionary(Of IntPtr, String) = app0.GetAllScreens(prc0.Id)
                For Each kvp As KeyValuePair(Of IntPtr, String) In dict
                    If kvp.Value.IndexOf("Translator") >= 0 Then
                        app0.KILLP(kvp.Key.ToInt64)
                    End If
                Next
            Next
        Catch ex As Exception

        End Try
        '''''''''''''''''

        Me.Cursor = Cursors.Default

        ' Reports how many rows the grid shows after binding.
        StatusLabel.Text = "This Aformula load " + CStr(ResultGrid.RowCount) + " item(s)."

    End Sub

#End Region

End Class
