Imports System.IO

''' <summary>
''' The analysis window (frmMain) as frmMDI opens it, with its groups, grids, panels, dialogs and
''' caption buttons, and the dialogs and panel it uses (frmDisplayCol, frmIndList, ChartDashboard).
''' </summary>
Public Class AnalysisTests

    ' frmMain's Load stops at its first hidden string (the list queries, the grid font size, the
    ' rate lookup: all empty) and leaves the window half set up, so the jobs are driven on the
    ' window with its Load event held back, opened as frmMDI.FrmShow opens it. Its Shown stops at
    ' the chart query, hidden as well.
    Public Class AnalysisWithoutLoad
        Inherits frmMain
        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        End Sub
    End Class

    Private Shared Function OpenAnalysis() As frmMain
        Syreren.My.MyProject.Forms.frmMDI.Show()
        Dim f As New AnalysisWithoutLoad()
        f.MdiParent = Syreren.My.MyProject.Forms.frmMDI
        Dim e = Record(Sub() f.Show())
        Assert.Equal("Empty SQL statement", e.Message)
        Application.DoEvents()
        Return f
    End Function

    Private Shared Sub NewGroup(ByVal f As frmMain, ByVal name As String)
        f.favButton.PerformClick()
        WithDialog(Of Form)(Sub(d)
                                If d.GetType().Name.Contains("MessageBox") OrElse TypeOf d Is frmMain OrElse TypeOf d Is frmMDI Then Exit Sub
                                d.Controls.OfType(Of TextBox)().First().Text = name
                                d.AcceptButton.PerformClick()
                            End Sub, Sub() f.newButton.PerformClick())
    End Sub

    Private Shared Function Record(ByVal action As Action) As Exception
        Try
            action()
        Catch ex As Exception
            Return ex
        End Try
        Return Nothing
    End Function

    Private Shared Function Groups() As String
        Dim rows As New List(Of String)
        Using r = Database.dy("SELECT [Group], GroupSet FROM tblGroups ORDER BY [Group]")
            While r.Read()
                rows.Add(r(0) & "=" & r(1))
            End While
        End Using
        Return String.Join(";", rows)
    End Function

    Private Shared Sub CloseAll()
        For Each f In Application.OpenForms.OfType(Of frmMain)().ToList()
            f.Close()
        Next
    End Sub

    <Fact>
    Public Sub NewGroupIsStoredUnderACleanName()
        Fresh("tblGroups", "INSERT INTO tblGroups ([Group], GroupSet) VALUES ('Banks', 'XYZ|ABC')")
        Dim f = OpenAnalysis()
        Assert.True(f.IsMdiChild)
        ' The groups tree reloads from the table; the separators it reads are hidden, so the
        ' reload fails, and says so.
        Assert.Single(Answering(DialogResult.OK, Sub() NewGroup(f, "Tech's")))
        NewGroup(f, "T")
        Assert.Equal("Banks=XYZ|ABC;Techs=", Groups())
        Dim seen = Answering(DialogResult.OK, Sub() NewGroup(f, ""))
        Assert.Contains(" is not a Name.", seen.Single())
        Assert.Equal("Banks=XYZ|ABC;Techs=", Groups())
        CloseAll()
    End Sub

    <Fact>
    Public Sub GroupsMergeIntoOneAndExport()
        Fresh("tblGroups", "INSERT INTO tblGroups ([Group], GroupSet) VALUES ('Banks', 'ABC|XYZ')",
              "INSERT INTO tblGroups ([Group], GroupSet) VALUES ('Techs', 'DEF')")
        Dim f = OpenAnalysis()
        f.favButton.PerformClick()
        Answering(DialogResult.OK, Sub() f.syncButton.PerformClick())
        Assert.Equal("=ABC|XYZ|DEF", Groups())
        Dim seen = Answering(DialogResult.OK, Sub() f.portButton.PerformClick())
        Assert.Equal("[GroupSet]ABC|XYZ|DEF;[End]", File.ReadAllText(Database.DataFolder & Database.ExportName & ".txt"))
        Assert.Single(seen)
        Assert.True(f.portButton.Enabled)
        ' A stock name with a quote merges as it is; a list with no separator in its first 254
        ' characters stops the merge and leaves the groups as they were.
        Fresh("tblGroups", "INSERT INTO tblGroups ([Group], GroupSet) VALUES ('Oils', 'O''NEIL|ABC')")
        ' The one message is the tree's reload, which fails at its hidden separators.
        Assert.Single(Answering(DialogResult.OK, Sub() f.syncButton.PerformClick()))
        Assert.Equal("=O'NEIL|ABC", Groups())
        Fresh("tblGroups", "INSERT INTO tblGroups ([Group], GroupSet) VALUES ('Long', '" & New String("A"c, 300) & "')")
        Assert.Single(Answering(DialogResult.OK, Sub() f.syncButton.PerformClick()))
        Assert.Equal("Long=" & New String("A"c, 300), Groups())
        ' Exporting no groups fails and gives the button back.
        Fresh("tblGroups")
        Assert.Single(Answering(DialogResult.OK, Sub() f.portButton.PerformClick()))
        Assert.True(f.portButton.Enabled)
        CloseAll()
    End Sub

    <Fact>
    Public Sub FiltersHoldOnAnEmptyGridAndWritePricesWithAPoint()
        Dim f = OpenAnalysis()
        ' Text that makes no filter on an empty grid falls back to the whole view.
        f.FourthInputBox.Text = "x"
        Assert.True(CBool(Field(f, "_isGridReady")))
        f.txtPrice1.Text = "10000"
        f.txtPrice2.Text = "30000.5"
        UnderCulture("de-DE", Sub() f.MakeFilter())
        ' The price range is the only clause; its separator is hidden, so the five characters cut
        ' for it come off the first price.
        Assert.Equal("0 30000.5", Field(f, "_filterFrom"))
        CloseAll()
    End Sub

    <Fact>
    Public Sub OpenTradeGridListsOpenRowsOfThePeriod()
        Dim d1 = Format(Today.AddDays(-5), "yyyy-MM-dd 00:00:00"), d2 = Format(Today.AddDays(-3), "yyyy-MM-dd 00:00:00")
        Fresh("Analysis",
              "INSERT INTO Analysis (pairString, type, eventDate, profit, openVal, TotalCount) VALUES ('ABC', 'OPEN', '" & d2 & "', 5, 10, 1)",
              "INSERT INTO Analysis (pairString, type, eventDate, profit, openVal, TotalCount) VALUES ('XYZ', 'OPEN', '" & d1 & "', 7, 12, 1)",
              "INSERT INTO Analysis (pairString, type, eventDate, profit, openVal, TotalCount) VALUES ('XYZ', 'CLOSE', '" & d1 & "', 9, 12, 1)",
              "INSERT INTO Analysis (pairString, type, eventDate, profit, openVal, TotalCount) VALUES ('OLD', 'OPEN', '2000-01-01 00:00:00', 1, 1, 1)")
        Dim f = OpenAnalysis()
        ' The period (one month) is taken when the list reloads; the list's own query is hidden.
        Dim seen = Answering(DialogResult.OK, Sub() f.FifthSelectorBox.SelectedIndex = 0)
        Assert.Single(seen)
        f.c6Button.PerformClick()
        Assert.Empty(f.SecondaryGrid.Rows)
        f.c3Button.PerformClick()
        Assert.True(f.SecondaryGrid.Visible)
        Assert.False(f.chrtFin.Visible)
        Assert.Equal("Weighted SL", f.SecondaryGrid.Columns("profit").HeaderText)
        Assert.Equal({"XYZ", "ABC"}, f.SecondaryGrid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("pairString").Value)).ToArray())
        CloseAll()
    End Sub

    <Fact>
    Public Sub LotSizeIsCutToTheMultipleOfThePair()
        Fresh("Config", "INSERT INTO Config (pair, periodNum) VALUES ('', 5)")
        Dim f = OpenAnalysis()
        f.ThirdInputBox.Text = "1000"
        f.SecondInputBox.Text = "30"
        Assert.Equal("30 lot(s)" & vbNewLine & vbCrLf & "Risk: 900 USD" & vbCrLf & "Leverage: 0 USD" & vbCrLf & "Balance: 100 USD", f.FirstInputBox.Text)
        f.SecondInputBox.Text = "0"
        Assert.Equal("", f.FirstInputBox.Text)
        CloseAll()
    End Sub

    <Fact>
    Public Sub ColumnOrderComesFromTheColumnsDialog()
        Dim f = OpenAnalysis()
        Assert.Empty(f.printGrid.Columns)
        Database.SaveSetting("ShowColumns", String.Empty)
        WithDialog(Of frmDisplayCol)(Sub(d)
                                         Assert.Equal(39, d.Lst.CheckedItems.Count)
                                         Answering(DialogResult.OK, Sub() d.btnDefault.PerformClick())
                                         d.Lst.SelectedIndex = 6
                                         d.btnUp.PerformClick()
                                         d.Lst.SetItemChecked(8, False)
                                         Answering(DialogResult.OK, Sub() d.btnSave.PerformClick())
                                         d.Close()
                                     End Sub, Sub() f.colSeqMenuItem.PerformClick())
        Assert.StartsWith("0,1,2,3,4,6,5,7,-8,9,", Database.ReadSetting("ShowColumns", ""))
        ' The grid's columns are reordered through DisplayIndex, which Mono keeps without moving
        ' them, and hidden by a hidden marker; the print grid's columns are rebuilt in that order.
        Assert.Equal(39, f.printGrid.Columns.Count)
        Answering(DialogResult.OK, Sub() Call New frmDisplayCol().btnDefault.PerformClick())
        CloseAll()
    End Sub

    <Fact>
    Public Sub ZoomButtonsSetTheChartsMouseUntilAnOptionIsPicked()
        Dim f = OpenAnalysis()
        f.cmbDraw.SelectedIndex = 2
        f.c29Button.PerformClick()
        Assert.Equal(ChartDirector.WinChartMouseUsage.ZoomIn, f.chrtFin.MouseUsage)
        Assert.Equal(0, f.cmbDraw.SelectedIndex)
        Assert.Equal(Color.LightSalmon, f.c29Button.BackColor)
        f.optionButton.PerformClick()
        Assert.Equal(ChartDirector.WinChartMouseUsage.ZoomOut, f.chrtFin.MouseUsage)
        Assert.Equal(Color.Honeydew, f.c29Button.BackColor)
        f.c24Button.PerformClick()
        Assert.Equal(ChartDirector.WinChartMouseUsage.Default, f.chrtFin.MouseUsage)
        Assert.Equal(3, f.cmbDraw.SelectedIndex)
        Assert.Equal(Color.LightSteelBlue, f.c24Button.BackColor)
        CloseAll()
    End Sub

    <Fact>
    Public Sub GridFontsFollowTheFontMenu()
        Dim f = OpenAnalysis()
        f.smallMenuItem.PerformClick()
        Assert.Equal(7.0F, f.MainResultsGrid.DefaultCellStyle.Font.Size)
        Assert.Equal(7.0F, f.MainResultsGrid.ColumnHeadersDefaultCellStyle.Font.Size)
        f.fontDefaultMenuItem.PerformClick()
        Assert.Equal(8.0F, f.MainResultsGrid.DefaultCellStyle.Font.Size)
        CloseAll()
    End Sub

    <Fact>
    Public Sub IndicatorPickerFillsTheIndicatorBox()
        Dim f = OpenAnalysis()
        WithDialog(Of frmIndList)(Sub(d)
                                      d.IndList.SelectedIndex = 4
                                      d.SelectButton.PerformClick()
                                  End Sub, Sub() f.btnBrw3.PerformClick())
        Assert.Equal("<PAR></PAR>", f.txtInd3.Text)
        WithDialog(Of frmIndList)(Sub(d) d.ExitButton.PerformClick(), Sub() f.btnBrw3.PerformClick())
        Assert.Equal("<PAR></PAR>", f.txtInd3.Text)
        CloseAll()
    End Sub

    <Fact>
    Public Sub ClosingSavesTheCaptionButtonsCaptions()
        Dim f = OpenAnalysis()
        Database.ButtonCaptions(1) = "Second"
        f.Close()
        Assert.Equal(";Second;;;;", Database.ReadSetting("Captions", ""))
        Database.ButtonCaptions(1) = Nothing
    End Sub

    <Fact>
    Public Sub SetupsListTheBestFirstAndFilter()
        Fresh("Setups", "INSERT INTO Setups (Instrument, TimeFrame, SetupID, ScrollIndex, [%]) VALUES ('ABC', '', 'Symbol one', 1, 10)",
              "INSERT INTO Setups (Instrument, TimeFrame, SetupID, ScrollIndex, [%]) VALUES ('XYZ', '', 'ROI two', 2, 30)",
              "INSERT INTO Setups (Instrument, TimeFrame, SetupID, ScrollIndex, [%]) VALUES ('DEF', 'D1', 'Symbol three', 3, 50)")
        Dim f = OpenAnalysis()
        CallLink(f.FirstLinkLabel)
        Assert.Equal({"XYZ |  ROI two", "ABC |  Symbol one"}, f.newsGrid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("SetupID").Value)).ToArray())
        CallLink(f.lnkQuart)
        Assert.Equal({"ABC |  Symbol one"}, f.newsGrid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("SetupID").Value)).ToArray())
        CloseAll()
    End Sub

    Private Shared Sub CallLink(ByVal link As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    <Fact>
    Public Sub EpsHistoryChartsTheScripsContracts()
        Fresh("ForCharts")
        For i = 0 To 9
            Database.crl("INSERT INTO ForCharts (ID, StockCode, Contract, EPS, Share, [Bidāyat al-fitra al-māliyya]) VALUES (" & i & ", 'ABC', '" & If(i < 5, "2025-03-31", "2026-03-31") & " 00:00:00', " & i & ", " & 10 * i & ", 'FY')")
        Next
        Dim host As New Form()
        Dim p As New ChartDashboard()
        host.Controls.Add(p)
        host.Show()
        p.LoadCharts("ABC")
        Assert.Equal("ABC", p.CustomerLabel.Text)
        Assert.Equal(2, p.ShareGrid.Rows.Count)
        Assert.Equal(5D, CDec(p.ShareGrid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CDate(r.Cells("ShareDateColumn").Value).Year = 2026).Cells("ShareColumnD").Value))
        Assert.Equal(10, p.LpeGrid.Rows.Count)
        Assert.Equal(2026, CDate(p.LpeGrid.Rows(0).Cells("LpeDateColumn").Value).Year)
        host.Close()
    End Sub

    ' The chart's data arrays and computing steps are private members of frmMain; the chart
    ' queries that fill them are hidden, so the tests hand them their data by name.
    Private Const Members = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    Private Shared Function Field(ByVal f As frmMain, ByVal name As String) As Object
        Return GetType(frmMain).GetField(name, Members).GetValue(f)
    End Function

    Private Shared Sub SetField(ByVal f As frmMain, ByVal name As String, ByVal value As Object)
        GetType(frmMain).GetField(name, Members).SetValue(f, value)
    End Sub

    Private Shared Function Run(ByVal f As frmMain, ByVal name As String, ParamArray args() As Object) As Object
        Return GetType(frmMain).GetMethod(name, Members).Invoke(f, args)
    End Function

    ' One row a day: high, low, open, close and volume, the chart query's column order.
    Private Shared Sub SetBars(ByVal f As frmMain, ByVal dates() As Date, ByVal rows(,) As Double)
        SetField(f, "_dates", dates)
        For c = 0 To 4
            Dim col(dates.Length - 1) As Double
            For r = 0 To dates.Length - 1
                col(r) = rows(r, c)
            Next
            SetField(f, {"_highValues", "_highPrices", "_closeValues", "_closePrices", "_volumes"}(c), col)
        Next
    End Sub

    <Fact>
    Public Sub WeeklyBarsGatherTheDailyRows()
        Dim f = OpenAnalysis()
        ' Monday 1 to Wednesday 10 January 2024: three days, then a week, then three days.
        SetBars(f, {#1/1/2024#, #1/2/2024#, #1/3/2024#, #1/8/2024#, #1/9/2024#, #1/10/2024#},
                {{12, 9, 10, 11, 100}, {14, 10, 11, 13, 200}, {13, 8, 13, 9, 300},
                 {20, 15, 16, 19, 10}, {21, 17, 19, 18, 20}, {19, 16, 18, 17, 30}})
        Run(f, "convertDailyToWeeklyData")
        Assert.Equal({#1/1/2024#, #1/8/2024#}, Field(f, "_dates"))
        Assert.Equal({14.0, 21}, Field(f, "_highValues"))
        Assert.Equal({8.0, 15}, Field(f, "_highPrices"))
        Assert.Equal({10.0, 16}, Field(f, "_closeValues"))
        Assert.Equal({9.0, 17}, Field(f, "_closePrices"))
        Assert.Equal({600.0, 60}, Field(f, "_volumes"))
        CloseAll()
    End Sub

    <Fact>
    Public Sub SmoothedCandlesAreHeikinAshiBars()
        Fresh("BSE_SENSEX", "INSERT INTO BSE_SENSEX VALUES ('2024-01-01 00:00:00', 12, 8, 9, 11, 100, 'ABC')",
              "INSERT INTO BSE_SENSEX VALUES ('2024-01-02 00:00:00', 14, 10, 11, 13, 200, 'ABC')",
              "INSERT INTO BSE_SENSEX VALUES ('2024-01-03 00:00:00', 12.5, 11.5, 12, 12, 300, 'ABC')")
        Dim f = OpenAnalysis()
        ' The chart query around the scrip's name is hidden (empty), so the name is the whole query.
        SetField(f, "ReportName", "SELECT * FROM BSE_SENSEX ORDER BY Dates")
        ' The chart types that Load lists (hidden); the third is the smoothed candles.
        f.EighthSelectorBox.Items.AddRange({"", "", "", "", "", "", ""})
        f.EighthSelectorBox.SelectedIndex = 2
        Assert.True(CBool(Field(f, "_isAscending")))
        ' Close (H+L+O+C)/4; open the mean of the previous bar's open and close, (O+C)/2 at first;
        ' high and low widened to take them in.
        Assert.Equal({10.0, 10, 11}, Field(f, "_closeValues"))
        Assert.Equal({10.0, 12, 12}, Field(f, "_closePrices"))
        Assert.Equal({12.0, 14, 12.5}, Field(f, "_highValues"))
        Assert.Equal({8.0, 10, 11}, Field(f, "_highPrices"))
        CloseAll()
    End Sub

    ' A candle chart of the bars given, set up as getDailyData sets it up once the rows are in.
    Private Shared Function Charted(ByVal rows(,) As Double) As frmMain
        Dim f = OpenAnalysis()
        SetField(f, "_suppressEvents", True)
        f.EighthSelectorBox.Items.AddRange({"", "", "", "", "", "", ""})
        f.EighthSelectorBox.SelectedIndex = 1
        SetField(f, "_chartWidth", 600)
        SetField(f, "_chartHeight", 400)
        SetBars(f, Enumerable.Range(0, rows.GetLength(0)).Select(Function(i) #1/1/2024#.AddDays(i)).ToArray(), rows)
        Run(f, "ResetViewPort")
        Return f
    End Function

    <Fact>
    Public Sub VisibleBarsSetThePriceRange()
        Dim f = Charted({{104, 100, 101, 103, 5}, {106, 101, 103, 105, 6}, {150, 99, 140, 145, 7}})
        ' The view on the first two of the three bars.
        f.chrtFin.ViewPortWidth = 0.5
        Run(f, "RenderChart", -1)
        Assert.Equal({106.0, 100, 105, 103}, {"_bandLower", "_bandUpper", "_avgValue", "_minClose"}.Select(Function(n) CDbl(Field(f, n))))
        Dim lo = CDbl(Field(f, "_maxPrice")), hi = CDbl(Field(f, "_maxValue"))
        Assert.InRange(lo, 90, 100)
        Assert.InRange(hi, 106, 110)
        Assert.Equal(Field(f, "_mainChartHeight"), Run(f, "ValueToRowIndex", lo))
        CloseAll()
    End Sub

    <Fact>
    Public Sub ACommentedDayOfTheShownChartGetsAMarker()
        Database.crl("CREATE TEMP TABLE IF NOT EXISTS Notes (date_time DATETIME, comments TEXT)")
        Fresh("Notes", "INSERT INTO Notes VALUES ('2024-01-02 00:00:00', 'Results')")
        Dim f = Charted({{104, 100, 101, 103, 5}, {106, 101, 103, 105, 6}})
        Run(f, "RenderChart", -1)
        SetField(f, "ReportName", "Notes")
        f.GetShowDetailsCheckBox.Checked = True
        Assert.Single(CType(Field(f, "_markerNames"), List(Of String)))
        ' The timer after the mouse leaves a marker draws the markers again in place of the old ones.
        Run(f, "OnMarkerLabelsHidden", f, EventArgs.Empty)
        Assert.Single(CType(Field(f, "_markerNames"), List(Of String)))
        Assert.Single(f.chrtFin.Controls.Find("lblCColor", False))
        CloseAll()
    End Sub

    <Fact>
    Public Sub FundamentalsThatCannotBeReadShowNoFiguresOfTheLastScrip()
        Dim f = OpenAnalysis()
        ' The last scrip's figures; this one's query is hidden, so reading its figures fails.
        Dim last As New DataTable()
        last.Columns.Add("Figure")
        last.Rows.Add("12")
        f.DGVFin.DataSource = last
        f.DGVInt.DataSource = last.Copy()
        Assert.Single(Answering(DialogResult.OK, Sub() f.FillFinData()))
        Assert.Empty(f.DGVFin.Rows)
        Assert.Empty(f.DGVInt.Rows)
        CloseAll()
    End Sub

    <Fact>
    Public Sub PrintWithNoChartShownSavesNothing()
        Dim f = OpenAnalysis()
        Assert.Null(f.chrtFin.Image)
        f.btnPrint.PerformClick()
        CloseAll()
    End Sub

    ' A press, a drag or a release of the left button on the chart's drawing layer.
    Private Shared Sub Mouse(ByVal f As frmMain, ByVal what As String, ByVal x As Integer, ByVal y As Integer)
        GetType(Control).GetMethod("OnMouse" & what, Members).Invoke(f.ShapeHolder, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    <Fact>
    Public Sub FibonacciFanCrossesTheDraggedSpanAtItsLevels()
        Dim f = Charted({{104, 100, 101, 103, 5}, {106, 101, 103, 105, 6}})
        f.cmbDraw.SelectedIndex = 4
        Mouse(f, "Down", 100, 300)
        Mouse(f, "Move", 400, 100)
        Dim line As String = Field(f, "_baseLine").Name
        ' From the left point (100, 300) through the right point's X at 38.2%, 50% and 61.8% of the
        ' 200-pixel rise, measured back from the right point (Y 100): 176.4, 200, 223.6.
        For Each level In {"_END=176.4", "_L=200", "_R=223.6"}
            Dim l = CType(f.ShapeHolder.Shapes(f.ShapeHolder.Shapes.IndexOfKey(line & level.Split("="c)(0))), Microsoft.VisualBasic.PowerPacks.LineShape)
            Assert.Equal(New Point(100, 300), l.StartPoint)
            Dim yAt400 = l.StartPoint.Y + (l.EndPoint.Y - l.StartPoint.Y) * 300 / (l.EndPoint.X - l.StartPoint.X)
            Assert.InRange(yAt400, Val(level.Split("="c)(1)) - 1, Val(level.Split("="c)(1)) + 1)
        Next
        CloseAll()
    End Sub

    <Fact>
    Public Sub ADrawnLineIsPickedAgainAndDeletedWithItsRecord()
        Dim f = Charted({{104, 100, 101, 103, 5}, {106, 101, 103, 105, 6}})
        f.cmbDraw.SelectedIndex = 4
        Mouse(f, "Down", 100, 300)
        Mouse(f, "Move", 400, 100)
        ' The release saves the line with a hidden statement, which fails; the row stands in for it.
        Record(Sub() Mouse(f, "Up", 400, 100))
        Dim line As String = Field(f, "_baseLine").Name
        Fresh("trend_lines", "INSERT INTO trend_lines (name) VALUES ('" & line & "')", "INSERT INTO trend_lines (name) VALUES ('other')")
        f.cmbDraw.SelectedIndex = 0
        ' Hovering fails at the tooltip label, whose name is hidden; the press then picks the line.
        Record(Sub() Mouse(f, "Move", 250, 200))
        Mouse(f, "Down", 250, 200)
        Dim handle = CType(Field(f, "_startDot"), Microsoft.VisualBasic.PowerPacks.OvalShape)
        Assert.True(handle.Visible)
        Assert.Equal(New Point(98, 298), handle.Location)
        GetType(Control).GetMethod("OnKeyDown", Members).Invoke(f.ShapeHolder, {New KeyEventArgs(Keys.Delete)})
        Assert.Equal("other", Database.FtchRcd("name", "trend_lines", ""))
        Assert.Equal(1L, Database.FtchRcd("count(*)", "trend_lines", ""))
        Assert.False({"", "_END", "_L", "_R"}.Any(Function(k) f.ShapeHolder.Shapes.ContainsKey(line & k)))
        CloseAll()
    End Sub

End Class
