''' <summary>
''' Drives three calculator windows through their boxes and buttons and checks the figures they
''' print, so each expected string below is arithmetic on the typed inputs. Windows that read the
''' database get their rows from Fresh before Opened shows them, and each test closes its window at
''' the end.
''' </summary>
Public Class CalculatorTests

    <Fact>
    Public Sub TradeCalculatorAveragesBuysAndSells()
        Dim f = Opened(Of frmTCalc)()
        f.CommissionBox.Text = "1"
        f.BuyQuantityBox.Text = "100" : f.BuyRateBox.Text = "10" : f.BuyAddButton.PerformClick()
        f.BuyQuantityBox.Text = "50" : f.BuyRateBox.Text = "13" : f.BuyAddButton.PerformClick()
        Assert.Equal("150", f.TotalBoughtBox.Text)
        ' Plain average: (100 × 10 + 50 × 13) / 150 = 1650 / 150 = 11.00.
        Assert.Equal("11.00", f.BoughtAverageBox.Text)
        ' The commission of 1 adds 1%: 1650 × 1.01 = 1666.50, and 1666.50 / 150 gives the 11.11
        ' average rate.
        Assert.Equal("1666.50", f.BuyTotalBox.Text)
        Assert.Equal("11.11", f.AvgBuyRateBox.Text)
        f.SellQuantityBox.Text = "150" : f.SellRateBox.Text = "12" : f.SellAddButton.PerformClick()
        ' Selling takes the 1% off: 150 × 12 = 1800 less 18 is 1782.00, and the profit is 1782.00
        ' − 1666.50 = 115.50.
        Assert.Equal("1782.00", f.SellTotalBox.Text)
        Assert.Equal("115.50", f.ProfitBox.Text)
        Assert.Equal(3, f.TradesGrid.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
        f.CommissionBox.Text = "0" : f.LotBox.Text = "1" : f.InvestmentBox.Text = "10000" : f.LastTradePriceBox.Text = "95.4"
        ' With lot 1 the quantity is the whole part of 10000 / 95.4 ≈ 104.8, so 104.
        Assert.Equal("104", f.LastQuantityBox.Text)
        Assert.Equal("78.00", f.LastBalanceBox.Text)
        f.LastTradePriceBox.Text = "0.25"
        Assert.Equal("40000", f.LastQuantityBox.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub PositionIsSizedFromTheScripPriceAndRisk()
        Fresh("TB_SCRIP", "INSERT INTO TB_SCRIP (SCRIP_NAME, LOT) VALUES ('ACME', 95)")
        Dim f = Opened(Of frmPosition)()
        Assert.NotNull(f.ExitButton.Image)
        Assert.Equal("ACME", f.ScripComboBox.Text)
        ' The price box is filled from the scrip's LOT column, 95 here.
        Assert.Equal("95", f.PriceTextBox.Text)
        f.TakeProfitTextBox.Text = "100000" : f.RiskTextBox.Text = "1.5" : f.StopTextBox.Text = "8"
        f.CalcButton.PerformClick()
        ' 1.5% of 100000 puts 1500 at risk; over an 8% stop that needs 1500 / 0.08 = 18750, which
        ' buys 18750 / 95 ≈ 197.4, so 197 shares, and leaves 100000 − 18750 = 81250.
        Assert.Equal("18750", f.RequiredTextBox.Text)
        Assert.Equal("197", f.SharesTextBox.Text)
        Assert.Equal("81250", f.BalanceTextBox.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub DividendCalculatorGivesCashAndStockDividend()
        Fresh("company,syreren,commission",
              "INSERT INTO company (cname, FV) VALUES ('ACME', 10)",
              "INSERT INTO syreren (cname, [Date], ltp) VALUES ('ACME', '2026-12-01 00:00:00', 20)",
              "INSERT INTO syreren (cname, [Date], ltp) VALUES ('ACME', '2026-12-10 00:00:00', 21)",
              "INSERT INTO commission (id, rate) VALUES (1, 0.5)")
        Dim f = Opened(Of frmDivCalc)()
        Assert.Equal("ACME", f.cmbCNam.Text)
        Assert.Equal("10", f.lblFV.Text)
        ' Of ACME's two syreren rows, the later one's ltp, 21, is shown to two decimals.
        Assert.Equal("21.00", f.txtLTP.Text)
        Assert.Equal("0.5", f.txtCom.Text)
        f.txtAmount.Text = "1000" : f.txtRate.Text = "20" : f.txtTax.Text = "10"
        f.chkCash.Checked = True : f.txtCash.Text = "15"
        f.chkStock.Checked = True : f.txtStock.Text = "5"
        f.btnCalc.PerformClick()
        ' 1000 shares at 20 cost 20000, and 0.5% commission adds 100, giving 20,100.
        Assert.Equal("20,100", f.lblBPrc.Text)
        ' The cash dividend is 15% of face value 10, so 1.50 a share × 1000 = 1,500; 10% tax
        ' leaves 1,350.
        Assert.Equal("1,500", f.lblCashDiv.Text)
        Assert.Equal("1,350", f.lblPayCashDiv.Text)
        ' A 5% stock dividend on 1000 shares gives 50 shares, 1,050 held in all.
        Assert.Equal("50", f.lblStockNo.Text)
        Assert.Equal("1,050", f.lblSCPrc.Text)
        Assert.Equal("1050", f.lblTotStock.Text)
        f.Close()
    End Sub

End Class
