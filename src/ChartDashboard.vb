Imports System.Data.OleDb
Imports ChartDirector

Public Class ChartDashboard

#Region "Methods"
    Private Sub PlotEpsForecast(ByVal stockCode As String)
        Try

            ' Rows are ordered by Contract and then ID, so each contract's EPS values come as a
            ' block of five consecutive rows. The loop below relies on that to split each block
            ' into five series.
            Dim mySqlDA As New OleDbDataAdapter("SELECT [Bidāyat al-fitra al-māliyya],Contract,EPS FROM ForCharts WHERE StockCode=? ORDER BY Contract, ID", Database.Connection)
            mySqlDA.SelectCommand.Parameters.AddWithValue("StockCode", stockCode)
            Dim dt As New DataTable
            dt.Rows.Clear()
            mySqlDA.Fill(dt)

            Dim dt2 As New DataTable
            dt2.Rows.Clear()
            dt2.Columns.Add(New DataColumn("Bidāyat al-fitra al-māliyya", Type.GetType("System.String")))
            dt2.Columns.Add(New DataColumn("Contract", Type.GetType("System.DateTime")))
            dt2.Columns.Add(New DataColumn("Ḥiṣṣa as-sūq", Type.GetType("System.Decimal")))
            dt2.Columns.Add(New DataColumn("Sahm as-sūq", Type.GetType("System.Decimal")))
            dt2.Columns.Add(New DataColumn("Ḥiṣṣa al-ḍaraf", Type.GetType("System.Decimal")))
            dt2.Columns.Add(New DataColumn("Bāʿā", Type.GetType("System.Decimal")))
            dt2.Columns.Add(New DataColumn("Sahm al-jamāhīriyya", Type.GetType("System.Decimal")))

            ' With 10 rows, lastRow is 9, and 9 / 5 - 1 gives 0.8. VB rounds that to a bound of 1,
            ' so each array holds 2 points, one per block of five. With no rows, the bound rounds
            ' to -1, the arrays are empty and neither loop runs.
            Dim lastRow As Integer = dt.Rows.Count - 1
            Dim xData(((lastRow / 5) - 1)) As DateTime
            Dim yData0(((lastRow / 5) - 1)) As Double
            Dim yData1(((lastRow / 5) - 1)) As Double
            Dim yData2(((lastRow / 5) - 1)) As Double
            Dim yData3(((lastRow / 5) - 1)) As Double
            Dim yData4(((lastRow / 5) - 1)) As Double

            ' Each pass turns one block of five rows into one dt2 row. The contract and the first
            ' column come from the block's first row, and the five EPS values fill the five
            ' Decimal columns in row order.
            For i = 0 To lastRow Step 5
                ' Database.CurrentRow serves as a scratch row here and in the next loop, so
                ' whatever it held before this call is overwritten.
                Database.CurrentRow = dt2.NewRow()
                Database.CurrentRow("Bidāyat al-fitra al-māliyya") = dt.Rows(i)("Bidāyat al-fitra al-māliyya")
                Database.CurrentRow("Contract") = dt.Rows(i)("Contract")
                '----------------------------------------
                Database.CurrentRow("Ḥiṣṣa as-sūq") = dt.Rows(i)("EPS")
                Database.CurrentRow("Sahm as-sūq") = dt.Rows(i + 1)("EPS")
                Database.CurrentRow("Ḥiṣṣa al-ḍaraf") = dt.Rows(i + 2)("EPS")
                Database.CurrentRow("Bāʿā") = dt.Rows(i + 3)("EPS")
                Database.CurrentRow("Sahm al-jamāhīriyya") = dt.Rows(i + 4)("EPS")
                dt2.Rows.Add(Database.CurrentRow)
            Next

            ' The chart arrays are filled in dt2 row order, which is query order, so the bars
            ' follow Contract ascending.
            For z = 0 To dt2.Rows.Count - 1
                Database.CurrentRow = dt2.Rows(z)

                xData(z) = Database.CurrentRow("Contract")
                yData0(z) = Database.CurrentRow("Ḥiṣṣa as-sūq")
                yData1(z) = Database.CurrentRow("Sahm as-sūq")
                yData2(z) = Database.CurrentRow("Ḥiṣṣa al-ḍaraf")
                yData3(z) = Database.CurrentRow("Bāʿā")
                yData4(z) = Database.CurrentRow("Sahm al-jamāhīriyya")
            Next

            ' The sort applies only to the view the grid shows. The arrays above are already
            ' filled and are not affected.
            dt2.DefaultView.Sort = "Contract ASC"
            ShareGrid.DataSource = dt2

            Dim W As Integer = ShareChart.Width
            Dim H As Integer = ShareChart.Height

            Dim c As XYChart = New XYChart(W, H)
            ' The plot area is drawn inside the viewer's current size. Calling this again after a
            ' resize redraws the chart at the new size.
            c.setPlotArea(25, 5, W - 27, H - 21, &HFFFFFF, &HF8F8F8, &HFF000000, c.dashLineColor(&HCCCCCC, &H202), c.dashLineColor(&H0, &H202))
            Dim legend As LegendBox = c.addLegend(20, -3, False, "", 10.0)
            legend.setBackground(&HFF000000)


            c.xAxis().setLabelFormat("{value|MMM'-'yy}")
            c.xAxis().setLabels(xData)
            ' The half-step offset moves the ticks off the bar centres, so they sit between the
            ' date groups.
            c.xAxis().setTickOffset(0.5)

            ' With Chart.Side, the five data sets are drawn next to each other for every contract,
            ' in the order they are added here.
            Dim barLayer As BarLayer = c.addBarLayer2(Chart.Side)
            barLayer.addDataSet(yData0, &HFF0000, "EPS")
            barLayer.addDataSet(yData1, &HFF, "EPS+1yr")
            barLayer.addDataSet(yData2, &HFFFF00, "EPS+2yr")
            barLayer.addDataSet(yData3, &HFF00, "EPS+3yr")
            barLayer.addDataSet(yData4, &HFF00FF, "EPS+4yr")
            barLayer.setBarShape(Chart.CircleShape)
            ' Bars within one contract touch, and a gap of 0.2 bar widths separates one contract's
            ' group from the next.
            barLayer.setBarGap(0.2, Chart.TouchBar)

            ShareChart.Chart = c

            ''Include tool tip for the chart
            ShareChart.ImageMap = c.getHTMLImageMap("clickable", "", _
                "title='EPS for {xLabel}: US$ {value|2}'")


        Catch ex As Exception
            ' Any failure in this method, such as a short final block of rows, is reported here,
            ' and the rest of the method is skipped.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' This method has no Try block, so a failed query or conversion passes up to LoadCharts and
    ''' its caller.
    ''' </summary>
    Private Sub PlotYearlyEps(ByVal stockCode As String)
        Dim mySqlDA As New OleDbDataAdapter("SELECT Contract,EPS from ForCharts where StockCode = ? ORDER BY ID", Database.Connection)
        mySqlDA.SelectCommand.Parameters.AddWithValue("StockCode", stockCode)
        Dim W As Integer = LpeChart.Width
        Dim H As Integer = LpeChart.Height

        Dim dt1 As New DataTable
        dt1.Rows.Clear()
        mySqlDA.Fill(dt1)
        Dim epsData As Double()
        ' The ChartDirector DBTable turns the columns into arrays: column 1 (EPS) as numbers and
        ' column 0 (Contract) as dates for the labels.
        Dim t As New DBTable(dt1)
        epsData = t.getCol(1)
        Dim labels() As DateTime = t.getColAsDateTime(0)
        Dim c As XYChart = New XYChart(W, H)
        c.addTitle("Yearly EPS", "Verdana", 10)
        c.setPlotArea(25, 16, W - 27, H - 50, &HFFFFFF, &HF8F8F8, 0, c.dashLineColor(&HCCCCCC, &H202), c.dashLineColor(&HCCCCCC, &H202))
        c.addBarLayer3(epsData).setBarShape(Chart.CircleShape)
        c.xAxis().setLabels(labels)
        c.xAxis().setLabelStyle().setFontAngle(35)
        c.xAxis().setLabelFormat("{value|MMM'-'yy}")
        LpeChart.Chart = c
        LpeChart.ImageMap = c.getHTMLImageMap("clickable", "", _
            "title='Year {label}: US$ {value|2}'")
        ' The grid is sorted newest first, while the chart keeps the ID order from the query.
        LpeGrid.DataSource = dt1
        LpeGrid.Sort(LpeGrid.Columns(0), System.ComponentModel.ListSortDirection.Descending)

    End Sub

    ''' <summary>
    ''' This method follows PlotYearlyEps step for step, using the Share column and the YearlyChart
    ''' and YearlyGrid controls.
    ''' </summary>
    Private Sub PlotShares(ByVal stockCode As String)
        Dim mySqlDA As New OleDbDataAdapter("SELECT Contract, Share from ForCharts where StockCode = ? ORDER BY ID", Database.Connection)
        mySqlDA.SelectCommand.Parameters.AddWithValue("StockCode", stockCode)
        Dim W As Integer = YearlyChart.Width
        Dim H As Integer = YearlyChart.Height

        Dim dt1 As New DataTable
        dt1.Rows.Clear()
        mySqlDA.Fill(dt1)

        Dim shareData As Double()
        Dim t As New DBTable(dt1)
        shareData = t.getCol(1)
        Dim labels() As DateTime = t.getColAsDateTime(0)
        Dim c0 As XYChart = New XYChart(W, H)
        c0.addTitle("Share", "Verdana", 10)
        c0.setPlotArea(25, 16, W - 27, H - 50, &HFFFFFF, &HF8F8F8, &H0, c0.dashLineColor(&HCCCCCC, &H202), c0.dashLineColor(&HCCCCCC, &H202))
        c0.addBarLayer3(shareData).setBarShape(Chart.CircleShape)
        c0.xAxis().setLabels(labels)
        c0.xAxis().setLabelStyle().setFontAngle(35)
        c0.xAxis().setLabelFormat("{value|MMM'-'yy}")
        YearlyChart.Chart = c0
        YearlyChart.ImageMap = c0.getHTMLImageMap("clickable", "", _
            "title='Year {label}: US$ {value|2}'")
        YearlyGrid.DataSource = dt1
        YearlyGrid.Sort(YearlyGrid.Columns(0), System.ComponentModel.ListSortDirection.Descending)

    End Sub

    ''' <summary>
    ''' Each plot reads its viewer's size when it runs, so the layout from ChartsTab_Resize should
    ''' be in place before this is called.
    ''' </summary>
    Public Sub LoadCharts(ByVal stockCode As String)


        PlotEpsForecast(stockCode)
        PlotYearlyEps(stockCode)
        PlotShares(stockCode)
        TitleLabel.Text = "Yearly EPS - Recurring Only"
        CustomerLabel.Text = stockCode
    End Sub

    ''' <summary>
    ''' The tab is split into three stacked viewers with a 2-pixel gap between them. For a height of
    ''' 300, the heights are 99, 99 and 100 and the tops are 0, 101 and 202. Only the viewers move;
    ''' the charts are not redrawn.
    ''' </summary>
    Private Sub ChartsTab_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChartsTab.Resize
        LpeChart.Left = 0
        LpeChart.Top = 0
        LpeChart.Width = sender.Width
        LpeChart.Height = sender.Height / 3 - 1

        YearlyChart.Left = 0
        YearlyChart.Top = LpeChart.Bottom + 2
        YearlyChart.Width = sender.Width
        YearlyChart.Height = sender.Height / 3 - 1

        ShareChart.Left = 0
        ShareChart.Top = YearlyChart.Bottom + 2
        ShareChart.Width = sender.Width
        ShareChart.Height = sender.Height / 3
    End Sub
#End Region

End Class
