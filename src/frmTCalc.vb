''' <summary>
''' A trading calculator on a single form. It records buy and sell fills, keeps running
''' weighted-average rates, quantities, brokerage and totals, and derives profit and remaining
''' balances against an investment amount. All of that state lives in text boxes and is read back
''' with Val, so an empty box counts as zero, and handlers read figures that other handlers wrote.
''' Each accepted fill also appends a row to DTPrice, which the grid shows. Editing the investment,
''' commission, price or lot reruns RecomputeBalances, and a separate four-function calculator with
''' memory works on its own boxes.
''' </summary>
Public Class frmTCalc

    ''' <summary>
    ''' Holds one row per accepted buy or sell fill. Its columns are created in the Load handler,
    ''' the two Add handlers append rows, and GridClearButton empties it.
    ''' </summary>
    Dim DTPrice As New DataTable

    Private Sub Box_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SellRateBox.GotFocus, BuyRateBox.GotFocus, BuyQuantityBox.GotFocus, InvestmentBox.GotFocus, LastTradePriceBox.GotFocus, LotBox.GotFocus, SecondValueBox.GotFocus, FirstValueBox.GotFocus, SellQuantityBox.GotFocus
        ' Entering a box selects its text, so typing replaces it.
        sender.SelectAll()
    End Sub

    ''' <summary>
    ''' Rate, price, commission and calculator boxes send each keystroke to Database.NumberKey,
    ''' while the quantity, investment and lot boxes in the next handler go to Database.NumbersOnly.
    ''' </summary>
    Private Sub DecimalBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SellRateBox.KeyPress, BuyRateBox.KeyPress, CommissionBox.KeyPress, LastTradePriceBox.KeyPress, SecondValueBox.KeyPress, FirstValueBox.KeyPress
        Database.NumberKey(e)
    End Sub

    Private Sub WholeNumberBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles BuyQuantityBox.KeyPress, InvestmentBox.KeyPress, LotBox.KeyPress, SellQuantityBox.KeyPress
        Database.NumbersOnly(e)
    End Sub

    ''' <summary>
    ''' Runs on every edit of commission, investment, last trade price or lot size. It also runs
    ''' when the Up buttons write InvestmentBox, so the balances and the lot suggestion follow those
    ''' inputs.
    ''' </summary>
    Private Sub RecomputeBalances(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommissionBox.TextChanged, InvestmentBox.TextChanged, LastTradePriceBox.TextChanged, LotBox.TextChanged
        Dim AmntInv As Double
        Dim PerCom As Single
        Dim LTP As Double

        ' Val reads an empty or non-numeric box as 0, so with nothing bought or sold yet both
        ' balances equal the investment.
        AmntInv = Val(InvestmentBox.Text)
        BuyBalanceBox.Text = Format(AmntInv - Val(BuyTotalBox.Text), "F2")
        SellBalanceBox.Text = Format(AmntInv + Val(ProfitBox.Text), "F2")

        ' Writing "0" back keeps the commission box numeric for later reads. Because
        ' CommissionBox.TextChanged is handled here, a changed text re-enters this method.
        If Val(CommissionBox.Text) = 0 Then
            CommissionBox.Text = 0
        End If

        PerCom = Val(CommissionBox.Text) / 100

        LTP = Val(LastTradePriceBox.Text)

        ' The suggestion is computed only when both the price and the investment are positive.
        ' Otherwise the clearing below is skipped and the Last boxes keep their previous text.
        If LTP > 0 And AmntInv > 0 Then

            Dim NoOfShares As Integer
            Dim LotSize As Double
            LotSize = Val(LotBox.Text)
            ' These boxes are cleared first so they stay empty when the investment cannot cover
            ' even one lot.
            LastQuantityBox.Text = String.Empty
            LastBalanceBox.Text = String.Empty
            LastKeyBox.Text = String.Empty
            LastBrokerageBox.Text = String.Empty

            ' An empty or zero lot size falls back to lots of 50, which also keeps the integer
            ' division below from dividing by zero.
            If LotSize = 0 Then
                LotSize = 50
            End If

            ' Int drops the fraction after the division. For example, 10000 / 95.5 is 104.7,
            ' which gives 104 shares.
            NoOfShares = Int(AmntInv / LTP)

            If NoOfShares > 0 Then
                ' Rounds down to whole lots. Continuing the example, 104 \ 50 is 2 and 2 * 50 is
                ' 100 shares; fewer shares than one lot give 0, and nothing is shown.
                NoOfShares = NoOfShares \ LotSize
                NoOfShares = NoOfShares * LotSize

                If NoOfShares > 0 Then
                    Dim AmntComm As Long
                    Dim AmntLots As Long

                    ' Cost is shares times price plus commission on that cost. For example, 100
                    ' shares at 95 with 1% gives 9500 plus 95 commission, a total of 9595 and,
                    ' from 10000, a balance of 405.
                    AmntLots = NoOfShares * LTP
                    AmntComm = AmntLots * PerCom
                    AmntLots += AmntComm

                    LastQuantityBox.Text = NoOfShares
                    LastKeyBox.Text = Format(AmntLots, "F2")
                    LastBrokerageBox.Text = Format(AmntComm, "F2")
                    LastBalanceBox.Text = Format(AmntInv - AmntLots, "F2")

                End If
            End If
        End If
    End Sub

    Private Sub ExitButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    Private Sub FRMLOAD(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal

        ' Rate and Quantity are Double so the Add handlers can store Val results directly. ID is
        ' filled by AutoIncrement, which is why the Add handlers never set it.
        DTPrice.Columns.Add(New DataColumn("ID", Type.GetType("System.String")))
        DTPrice.Columns.Add(New DataColumn("Criteria", Type.GetType("System.String")))
        DTPrice.Columns.Add(New DataColumn("Rate", Type.GetType("System.Double")))
        DTPrice.Columns.Add(New DataColumn("Quantity", Type.GetType("System.Double")))
        DTPrice.Columns("ID").AutoIncrement = True
        ' The grid binds to the table and shows its default view, which is sorted here by ID
        ' descending.
        DTPrice.DefaultView.Sort = "ID DESC"
        TradesGrid.DataSource = DTPrice

    End Sub

    Private Sub TopMostCheck_CheckedChanged(ByVal e As Object, ByVal ev As System.EventArgs) Handles TopMostCheck.CheckedChanged
        Me.TopMost = TopMostCheck.Checked
    End Sub

    ''' <summary>
    ''' Copies one of the balances, or the sell total, into InvestmentBox. That write raises
    ''' InvestmentBox.TextChanged, so RecomputeBalances refreshes everything from the new
    ''' investment.
    ''' </summary>
    Private Sub updown_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Up1Button.Click, Up2Button.Click, Up3Button.Click, Up4Button.Click
        If sender Is Up1Button Then
            InvestmentBox.Text = BuyBalanceBox.Text
        ElseIf sender Is Up2Button Then
            InvestmentBox.Text = SellBalanceBox.Text
        ElseIf sender Is Up3Button Then
            InvestmentBox.Text = LastBalanceBox.Text
        ElseIf sender Is Up4Button Then
            InvestmentBox.Text = SellTotalBox.Text
        End If
    End Sub

    Private Sub MemoryAdd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MemoryFirstButton.Click
        ' An empty memory box reads as 0, so the first add simply stores the result.
        MemoryBox.Text = Val(ResultBox.Text) + Val(MemoryBox.Text)
    End Sub

    Private Sub MemorySubtract(ByVal sender As Object, ByVal e As System.EventArgs) Handles MemorySecondButton.Click
        MemoryBox.Text = Val(MemoryBox.Text) - Val(ResultBox.Text)
    End Sub

    Private Sub btnMcl(ByVal sender As Object, ByVal e As System.EventArgs) Handles MemoryClearButton.Click
        MemoryBox.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Operands go through Val, so empty boxes count as 0. Only division is formatted to two
    ''' decimals; the other results show the Double as converted to text.
    ''' </summary>
    Private Sub btnCal(ByVal sender As Object, ByVal e As System.EventArgs) Handles SumButton.Click, SubtractButton.Click, MultiplyButton.Click, DivideButton.Click

        If sender Is SumButton Then
            ResultBox.Text = Val(FirstValueBox.Text) + Val(SecondValueBox.Text)
        ElseIf sender Is SubtractButton Then
            ResultBox.Text = Val(FirstValueBox.Text) - Val(SecondValueBox.Text)
        ElseIf sender Is MultiplyButton Then
            ResultBox.Text = Val(FirstValueBox.Text) * Val(SecondValueBox.Text)
        ElseIf sender Is DivideButton Then
            ResultBox.Text = Format(Val(FirstValueBox.Text) / Val(SecondValueBox.Text), "F2")
        End If
    End Sub

    ''' <summary>
    ''' Moves the result into the first operand so the next operation chains onto it.
    ''' </summary>
    Private Sub btnSCl(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpCButton.Click
        FirstValueBox.Text = ResultBox.Text
        SecondValueBox.Text = String.Empty
        ResultBox.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Emptying these boxes resets the running buy totals, so the next buy starts a fresh weighted
    ''' average. ProfitBox, the sell side and the grid are left as they are.
    ''' </summary>
    Private Sub BuyClearButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuyClearButton.Click

        TotalBoughtBox.Text = String.Empty
        BoughtAverageBox.Text = String.Empty
        BuyBrokerageBox.Text = String.Empty
        BuyTotalBox.Text = String.Empty
        AvgBuyRateBox.Text = String.Empty
        BuyBreakEvenBox.Text = String.Empty
        BuyBalanceBox.Text = String.Empty

    End Sub

    ''' <summary>
    ''' Resets the sell accumulators and the profit, but ProfitBox keeps its last green or red
    ''' colouring.
    ''' </summary>
    Private Sub SellClearButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SellClearButton.Click

        TotalSoldBox.Text = String.Empty
        SoldAverageBox.Text = String.Empty
        SellBrokerageBox.Text = String.Empty
        SellTotalBox.Text = String.Empty
        AvgSellRateBox.Text = String.Empty
        SellBalanceBox.Text = String.Empty
        ProfitBox.Text = String.Empty

    End Sub

    Private Sub BuyAddButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuyAddButton.Click
        Dim BRate As Double
        Dim PerR As Single
        Dim AmntA As Double

        AmntA = Val(InvestmentBox.Text)

        If Val(CommissionBox.Text) = 0 Then
            CommissionBox.Text = 0
        End If

        PerR = Val(CommissionBox.Text) / 100

        ' A zero or empty quantity or rate returns before any total, average or grid row is
        ' touched.
        If Val(BuyQuantityBox.Text) = 0 Then
            Return
        End If

        If Val(BuyRateBox.Text) = 0 Then
            Return
        End If

        ' Weighted average of the earlier position and this fill, read before TotalBoughtBox is
        ' updated. For example, 100 held at 50 plus 50 at 56 gives (2800 + 5000) / 150 = 52.00;
        ' with nothing held yet, the old terms are 0 and the average is the fill rate.
        BRate = (Val(BuyQuantityBox.Text) * Val(BuyRateBox.Text) + Val(TotalBoughtBox.Text) * Val(BoughtAverageBox.Text)) / (Val(BuyQuantityBox.Text) + Val(TotalBoughtBox.Text))
        TotalBoughtBox.Text = Val(TotalBoughtBox.Text) + Val(BuyQuantityBox.Text)
        BoughtAverageBox.Text = Format(BRate, "F2")

        ' A checked BrokerageOneCheck charges no brokerage. Otherwise commission is added to the
        ' cost: 150 at 52 with 1% gives brokerage 78, a total of 7878 and an average rate of
        ' 52.52.
        If BrokerageOneCheck.Checked Then

            BuyBrokerageBox.Text = 0
            BuyTotalBox.Text = Format(Val(TotalBoughtBox.Text) * Val(BoughtAverageBox.Text), "F2")
            AvgBuyRateBox.Text = Format(Val(BoughtAverageBox.Text), "F2")

        Else

            BuyBrokerageBox.Text = Format(Val(TotalBoughtBox.Text) * Val(BoughtAverageBox.Text) * PerR, "F2")
            BuyTotalBox.Text = Format(Val(TotalBoughtBox.Text) * Val(BoughtAverageBox.Text) + Val(BuyBrokerageBox.Text), "F2")
            AvgBuyRateBox.Text = Format(Val(BuyTotalBox.Text) / Val(TotalBoughtBox.Text), "F2")

        End If

        ' Break-even adds one more commission at the same rate on top of the average buy rate,
        ' even when buy brokerage is off. For example, 52.52 plus 0.5252 shows 53.05.
        BuyBreakEvenBox.Text = Format(Val(AvgBuyRateBox.Text) + Val(AvgBuyRateBox.Text) * PerR, "F2")
        BuyBalanceBox.Text = Format(AmntA - Val(BuyTotalBox.Text), "F2")
        ' Profit is recomputed here as well, so a new buy updates it against any sells already
        ' recorded.
        ProfitBox.Text = Format(Val(SellTotalBox.Text) - Val(BuyTotalBox.Text), "F2")
        SellBalanceBox.Text = Format(AmntA + Val(ProfitBox.Text), "F2")

        If Val(ProfitBox.Text) >= 0 Then
            ProfitBox.BackColor = Color.Green
            ProfitBox.ForeColor = Color.White
        Else
            ProfitBox.BackColor = Color.Red
            ProfitBox.ForeColor = Color.White
        End If

        ' The grid row records this fill's own rate and quantity, not the new average.
        Database.CurrentRow = DTPrice.NewRow()
        Database.CurrentRow("Criteria") = "Avg. Buy Price"
        Database.CurrentRow("Rate") = Val(BuyRateBox.Text)
        Database.CurrentRow("Quantity") = Val(BuyQuantityBox.Text)
        DTPrice.Rows.Add(Database.CurrentRow)
    End Sub

    Private Sub SellAddButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SellAddButton.Click
        Dim PerR As Single
        Dim SRate As Double
        Dim AmntA As Double

        AmntA = Val(InvestmentBox.Text)

        If Val(CommissionBox.Text) = 0 Then
            CommissionBox.Text = 0
        End If

        PerR = Val(CommissionBox.Text) / 100

        If Val(SellQuantityBox.Text) = 0 Then
            Return
        End If

        If Val(SellRateBox.Text) = 0 Then
            Return
        End If

        ' Same weighted average as for buys, taken over the sold quantities and their average.
        SRate = (Val(SellQuantityBox.Text) * Val(SellRateBox.Text) + Val(TotalSoldBox.Text) * Val(SoldAverageBox.Text)) / (Val(SellQuantityBox.Text) + Val(TotalSoldBox.Text))
        TotalSoldBox.Text = Val(TotalSoldBox.Text) + Val(SellQuantityBox.Text)
        SoldAverageBox.Text = Format(SRate, "F2")

        ' Unlike buys, brokerage is subtracted from the proceeds, so with commission the average
        ' sell rate falls below the sold average.
        If BrokerageTwoCheck.Checked Then

            SellBrokerageBox.Text = 0
            SellTotalBox.Text = Format(Val(TotalSoldBox.Text) * Val(SoldAverageBox.Text), "F2")
            AvgSellRateBox.Text = Format(Val(SoldAverageBox.Text), "F2")

        Else

            SellBrokerageBox.Text = Format(Val(TotalSoldBox.Text) * Val(SoldAverageBox.Text) * PerR, "F2")
            SellTotalBox.Text = Format(Val(TotalSoldBox.Text) * Val(SoldAverageBox.Text) - Val(SellBrokerageBox.Text), "F2")
            AvgSellRateBox.Text = Format(Val(SellTotalBox.Text) / Val(TotalSoldBox.Text), "F2")

        End If

        ' Profit is the sell total minus the buy total, both after brokerage, and the sell balance
        ' adds it to the investment.
        ProfitBox.Text = Format(Val(SellTotalBox.Text) - Val(BuyTotalBox.Text), "F2")
        SellBalanceBox.Text = Format(AmntA + Val(ProfitBox.Text), "F2")

        ' Zero or positive profit shows green, a loss red, judged from the rounded profit text.
        If Val(ProfitBox.Text) >= 0 Then
            ProfitBox.BackColor = Color.Green
            ProfitBox.ForeColor = Color.White
        Else
            ProfitBox.BackColor = Color.Red
            ProfitBox.ForeColor = Color.White
        End If

        Database.CurrentRow = DTPrice.NewRow()
        Database.CurrentRow("Criteria") = "Avg. Sell Price"
        Database.CurrentRow("Rate") = Val(SellRateBox.Text)
        Database.CurrentRow("Quantity") = Val(SellQuantityBox.Text)
        DTPrice.Rows.Add(Database.CurrentRow)

    End Sub

    ''' <summary>
    ''' Removes only the history rows; the running totals in the boxes are unaffected.
    ''' </summary>
    Private Sub GridClearButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridClearButton.Click
        DTPrice.Rows.Clear()
    End Sub


End Class
