''' <summary>
''' Drives the scan window end to end: each test opens frmScans through OpenScans, selects a tab,
''' seeds tables with Fresh, presses that tab's search button and reads the result cells back
''' through Cells. Picks are traced in two ways: a ChartWindow is made the active MDI child of the
''' main window, and its FindComps records what the Sync box forwards; or a handler is attached to
''' the view's own selection event. While a click runs, timers answer any message boxes and close
''' print previews. Exceptions thrown inside the window's handlers are collected instead of ending
''' the test. Several tests also expect every search to switch Sync off.
''' </summary>
Public Class ScanTests

    ''' <summary>
    ''' A chart window as the active MDI child: it keeps the symbols that Sync hands it.
    ''' </summary>
    Public Class ChartWindow
        Inherits Form
        ''' <summary>
        ''' Symbols are kept in the order they arrive; the Month Gaps test compares the whole list,
        ''' so a single pick there must add exactly one entry.
        ''' </summary>
        Public Picked As New List(Of String)
        ''' <summary>
        ''' Only records the symbol and opens nothing, so tests can read the picks from Picked.
        ''' </summary>
        Public Sub FindComps(ByVal symbol As String)
            Picked.Add(symbol)
        End Sub
    End Class

    ''' <summary>
    ''' frmScans as frmMDI opens it. Its Load stops in the Money Scan tab, whose saved options and
    ''' column types are hidden strings; under Mono a Load exception with nobody listening disposes
    ''' the window, so this listens (and keeps what was thrown) while the window opens.
    ''' </summary>
    Private Function OpenScans(Optional ByVal loadErrors As List(Of Exception) = Nothing) As frmScans
        ' A list passed in by the caller is filled in place, so the test can see what Load threw;
        ' without one, the errors are gathered and then dropped.
        Dim errors As List(Of Exception) = If(loadErrors, New List(Of Exception))
        Dim keep As Threading.ThreadExceptionEventHandler = Sub(s, e) errors.Add(e.Exception)
        ' This handler is attached only while the window opens and is removed in Finally. The
        ' module-wide handler from ContinueOnErrors stays subscribed, so errors thrown during Load
        ' land in both lists.
        AddHandler Application.ThreadException, keep
        Try
            Return Opened(Of frmScans)()
        Finally
            RemoveHandler Application.ThreadException, keep
        End Try
    End Function

    Private Function ChartChild() As ChartWindow
        ' The program's default frmMDI instance is used, so the scan window finds this child as
        ' the active MDI child.
        Dim mdi As Form = Syreren.My.MyProject.Forms.frmMDI
        ' IsMdiContainer must be true before a child is given this form as MdiParent; otherwise
        ' assigning MdiParent throws.
        mdi.IsMdiContainer = True
        mdi.Show()
        Dim child As New ChartWindow With {.MdiParent = mdi}
        child.Show()
        ' Pumping messages lets the child's activation finish before the test goes on.
        Application.DoEvents()
        Return child
    End Function

    Private Shared Function Cells(ByVal grid As DataGridView, ByVal column As String) As List(Of String)
        ' The placeholder new row is skipped. Concatenating with String.Empty turns Nothing into
        ' "" and any other value into its text, so 200 compares as "200".
        Return grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(String.Empty & r.Cells(column).Value)).ToList()
    End Function

    <Fact>
    Public Sub ScanWindowOpensWithEveryTabAndPrintsTheCurrentGrid()
        Dim loadErrors As New List(Of Exception)
        Dim f = OpenScans(loadErrors)
        ' The window survives its Load exception because the handler above was listening.
        Assert.False(f.IsDisposed)
        Assert.Equal({"Price Scan", "Money Scan", "Month Gaps", "AFL Folio", "Week Gaps", "Top NAV Schemes", "NAV History", "Support and Resistance"}, f.ScanTabControl.TabPages.Cast(Of TabPage)().Select(Function(p) p.Text))
        ' The Money Scan's saved options list reads as one empty field (key, default and separator are hidden).
        Assert.IsType(Of InvalidCastException)(Assert.Single(loadErrors))
        ' Index 2 is Month Gaps in the caption order asserted above; Print is expected to send
        ' that tab's grid.
        f.ScanTabControl.SelectedIndex = 2
        Dim previews As New List(Of String)
        ' Answering only handles forms whose type name contains MessageBox, so this second timer
        ' notes each preview's DocumentName and closes it.
        Dim closer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler closer.Tick, Sub()
                                    For Each p In Application.OpenForms.OfType(Of PrintPreviewDialog)().ToList()
                                        previews.Add(p.Document.DocumentName) : p.Close()
                                    Next
                                End Sub
        closer.Start()
        ' Both timers close whatever modal window the click shows, which lets PerformClick return.
        Dim said = Answering(DialogResult.OK, Sub() f.PrintButton.PerformClick())
        closer.Stop()
        ' The grid reaches DataGridPrinter's preview; a machine without a printer says so instead.
        Assert.True(previews.Contains("OneClick Application") OrElse said.Any(Function(s) s.Contains("No printers are installed")), String.Join("|", said))
        f.Close()
    End Sub

    <Fact>
    Public Sub MonthGapsTotalsTheMonthPerAgentAndSyncsThePick()
        ' Dates are built from Today.Year, so the rows stay in January of last year, the month
        ' named in the header asserted below, whenever the test runs.
        Fresh("Sales,NetSales,Agents,Costvalue",
              "INSERT INTO Agents (ID, Name, Amount) VALUES ('A1', 'ALPHA', 100), ('A2', 'BETA', -500)",
              "INSERT INTO Costvalue (Code, Setting, Name1, Name2, Name3, Ratio1, Ratio2, Ratio3) VALUES ('C1', 1, '', '', 'x', 0.5, 2, 3)",
              "INSERT INTO Sales (LabelName, Code, [Date], Cost) VALUES ('A1', 'C1', #01/10/" & Today.Year - 1 & "#, -1), ('A1', 'C1', #12/20/" & Today.Year - 2 & "#, -1), " &
              "('A2', 'C1', #01/05/" & Today.Year - 1 & "#, -1), ('A1', 'C1', #02/01/" & Today.Year - 1 & "#, -1), ('A2', 'C1', #01/06/" & Today.Year - 1 & "#, 5)",
              "INSERT INTO NetSales (LabelName, Code, [Date], Cost) VALUES ('N', 'C1', #01/10/" & Today.Year - 2 & "#, 0)")
        Dim f = OpenScans()
        Dim chart = ChartChild()
        f.ScanTabControl.SelectedTab = f.MonthGapTab
        f.MonthGapView.ResetSelections()
        ' Sync is switched on before the search only to show that the search clears it; it is
        ' switched on again before the pick below.
        f.SyncCheckBox.Checked = True
        f.MonthGapView.FindButton.PerformClick()
        ' Starting a search clears Sync.
        Assert.False(f.SyncCheckBox.Checked)
        Dim grid = f.MonthGapView.ResultsGrid
        ' The ****Net line comes first, then the agents; names come from Agents, matched on the
        ' sales rows' LabelName (A1 to ALPHA).
        Assert.Equal({"****Net", "ALPHA", "BETA"}, Cells(grid, "Name"))
        Assert.Equal({"0", "200", "-500"}, Cells(grid, "clFP1"))
        ' Score averages the three sums: (200 + 100 + 400) / 3 for ALPHA.
        Assert.Equal(233.33, CDbl(grid("clFP4", 1).Value), 2)
        ' Column 1, the first after Name, is headed with the searched month.
        Assert.Equal("January of " & Today.Year - 1, grid.Columns(1).HeaderText)
        f.SyncCheckBox.Checked = True
        ' Making row 2 (BETA) current while Sync is on forwards that row's name to the chart
        ' child.
        grid.CurrentCell = grid("clFP1", 2)
        ' Only one entry is expected, because the search ran with Sync already cleared and
        ' forwarded nothing.
        Assert.Equal({"BETA"}, chart.Picked)
        chart.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub MonthGapsKeepsOnlyRowsPastTheGain()
        ' C1 and C2 differ only in Setting, and every cost is 0, so the category choice decides
        ' which codes are kept.
        Fresh("Sales,NetSales,Agents,Costvalue",
              "INSERT INTO Agents (ID, Name, Amount) VALUES ('A1', 'ALPHA', 100), ('A2', 'BETA', -500)",
              "INSERT INTO Costvalue (Code, Setting, Name1, Name2, Name3, Ratio1, Ratio2, Ratio3) VALUES ('C1', 2, '', '', '', 1, 1, 1), ('C2', 3, '', '', '', 1, 1, 1)",
              "INSERT INTO Sales (LabelName, Code, [Date], Cost) VALUES ('A1', 'C1', #03/10/" & Today.Year - 1 & "#, 0), ('A2', 'C1', #03/11/" & Today.Year - 1 & "#, 0), ('A1', 'C2', #03/12/" & Today.Year - 1 & "#, 0)")
        Dim f = OpenScans()
        f.ScanTabControl.SelectedTab = f.MonthGapTab
        f.MonthGapView.ResetSelections()
        ' Index 2 must select the month of the March sales rows, or the search would find nothing.
        f.MonthGapView.MonthCombo.SelectedIndex = 2
        ' "<>" adds no cost condition; the second setting keeps code C1 only.
        f.MonthGapView.CategoryCombo.SelectedIndex = 0
        f.MonthGapView.PriceCombo.SelectedIndex = 2
        f.MonthGapView.Comp1Combo.SelectedIndex = 2
        ' With a gain of +10, ALPHA's 100 passes the filter and BETA's row is left out.
        f.MonthGapView.Gain1Combo.Text = "+10"
        f.MonthGapView.FindButton.PerformClick()
        Assert.Equal({"ALPHA"}, Cells(f.MonthGapView.ResultsGrid, "Name"))
        Assert.Equal({"100"}, Cells(f.MonthGapView.ResultsGrid, "clFP1"))
        ' A gain typed with trailing text filters by its number.
        f.MonthGapView.Gain1Combo.Text = "10%"
        f.MonthGapView.FindButton.PerformClick()
        Assert.Equal({"ALPHA"}, Cells(f.MonthGapView.ResultsGrid, "Name"))
        f.Close()
    End Sub

    <Fact>
    Public Sub TopNavListsTheDayByTheCriterion()
        ' Five codes share one day and FFF sits a day earlier, so FFF never appears once the
        ' latest day is chosen.
        Fresh("webA",
              "INSERT INTO webA (code, mE, bot, [day], feb, mar, v, t) VALUES " &
              "('AAA', 'CM', #01/05/2026#, 1, 2, 300, 100, 0), ('BBB', 'MC', #01/05/2026#, 1, 2, 500, 100, 0), " &
              "('CC%', 'CD', #01/05/2026#, 1, 2, 400, 100, 0), ('DDD', 'MM', #01/05/2026#, 1, 2, 900, 100, 0), " &
              "('EEE', 'CM', #01/05/2026#, 1, 2, 50, 100, 0), ('FFF', 'CM', #01/04/2026#, 1, 2, 800, 100, 0)")
        Dim f = OpenScans()
        f.ScanTabControl.SelectedTab = f.TopTab
        ' ReloadDates refills cmbDate from the table; the text is formatted under the thread's
        ' current culture.
        f.TopView.ReloadDates()
        Assert.Equal("05-Jan-26", f.TopView.cmbDate.Text)
        f.TopView.btnFind.PerformClick()
        ' Rows are ordered by mar, highest first: BBB 500, then AAA 300. DDD, at 900, is absent
        ' under both criteria.
        Assert.Equal({"BBB", "AAA"}, Cells(f.TopView.DGA, "clmnCNam"))
        ' The trades criterion keeps codes with "%" and compares with t.
        f.TopView.cmbCrit.SelectedIndex = 1
        f.TopView.btnFind.PerformClick()
        ' The same order by mar: 500, 400, 300, 50.
        Assert.Equal({"BBB", "CC%", "AAA", "EEE"}, Cells(f.TopView.DGA, "clmnCNam"))
        Dim picked As New List(Of String)
        ' NameSelected carries the code of the row that becomes current; row 1 holds CC%.
        AddHandler f.TopView.NameSelected, Sub(n) picked.Add(n)
        f.TopView.DGA.CurrentCell = f.TopView.DGA(0, 1)
        Assert.Equal("CC%", picked.Last())
        ' Under an Indonesian culture the day reads 05-Mei-26, and the search still finds it.
        Fresh("webA", "INSERT INTO webA (code, mE, bot, [day], feb, mar, v, t) VALUES ('MMM', 'CM', #05/05/2026#, 1, 2, 300, 100, 0)")
        ' Both the date list and the search run under id-ID, so the text written into cmbDate is
        ' read back under the same culture. The original culture is restored before the assertion.
        UnderCulture("id-ID", Sub()
                                  f.TopView.ReloadDates()
                                  f.TopView.btnFind.PerformClick()
                              End Sub)
        Assert.Equal({"MMM"}, Cells(f.TopView.DGA, "clmnCNam"))
        f.Close()
    End Sub

    <Fact>
    Public Sub NavHistoryFindsRecordsWhoseLatestAmountRose()
        ' Each CNam has two rows except 303, whose F2011 is NULL; with these filters only the two
        ' 101 rows come back, with amounts 50 then 40.
        Fresh("ART",
              "INSERT INTO ART (CNam, DLTP, LPE, YPE, F2011, F2012, F2013, F2014, F2015, F15, Amount) VALUES " &
              "('202', 1, 2, 3, 1, 1, 1, 1, 1, 202, 10), ('202', 1, 2, 3, 1, 1, 1, 1, 1, 202, 30), " &
              "('101', 1, 2, 3, 1, 1, 1, 1, 1, 101, 50), ('101', 1, 2, 3, 1, 1, 1, 1, 1, 101, 40), ('303', 1, 2, 3, NULL, 1, 1, 1, 1, 303, 90)")
        Dim f = OpenScans()
        f.ScanTabControl.SelectedTab = f.HScanTab
        ' LoadColumns fills the filter combos, so it must run before any of their SelectedIndex
        ' values is set.
        f.HScanView.LoadColumns()
        f.HScanView.FilterCombo1.SelectedIndex = 1
        f.HScanView.CategoryCombo1.SelectedIndex = 0
        f.HScanView.FilterCombo2.SelectedIndex = 0
        f.HScanView.FilterCombo3.SelectedIndex = 0
        f.HScanView.FindButton.PerformClick()
        Assert.Equal({"101", "101"}, Cells(f.HScanView.ResultsGrid, "NameColumn"))
        Dim picked As New List(Of String)
        AddHandler f.HScanView.RecordSelected, Sub(n) picked.Add(n)
        ' Selecting column 1 still makes RecordSelected report the record's name, 101.
        f.HScanView.ResultsGrid.CurrentCell = f.HScanView.ResultsGrid(1, 1)
        Assert.Equal("101", picked.Last())
        ' The same field twice is refused.
        f.HScanView.FilterCombo2.SelectedIndex = 1
        Dim said = Answering(DialogResult.OK, Sub() f.HScanView.FindButton.PerformClick())
        Assert.Contains(said, Function(s) s.Contains("Selected Item cannot be same"))
        f.Close()
    End Sub

    <Fact>
    Public Sub AflFolioScansTheWatchListThroughAmiBroker()
        ' The quotes are read from the Temp folder under the program path; deleting the folder
        ' first keeps files from earlier runs out of the scan.
        Dim folder As String = Database.AppPath & "Temp"
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        IO.Directory.CreateDirectory(folder)
        Dim quotes As New List(Of String) From {"Ticker,Date,Open,High,Low,Close,Volume"}
        ' With a three-day average, the fourth close (12) rises above (10+10+12)/3 = 10.67 after
        ' sitting level at 10. The sixth close (9) falls below (12+13+9)/3 = 11.33 after the fifth
        ' close, 13, stood above 11.67. No later bar crosses.
        Dim closes As Double() = {10, 10, 10, 12, 13, 9, 8, 8}
        For i As Integer = 0 To closes.Length - 1
            Dim d As String = New Date(2026, 3, 2).AddDays(i).ToString("yyyy-MM-dd")
            quotes.Add("ACME," & d & ",1,1,1," & closes(i) & ",100")
            ' OTHER gets the same quotes but is not on the watch list, so its identical signals
            ' must be filtered out.
            quotes.Add("OTHER," & d & ",1,1,1," & closes(i) & ",100")
        Next
        IO.File.WriteAllLines(folder & IO.Path.DirectorySeparatorChar & "quotes.csv", quotes)
        Dim afl As String = IO.Path.Combine(IO.Path.GetTempPath(), "cross.afl")
        ' The formula signals a buy when the close crosses above its three-day average and a sell
        ' on the reverse cross; Filter keeps only the bars that carry either signal.
        IO.File.WriteAllText(afl, "// moving average cross" & vbLf & "Buy = Cross(C, MA(C, 3));" & vbLf & "Sell = Cross(MA(Close, 3), Close);" & vbLf & "Filter = Buy OR Sell;" & vbLf & "Plot(C, ""Close"", 1);")
        Fresh("list", "INSERT INTO list (Title) VALUES ('ACME')")
        ' The setting holds the formula path and the day window, separated by a comma;
        ' LoadSettings splits it and shows 6 in DayTextBox.
        Database.SaveSetting("afFolder", afl & ",6")
        Dim f = OpenScans()
        f.ScanTabControl.SelectedTab = f.AflTab
        f.AflView.LoadSettings()
        Assert.Equal("6", f.AflView.DayTextBox.Text)
        f.AflView.ScanButton.PerformClick()
        ' Only watch-listed titles, and only signals within the last six days of quotes.
        Assert.Equal({"ACME", "ACME"}, Cells(f.AflView.ResultGrid, "clmnCNam"))
        Assert.Equal({"BUY", "SELL"}, Cells(f.AflView.ResultGrid, "clBS"))
        ' The prices are the closes on the two crossing bars traced above.
        Assert.Equal({"12", "9"}, Cells(f.AflView.ResultGrid, "clPrc"))
        Dim picked As New List(Of String)
        AddHandler f.AflView.ValueSelected, Sub(n) picked.Add(n)
        f.AflView.ResultGrid.CurrentCell = f.AflView.ResultGrid(1, 1)
        Assert.Equal("ACME", picked.Last())
        f.Close()
    End Sub

    <Fact>
    Public Sub HiddenSqlTabsRunUpToTheirEmptySql()
        Dim f = OpenScans()
        ' Week Gaps: its query is only the four dates.
        f.ScanTabControl.SelectedTab = f.WeekTab
        f.WeekView.ResetSelection()
        f.SyncCheckBox.Checked = True
        ' The click's exception reaches Record.Exception rather than the thread-exception
        ' handlers, yet Sync is still expected to be cleared.
        Assert.NotNull(Record.Exception(Sub() f.WeekView.FindButton.PerformClick()))
        Assert.False(f.SyncCheckBox.Checked)
        ' Support and Resistance reports its failed query.
        f.ScanTabControl.SelectedTab = f.SupResTab
        f.SupResView.LoadSettings()
        Assert.Equal("All", f.SupResView.cmbSector.Text)
        f.SyncCheckBox.Checked = True
        ' Exactly one message box is shown: the report of the failed query.
        Dim said = Answering(DialogResult.OK, Sub() f.SupResView.btnFind.PerformClick())
        Assert.Single(said)
        Assert.False(f.SyncCheckBox.Checked)
        ' Money Scan: its query is only the filter.
        f.ScanTabControl.SelectedTab = f.MultiScanTab
        f.SyncCheckBox.Checked = True
        Assert.NotNull(Record.Exception(Sub() f.MScanView.Button1.PerformClick()))
        Assert.False(f.SyncCheckBox.Checked)
        f.Close()
    End Sub

    <Fact>
    Public Sub MoneyScanPickReachesTheChart()
        Dim f = OpenScans()
        Dim chart = ChartChild()
        f.ScanTabControl.SelectedTab = f.MultiScanTab
        f.SyncCheckBox.Checked = True
        ' One blank row gives a cell to click. DataGridView has no public way to raise CellClick,
        ' so OnCellClick is invoked through reflection.
        f.MScanView.DataGrid.Rows.Add()
        Dim raise = GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        raise.Invoke(f.MScanView.DataGrid, {New DataGridViewCellEventArgs(0, 0)})
        ' The symbol column's name is hidden, so the pick passes an empty symbol.
        Assert.Equal({""}, chart.Picked)
        chart.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub PriceScanPickReachesTheChart()
        Dim f = OpenScans()
        Dim chart = ChartChild()
        Dim rows As New DataTable
        rows.Columns.Add("Symbol")
        rows.Rows.Add("ACME") : rows.Rows.Add("OTHER")
        ' A plain DataTable with a Symbol column feeds the price scan grid; making row 1 current
        ' while Sync is on forwards OTHER.
        f.PScan1.GetDataGrid().DataSource = rows
        f.SyncCheckBox.Checked = True
        f.PScan1.GetDataGrid().CurrentCell = f.PScan1.GetDataGrid()(0, 1)
        Assert.Equal("OTHER", chart.Picked.Last())
        chart.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub TopMostAndFadeFollowTheirBoxes()
        Dim f = OpenScans()
        f.TopMostCheckBox.Checked = True
        Assert.True(f.TopMost)
        f.FadeCheckBox.Checked = True
        ' The cursor is placed just outside the window's bottom-right corner, and pumping messages
        ' for 700 ms lets the fade run until the opacity reads 0.3 to two decimals.
        Cursor.Position = New Point(f.Right + 5, f.Bottom + 5)
        Dim wait = Diagnostics.Stopwatch.StartNew()
        While wait.ElapsedMilliseconds < 700 : Application.DoEvents() : End While
        Assert.Equal(0.3, f.Opacity, 2)
        f.TopMostCheckBox.Checked = False
        Assert.False(f.TopMost)
        f.Close()
    End Sub

End Class
