''' <summary>
''' Calculates what a shareholding is worth after a cash dividend, bonus shares and a rights issue,
''' and the profit or loss against its purchase cost. On load the company list is filled and the
''' first company selected, which puts that company's face value into miFaceValue and its ltp from
''' the most recent dated syreren row into txtLTP. The brokerage rate comes from the commission
''' table. btnCalc_Click validates the inputs, then DivCalculate reads every box, writes each figure
''' to its label and searches for a break-even price. ClearLabel zeroes the results before each run
''' and on Clear, and unticking an option empties its input boxes.
''' </summary>
Public Class frmDivCalc
    Dim msVol As Single
    ''' <summary>
    ''' Brokerage as a fraction, set in DivCalculate from the txtCom percentage, so 0.5 becomes
    ''' 0.005. It prices both the buy commission and the sale brokerage.
    ''' </summary>
    Dim msBrokRate As Single
    ''' <summary>
    ''' Face value of the selected company, set by cmbCNam_SelectedIndexChanged. CInt rounds a
    ''' fractional face value to a whole number, and the cash dividend and rights cost are both
    ''' computed from it.
    ''' </summary>
    Dim miFaceValue As Integer

    Private Sub btnCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalc.Click
        ' Results are zeroed first, so a failed check leaves no stale figures from the previous
        ' run.
        ClearLabel()
        ' At least one of the cash, rights or stock options must be ticked.
        If chkCash.Checked = False And chkRt.Checked = False And chkStock.Checked = False Then
            MsgBox("Please Choose A Order", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Val reads only the leading number, so an empty box or non-numeric text gives 0 and fails
        ' this check.
        If Val(txtAmount.Text) <= 0 Then
            MsgBox("Please Enter Price", MsgBoxStyle.Information)
            txtAmount.Focus()
            Exit Sub
        End If

        If Val(txtRate.Text) <= 0 Then
            MsgBox("Please Enter Buy Commission", MsgBoxStyle.Information)
            txtRate.Focus()
            Exit Sub
        End If

        If Val(txtTax.Text) <= 0 Then
            MsgBox("Please Enter Tax Rate", MsgBoxStyle.Information)
            txtTax.Focus()
            Exit Sub
        End If

        If Val(txtCom.Text) <= 0 Then
            MsgBox("Please Enter Qty for Brokerage", MsgBoxStyle.Information)
            txtCom.Focus()
            Exit Sub
        End If
        ' cash
        If chkCash.Checked = True And Val(txtCash.Text) <= 0 Then
            MsgBox("Please Enter Cash Div.", MsgBoxStyle.Information)
            txtCash.Focus()
            Exit Sub
        End If

        If chkStock.Checked = True And Val(txtStock.Text) <= 0 Then
            MsgBox("Please Enter # of Stock", MsgBoxStyle.Information)
            txtStock.Focus()
            Exit Sub
        End If

        'right
        If chkRt.Checked = True And Val(txtLRt.Text) <= 0 Then
            MsgBox("Please Enter Rt Lower Price to Upper Price.", MsgBoxStyle.Information)
            txtLRt.Focus()
            Exit Sub
        End If
        ' Both rights ratio values must be positive. txtPrem is not checked, so an empty premium
        ' counts as 0.
        If chkRt.Checked = True And Val(txtURt.Text) <= 0 Then
            MsgBox("Please Enter Rt Lower Price to Upper Price.", MsgBoxStyle.Information)
            txtURt.Focus()
            Exit Sub
        End If

        DivCalculate()
    End Sub

    Sub DivCalculate()
        ' Qty and RtQty are Long, so fractional share counts from the stock and rights ratios are
        ' rounded to whole shares on assignment. Both stay 0 when their option is unticked.
        Dim ShareQty As Long, crate As Double, Qty As Long, RtQty As Long
        Dim iCash As Single, istock As Single, irurange As Single, ilrprice As Single, irPrem As Single
        ShareQty = Val(txtAmount.Text)
        crate = Val(txtRate.Text)
        iCash = Val(txtCash.Text)
        istock = Val(txtStock.Text)
        irurange = Val(txtURt.Text)
        ilrprice = Val(txtLRt.Text)
        irPrem = Val(txtPrem.Text)

        Dim lp As Double
        Dim ctax As Single

        Dim iNetPP As Double
        Dim iTotPrc As Double
        Dim iTotStock As Double
        Dim iBrokerage As Single
        Dim netAsset As Double, profit As Double
        Dim ipayPrice As Double, ipayCom As Long
        Dim isellprc As Double, pcash As Double, crdiv As Double
        Dim rprc As Double, iDivTax As Double, irCp As Double, rsnewprc As Double

        ctax = Val(txtTax.Text)
        lp = Val(txtLTP.Text)
        msBrokRate = Val(txtCom.Text) / 100

        ' For example, ShareQty 1000, crate 20 and brokerage 0.5 give ipayCom 100 and iTotPrc 20100.
        ' When ticked, no brokerage is added.
        If chkCom.Checked = True Then
            iTotPrc = ShareQty * crate
            ipayCom = 0
        Else
            ipayCom = ShareQty * crate * msBrokRate
            iTotPrc = ShareQty * crate + ipayCom
        End If
        ' Market value of the held shares at the price in txtLTP. txtLTP is not validated, so an
        ' empty box makes this 0.
        ipayPrice = lp * ShareQty

        If chkCash.Checked = True Then
            ' The cash dividend is a percentage of face value, not of market price. For example,
            ' 1000 shares, face value 10, 15% and tax 10% give rprc 1500, iDivTax 150 and irCp
            ' 1350.
            rprc = (ShareQty * miFaceValue) * (iCash / 100)
            iDivTax = rprc * (ctax / 100)
            irCp = rprc - iDivTax
        End If

        If chkStock.Checked = True Then
            ' Bonus shares are a percentage of the holding, valued at the market price, so 1000
            ' shares at 10% give Qty 100.
            Qty = ShareQty * (istock / 100)
            isellprc = Qty * lp
        End If

        If chkRt.Checked = True Then
            ' Rights shares are txtURt divided by txtLRt times the holding, each bought at face
            ' value plus premium. For example, 1 and 5 on 1000 shares give RtQty 200; at face
            ' value 10 and premium 5 they cost 3000, and crdiv is their market value less that
            ' cost.
            RtQty = irurange / ilrprice * ShareQty
            rsnewprc = RtQty * (miFaceValue + irPrem)
            pcash = RtQty * lp
            crdiv = pcash - rsnewprc
        End If
        iTotStock = ShareQty + Qty + RtQty
        iNetPP = ipayPrice + irCp + isellprc + crdiv
        ' Sale brokerage applies to everything except the net cash dividend, which is taken out
        ' before multiplying by the rate.
        iBrokerage = (iNetPP - irCp) * msBrokRate
        netAsset = iNetPP - iBrokerage
        ' Compares the net value after sale brokerage with the total purchase cost, including any
        ' buy commission.
        profit = netAsset - iTotPrc

        lblBPrc.Text = Format(iTotPrc, "#,##0")
        lblBCom.Text = Format(ipayCom, "#,##0")
        lblCPrc.Text = Format(ipayPrice, "#,##0")
        lblCashDiv.Text = Format(rprc, "#,##0")
        lblTTax.Text = Format(iDivTax, "#,##0")
        lblPayCashDiv.Text = Format(irCp, "#,##0")
        lblStockNo.Text = Qty
        lblSCPrc.Text = Format(isellprc, "#,##0")
        lblRtStockNo.Text = RtQty
        lblRtStockPrc.Text = Format(rsnewprc, "#,##0")
        lblRtCPrc.Text = Format(pcash, "#,##0")
        lblRtBalance.Text = Format(crdiv, "#,##0")
        lblTotStock.Text = iTotStock
        lblAsset.Text = Format(iNetPP, "#,##0")
        lblBrok.Text = Format(iBrokerage, "#,##0")
        lblNetAsset.Text = Format(netAsset, "#,##0")
        lblProfit.Text = Format(profit, "#,##0")

        ' Zero profit is shown as Loss.
        If profit > 0 Then
            lblProfitLoss.Text = "Profit"
            lblProfitLoss.ForeColor = Color.Green
            lblProfit.ForeColor = Color.Green
        Else
            lblProfitLoss.Text = "Loss"
            lblProfitLoss.ForeColor = Color.Red
            lblProfit.ForeColor = Color.Red
        End If

        ' Finds the break-even price by stepping down from the buy price (crate), not from the
        ' market price, in steps of 0.01. It stops at the first price where profit is 1 or less.
        ' Only price-driven terms are recomputed; quantities, net cash dividend, rights cost and
        ' iTotPrc stay fixed. For example, ShareQty 1000, buy 20, brokerage 0.5% and a net cash dividend
        ' of 1350 give profit = 995*lp + 1350 - 20100, so the loop stops near 18.84. If profit at
        ' crate - 0.01 is already 1 or less, it runs once.
        Do While True
            crate = crate - 0.01
            lp = crate
            ipayPrice = lp * ShareQty
            isellprc = Qty * lp
            pcash = RtQty * lp
            crdiv = pcash - rsnewprc
            iNetPP = ipayPrice + irCp + isellprc + crdiv
            iBrokerage = (iNetPP - irCp) * msBrokRate
            netAsset = iNetPP - iBrokerage
            profit = netAsset - iTotPrc
            If profit <= 1 Then Exit Do
        Loop

        ' The #,##0 format shows the break-even price rounded to whole units.
        lblProfitRate.Text = Format(lp, "#,##0")
    End Sub

    Private Sub frmDivCalc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Database.FillComboBox(cmbCNam, Database.Connection, "cname", False, False)
        ' The commission table's rate for id 1 becomes the default brokerage percentage. Val turns
        ' text with no leading number into 0.
        txtCom.Text = Val("" & Database.FtchRcd("rate", "commission", "where id=1"))
        ' This fires cmbCNam_SelectedIndexChanged, which fills lblFV, txtLTP and miFaceValue. An empty
        ' list throws here.
        cmbCNam.SelectedIndex = 0
    End Sub

    Private Sub cmbCNam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCNam.SelectedIndexChanged
        ' Single quotes in the company name are doubled so the name can sit inside the SQL string
        ' literals.
        lblFV.Text = Database.FtchRcd("FV", "company", "where cname='" & cmbCNam.Text.Replace("'", "''") & "'")
        ' Takes ltp from this company's syreren row with the latest date and shows it with two
        ' decimals.
        txtLTP.Text = Format(Val(Database.FtchRcd("ltp", "syreren", "where cname='" & cmbCNam.Text.Replace("'", "''") & _
                                 "' And Date=(select max(date) from syreren where cname='" & cmbCNam.Text.Replace("'", "''") & "')")), "#,##0.00")
        ' Quantity and buy price are emptied so figures entered for one company are not reused for
        ' another.
        txtAmount.Text = String.Empty
        txtRate.Text = String.Empty
        ' The face value is read back from the label text, so a missing FV gives 0, which zeroes
        ' the cash dividend and the face-value part of the rights cost.
        miFaceValue = CInt(Val(lblFV.Text))
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' txtTax, txtCom and txtLTP are left as they are, so the tax rate, brokerage and market
        ' price carry over to the next calculation.
        txtAmount.Text = String.Empty
        txtCash.Text = String.Empty
        txtLRt.Text = String.Empty
        txtURt.Text = String.Empty
        txtRate.Text = String.Empty
        txtStock.Text = String.Empty
        txtPrem.Text = String.Empty

        ' Unticking fires the CheckedChanged handlers below, which also empty the option boxes.
        chkCash.Checked = False
        chkCom.Checked = False
        chkStock.Checked = False
        chkRt.Checked = False

        ClearLabel()

    End Sub

    ''' <summary>
    ''' Each result label is set back to 0 through implicit conversion of the number to text.
    ''' lblProfitLoss and the profit colours are not reset here.
    ''' </summary>
    Public Sub ClearLabel()
        lblBPrc.Text = 0
        lblBCom.Text = 0
        lblCPrc.Text = 0
        lblCashDiv.Text = 0
        lblPayCashDiv.Text = 0
        lblTTax.Text = 0
        lblSCPrc.Text = 0
        lblStockNo.Text = 0
        lblTotStock.Text = 0
        lblAsset.Text = 0
        lblBrok.Text = 0
        lblNetAsset.Text = 0
        lblProfit.Text = 0
        lblProfitRate.Text = 0
        lblRtBalance.Text = 0
        lblRtCPrc.Text = 0
        lblRtStockNo.Text = 0
        lblRtStockPrc.Text = 0
    End Sub

    Private Sub txtAmount_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAmount.KeyPress
        ' The quantity box uses Database.NumbersOnly, while the price and rate boxes below share
        ' Database.NumberKey.
        Database.NumbersOnly(e)
    End Sub

    Private Sub TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRate.KeyPress, txtCash.KeyPress, txtStock.KeyPress, txtURt.KeyPress, txtLRt.KeyPress, txtTax.KeyPress, txtPrem.KeyPress, txtLTP.KeyPress, txtCom.KeyPress
        Database.NumberKey(e)
    End Sub

    Private Sub chkCash_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCash.CheckedChanged
        ' Emptying the box when unticked means ticking again requires a fresh value, which
        ' btnCalc_Click checks.
        If chkCash.Checked = False Then
            txtCash.Text = String.Empty
        End If
    End Sub

    Private Sub chkStock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStock.CheckedChanged
        If chkStock.Checked = False Then
            txtStock.Text = String.Empty
        End If
    End Sub

    Private Sub chkRt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRt.CheckedChanged
        ' All three rights inputs are emptied, including the premium.
        If chkRt.Checked = False Then
            txtURt.Text = String.Empty
            txtLRt.Text = String.Empty
            txtPrem.Text = String.Empty
        End If
    End Sub
End Class
