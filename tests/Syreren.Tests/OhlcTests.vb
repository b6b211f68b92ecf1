''' <summary>
''' The OHLC analysis window (frmMChart), its four chart panels and the AFL chart control.
''' </summary>
Public Class OhlcTests

    ''' <summary>
    ''' MarketCode lists FIRST and ACME; ACME's table gets one row a day for each close, the first
    ''' one daysAgo days back, High/Low one above/below the close, volume 100.
    ''' </summary>
    Private Shared Sub ScripRows(ByVal daysAgo As Integer, ByVal ParamArray closes() As Double)
        ' MarketCode rows fill the scrip lists; the ACME table is made only if missing and then
        ' emptied, so rows never pile up between tests.
        Dim sql As New List(Of String) From {
            "INSERT INTO MarketCode (MarketCode) VALUES ('FIRST')", "INSERT INTO MarketCode (MarketCode) VALUES ('ACME')",
            "CREATE TABLE IF NOT EXISTS ACME (Dates DATETIME, High DOUBLE, Low DOUBLE, Open DOUBLE, [Close] DOUBLE, Volume DOUBLE, Scrip TEXT)",
            "DELETE FROM ACME"}
        For k As Integer = 0 To closes.Length - 1
            ' Row k is dated k − daysAgo days from today, so daysAgo 40 puts the first row 40 days
            ' back and each next one a day later; Open and Close both take the close through {3}.
            sql.Add(String.Format("INSERT INTO ACME VALUES ('{0:yyyy-MM-dd} 00:00:00', {1}, {2}, {3}, {3}, 100, 'ACME')", Today.AddDays(k - daysAgo), closes(k) + 1, closes(k) - 1, closes(k)))
        Next
        ' BSE_SENSEX is passed to Fresh with MarketCode; a test that needs benchmark rows inserts
        ' them afterwards.
        Fresh("MarketCode,BSE_SENSEX", sql.ToArray())
    End Sub

    Private Shared Function MainPane(ByVal p As StockIndicatorPanel) As ChartDirector.XYChart
        ' The panel's chart is a FinanceChart, and chart 0 inside it is the main price pane, read
        ' as an XYChart.
        Return CType(CType(p.ChartViewer.Chart, ChartDirector.FinanceChart).getChart(0), ChartDirector.XYChart)
    End Function

    ''' <summary>
    ''' The values of a data set on the main pane, up to the first missing one.
    ''' </summary>
    Private Shared Function Series(ByVal p As StockIndicatorPanel, ByVal layer As Integer, ByVal dataSet As Integer) As Double()
        Dim ds As ChartDirector.DataSet = MainPane(p).getLayerByZ(layer).getDataSet(dataSet)
        ' Reads at most 100 points and stops at the first NoValue, so a longer series would be cut
        ' short.
        Return Enumerable.Range(0, 100).Select(Function(i) ds.getValue(i)).TakeWhile(Function(v) v <> ChartDirector.Chart.NoValue).ToArray()
    End Function

    <Fact>
    Public Sub WindowListsTheScripsAndChartsTheChosenOnesCloses()
        ScripRows(40, 10, 12, 9)
        Dim f = Opened(Of frmMChart)()
        Dim p = f.FirstChart
        ' The benchmark sits second, between the two MarketCode rows, so index 2 is ACME and index
        ' 1 the benchmark.
        Assert.Equal({"FIRST", "Benchmark", "ACME"}, p.ScripCombo.Items.Cast(Of Object)().Select(Function(o) CStr(o)))
        ' Panels tile two by two: the second starts 7 pixels past the first's width at top 2, the
        ' third 7 below its height at left 5, and the fourth takes the second's left and the
        ' third's top.
        Assert.Equal(New Point(f.FirstChart.Width + 7, 2), f.SecondChart.Location)
        Assert.Equal(New Point(5, f.FirstChart.Height + 7), f.ThirdChart.Location)
        Assert.Equal(New Point(f.SecondChart.Left, f.ThirdChart.Top), f.FourthChart.Location)
        p.ScripCombo.SelectedIndex = 2
        ' Layer 0, data set 0 holds the three closes in date order.
        Assert.Equal({10.0, 12, 9}, Series(p, 0, 0))
        f.Close()
    End Sub

    <Fact>
    Public Sub CandlesticksMergeAllRowsFiveAtATime()
        ScripRows(40, 10, 12, 9, 11, 13, 14)
        Dim f = Opened(Of frmMChart)()
        Dim p = f.FirstChart
        p.ScripCombo.SelectedIndex = 2
        p.TypeCombo.SelectedIndex = 0
        Assert.True(p.IndicatorCombo.Visible)
        ' Six rows merge into two bars: closes 10, 12, 9, 11, 13 give 13, 9, 10, 13, their
        ' largest, smallest, first and last, and the sixth row alone gives 14 in each data set.
        Assert.Equal({13.0, 14}, Series(p, 0, 0))
        Assert.Equal({9.0, 14}, Series(p, 0, 1))
        Assert.Equal({10.0, 14}, Series(p, 0, 2))
        Assert.Equal({13.0, 14}, Series(p, 0, 3))
        ' Label 1 belongs to the second bar, made of the sixth row only, dated 40 − 5 = 35 days
        ' back.
        Assert.Equal(Format(Today.AddDays(-35), "yyyy-MM-dd"), MainPane(p).xAxis().getFormattedLabel(1, "yyyy-mm-dd"))
        Dim volume = Enumerable.Range(0, 3).Select(Function(k) Series(p, 2, k)).ToList()
        ' Volume is split over three data sets on layer 2; summed per bar they give 5 × 100 = 500
        ' and 100.
        Assert.Equal({500.0, 100}, Enumerable.Range(0, 2).Select(Function(i) volume.Sum(Function(s) s(i))))
        f.Close()
    End Sub

    <Fact>
    Public Sub DatedRangeKeepsTheLastThirtyDays()
        ScripRows(35, 20, 21, 22, 23, 24, 25, 26, 27)
        Dim f = Opened(Of frmMChart)()
        Dim p = f.FirstChart
        p.ScripCombo.SelectedIndex = 2
        p.IntraCombo.SelectedIndex = 0
        Assert.True(p.RangeCombo.Visible)
        ' Eight rows run from 35 to 28 days back; only those 30 days back or fewer stay, the last
        ' three, so the day exactly 30 back is kept.
        Assert.Equal({25.0, 26, 27}, Series(p, 0, 0))
        f.Close()
    End Sub

    <Fact>
    Public Sub IntradayRefreshReloadsTheBenchmark()
        ScripRows(40, 10)
        Database.crl("INSERT INTO BSE_SENSEX VALUES ('2026-01-05 00:00:00', 101, 99, 100, 100, 5, 'SENSEX')")
        Dim f = Opened(Of frmMChart)()
        ' Index 1 is the benchmark, read from BSE_SENSEX.
        f.ThirdChart.ScripCombo.SelectedIndex = 1
        Assert.Equal({100.0}, Series(f.ThirdChart, 0, 0))
        Database.crl("INSERT INTO BSE_SENSEX VALUES ('2026-01-06 00:00:00', 111, 109, 110, 110, 5, 'SENSEX')")
        ' procIMinChart reads the data again, so the row added after opening appears.
        f.procIMinChart()
        Assert.Equal({100.0, 110}, Series(f.ThirdChart, 0, 0))
        Assert.Equal("Chart :: ", f.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub ChartControlKeepsItsLayoutFile()
        Dim layout As String = IO.Path.Combine(IO.Path.GetTempPath(), "ohlc-test.aflProject")
        IO.File.Delete(layout)
        Dim c As New ChartEditorControl()
        c.txtLay.Text = layout
        ' The layout path outlives the instance: a second control reads it back with
        ' LoadSourceText.
        c.SaveSourceText()
        Dim later As New ChartEditorControl()
        later.LoadSourceText()
        Assert.Equal(layout, later.txtLay.Text)
        Dim said = Answering(DialogResult.OK, Sub() later.RenderChart("ACME", -30))
        ' A missing layout file is reported in a message box.
        Assert.Contains(said, Function(m) m.Contains("Layout projet file not found"))
        ' A layout that is there only after the load is read at the render.
        IO.File.WriteAllText(layout, String.Join(vbCrLf, {"<project>", "<symbol>", "OLD", "</symbol>", "<chart>", "</project>"}))
        Record.Exception(Sub() later.RenderChart("ACME", -30))
        Assert.Equal("ACME", IO.File.ReadAllLines(layout)(2))
        IO.File.Delete(layout)
        ' The dialog lists layout files; a symbol rendered after another is picked goes into that layout.
        Dim other As String = IO.Path.Combine(IO.Path.GetTempPath(), "ohlc-other.aflProject")
        IO.File.WriteAllText(other, String.Join(vbCrLf, {"<project>", "<symbol>", "OTHER", "</symbol>", "<chart>", "<pane>", "</project>"}))
        Dim listed As New List(Of String)
        WithDialog(Of Form)(Sub(d)
                                ' The file dialog is a Form here, so its private file list, name
                                ' box and open button are reached by reflection through
                                ' FileDialog's fields.
                                Dim part = Function(name As String) GetType(FileDialog).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(later.dlgOpen)
                                listed.AddRange(CType(part("mwfFileView"), ListView).Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
                                CType(part("fileNameComboBox"), ComboBox).Text = other
                                CType(part("openSaveButton"), Button).PerformClick()
                            End Sub, Sub() later.btnLay.PerformClick())
        Assert.Contains("ohlc-other.aflProject", listed)
        Record.Exception(Sub() later.RenderChart("NEW", -30))
        Dim written = IO.File.ReadAllLines(other)
        IO.File.Delete(other)
        ' Only the symbol line changes; the pane line further down is left as written.
        Assert.Equal({"NEW", "<pane>"}, {written(2), written(5)})
    End Sub

End Class
