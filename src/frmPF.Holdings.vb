' Builds and shows a per-item restocking table on dgvHoldings and keeps the form's totals and the
' frmTCalc panel in step with it. RefreshCSP queries sold quantities, prices and an order quantity
' Pesan, which is the txtPTarget stock level minus current stock, floored at zero. It then adds
' SYS_Pesan, filled by ApplyDiscount from a monthly sales rate cut by the txtTrail percent, and
' SYS_Laba, filled by SubtractPeriodSales as Pesan less the HS entries in a date window.
' LoadDateRange sets that window in _periodStart and _endDate by counting back over days not
' listed in _dailyValues, and ApplyDiscount builds the shared _rowIdList of item codes only while
' it is empty. The event handlers recolor rows, rerun the refreshes, save settings, print a chosen
' grid and copy a clicked row into frmTCalc.
Partial Public Class frmPF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the item query, fills the two computed columns, binds the grid, then writes the money
    ''' totals, the sold quantity and the saved target. The total boxes are written only after the
    ''' query has filled the table, so an exception before that leaves their earlier text in place.
    ''' </summary>
    Public Sub RefreshCSP()
        ApplyProfitRate(cmbAccount.Text)

        Dim salesTotal, costTotal As Double
        ' cmbStep index 0 compares against the selling price; any other index compares against the
        ' purchase price.
        Dim priceField As String = IIf(cmbStep.SelectedIndex = 0, "<=L.HargaJual", "<=L.HargaBeli")

        Dim dayDiff, orderTotal, pendingTotal, soldQty As Double
        Dim DAs As OleDb.OleDbDataAdapter
        Dim Dtb As DataTable
        Dim targetQty As Double
        Dim index As Integer
        Dim groupName As String

        Try
            If cmbAccount.SelectedIndex = 0 Then
                ' Pesan is the txtPTarget level minus stock on hand (CSP opening stock plus BM
                ' receipts minus DJ sales), never below 0. With target 100, opening 20, received
                ' 30 and sold 15, stock is 35 and Pesan is 65; with stock 120 it is 0. Val puts
                ' the target in as a bare number, so empty text gives 0.
                Database.CommandText = "SELECT " & _
                        "L.NamaBarang as [Nama Barang] " & _
                        ",L.KodeBarang as [Kode Barang] " & _
                        ",L.HargaBeli as [Harga Beli] " & _
                        ",L.HargaJual as [Harga Jual] " & _
                        ",L.Satuan as [Satuan] " & _
                        ",Sum(DJ.Qty) as [Jual] " & _
                        ",Min(J.TanggalTransaksi) as [Tanggal Transaksi] " & _
                        ",if(" & Val(txtPTarget.Text) & "-(IfNul(CSP.StockAwal,0)+Sum(IfNul(BM.Qty,0))-Sum(IfNul(DJ.Qty,0))" & _
                        ")>0," & Val(txtPTarget.Text) & "-(IfNul(CSP.StockAwal,0)+Sum(IfNul(BM.Qty,0))-Sum(IfNul(DJ.Qty,0))" & _
                        "),0) as [Pesan] " & _
                        "FROM L " & _
                        "INNER JOIN DJ on L.KodeBarang=DJ.KodeBarang " & _
                        "INNER JOIN J on DJ.NoFaktur=J.NoFaktur " & _
                        "LEFT JOIN CSP on L.KodeBarang=CSP.KodeBarang " & _
                        "LEFT JOIN BM on BM.KodeBarang=L.KodeBarang Where " & _
                        "L.StockAwal>" & _commissionRate & " or 0<=0" & _
                        " Group by L.NamaBarang " & _
                        ",L.KodeBarang " & _
                        ",L.HargaBeli " & _
                        ",L.HargaJual " & _
                        ",L.Satuan " & _
                        ", L.StockAwal " & _
                        ",BM.Qty " & _
                        ",DJ.Qty " & _
                        " Having (asc(" & priceField & ")=Asc(L.HargaJual))"
            Else
                ' Same query as above plus one Having term whose ? placeholder is bound to
                ' cmbAccount.Text once the adapter exists.
                Database.CommandText = "SELECT " & _
                        "L.NamaBarang as [Nama Barang] " & _
                        ",L.KodeBarang as [Kode Barang] " & _
                        ",L.HargaBeli as [Harga Beli] " & _
                        ",L.HargaJual as [Harga Jual] " & _
                        ",L.Satuan as [Satuan] " & _
                        ",Sum(DJ.Qty) as [Jual] " & _
                        ",Min(J.TanggalTransaksi) as [Tanggal Transaksi] " & _
                        ",if(" & Val(txtPTarget.Text) & "-(IfNul(CSP.StockAwal,0)+Sum(IfNul(BM.Qty,0))-Sum(IfNul(DJ.Qty,0))" & _
                        ")>0," & Val(txtPTarget.Text) & "-(IfNul(CSP.StockAwal,0)+Sum(IfNul(BM.Qty,0))-Sum(IfNul(DJ.Qty,0))" & _
                        "),0) as [Pesan] " & _
                        "FROM L " & _
                        "INNER JOIN DJ on L.KodeBarang=DJ.KodeBarang " & _
                        "INNER JOIN J on DJ.NoFaktur=J.NoFaktur " & _
                        "LEFT JOIN CSP on L.KodeBarang=CSP.KodeBarang " & _
                        "LEFT JOIN BM on BM.KodeBarang=L.KodeBarang Where " & _
                        "L.StockAwal>" & _commissionRate & " or 0<=0" & _
                        " Group by L.NamaBarang " & _
                        ",L.KodeBarang " & _
                        ",L.HargaBeli " & _
                        ",L.HargaJual " & _
                        ",L.Satuan " & _
                        ", L.StockAwal " & _
                        ",BM.Qty " & _
                        ",DJ.Qty " & _
                        " Having (asc(" & priceField & ")=Asc(L.HargaJual)) and (" & _
                        "?<=DJ.Qty)"
            End If

            DAs = New OleDb.OleDbDataAdapter(Database.CommandText, Database.Connection)
            ' The parameter is added only for the query that holds the ? placeholder; OleDb
            ' matches such placeholders by position, so the count must equal the placeholders.
            If cmbAccount.SelectedIndex <> 0 Then
                DAs.SelectCommand.Parameters.AddWithValue("?", cmbAccount.Text)
            End If
            Dtb = New DataTable
            DAs.Fill(Dtb)
            ' Added after Fill, so both columns start as DBNull in every row; typing them Double
            ' lets the Compute sums below treat them as numbers.
            Dtb.Columns.Add(New DataColumn("SYS_Pesan", System.Type.GetType("System.Double")))
            Dtb.Columns.Add(New DataColumn("SYS_Laba", System.Type.GetType("System.Double")))

            ' With no rows, the date Min in ApplyDiscount would be DBNull and a fresh id list
            ' would stay empty, so both fillers are skipped and the new columns stay empty.
            If Dtb.Rows.Count > 0 Then
                ' ApplyDiscount writes SYS_Pesan while SubtractPeriodSales writes SYS_Laba from
                ' Pesan, so neither reads the other's output.
                ApplyDiscount(Dtb, "SYS_Pesan", String.Empty)
                SubtractPeriodSales(Dtb)
            End If

            dgvHoldings.DataSource = Dtb

            ' Each total starts at 0 from its Dim. On an empty table Sum returns DBNull, the
            ' conversion to Double throws, and the empty Catch leaves that total and the later
            ' ones at 0.
            Try
                ' Sums the per-row products: rows with Jual 3 at 1000 and Jual 2 at 500 give 4000.
                salesTotal = Dtb.Compute("Sum([Jual]*[Harga Jual])", String.Empty)
                costTotal = Dtb.Compute("Sum([Jual]*[Harga Beli])", String.Empty)
                orderTotal = Dtb.Compute("Sum([Pesan])", String.Empty)
                pendingTotal = Dtb.Compute("Sum([SYS_Pesan])", String.Empty) 'Belum datang

                lblTotalPurchase.Text = Dtb.Compute("Sum([SYS_Laba]*[Jual])", String.Empty)
            Catch ex As Exception

            End Try

            ' Format with an empty pattern gives the plain number text, which later lines read
            ' back with Val.
            txtTotalCurrentValue.Text = Format(salesTotal, String.Empty)
            txtTotalBuy.Text = Format(costTotal, String.Empty)
            txtTotalRealised.Text = Format(orderTotal, String.Empty)
            txtTotalUnrealised.Text = Format(pendingTotal, String.Empty)

            ' The shown result adds the outstanding SYS_Pesan to Pesan: 40 plus 25 shows 65 on
            ' green, while 0 or less shows orange-red.
            orderTotal = orderTotal + pendingTotal
            txtTotResult.Text = Format(orderTotal, String.Empty)
            If orderTotal > 0 Then
                txtTotResult.BackColor = Color.LightGreen
            Else
                txtTotResult.BackColor = Color.OrangeRed
            End If

            soldQty = 0
            ' For index 0 the sold quantity is summed over every other cmbAccount item, each
            ' looked up by group or item code; other indexes look up only the selected text.
            ' Single quotes are doubled so a name such as O'Neil stays inside the SQL literal.
            If cmbAccount.SelectedIndex = 0 Then
                For index = 1 To cmbAccount.Items.Count - 1
                    groupName = cmbAccount.Items.Item(index).ToString
                    soldQty = soldQty + Val(Database.FtchRcd("sum(DJ.Qty)", "L", _
                                                           "L.Golongan1='" & groupName.Replace("'", "''") & "' or DJ.KodeBarang='" & groupName.Replace("'", "''") & "' and (DJ.Qty>0 or DJ.Qty<=0)"))
                Next
                dayDiff = CLng(Val(Database.FtchRcd("min(J.TanggalTransaksi)", "L", String.Empty))) - _
                          CLng(Val(Database.FtchRcd("min(J.TanggalTransaksi)", "L", String.Empty)))
            Else
                soldQty = Val(Database.FtchRcd("sum(DJ.Qty)", "L", _
                                              "L.Golongan1='" & cmbAccount.Text.Replace("'", "''") & "' or DJ.KodeBarang='" & cmbAccount.Text.Replace("'", "''") & "' and (DJ.Qty>0 or DJ.Qty<=0)"))
                dayDiff = CLng(Val(Database.FtchRcd("min(J.TanggalTransaksi)", "L", String.Empty & cmbAccount.Text.Replace("'", "''") & "'"))) - _
                          CLng(Val(Database.FtchRcd("min(J.TanggalTransaksi)", "L", String.Empty & cmbAccount.Text.Replace("'", "''") & "'")))
            End If

            ' Both frmTCalc copy handlers read this label back, stripping Rp and commas before
            ' Val.
            lblCredit.Text = Format(soldQty, "Rp#,###,#00") & " pcs"

            ' The saved target is keyed by the cmbAccount text and reads as 0 when none is stored.
            targetQty = Database.ReadSetting(String.Empty & cmbAccount.Text, 0)

            ' The saved target only rises: stored 100 against 150 saves and uses 150, while a
            ' stored 200 is kept.
            If targetQty < soldQty + costTotal Then
                targetQty = soldQty + costTotal
                Database.SaveSetting(String.Empty & cmbAccount.Text, targetQty)
            End If

            ' The txtTrail percent reduces the shown target only; the saved value keeps the full
            ' amount. For example, 120 with 10 shows 108.
            targetQty = targetQty - (targetQty * Val(txtTrail.Text) / 100)
            lblAsStop.Text = Format(targetQty, "Rp#,###,#00") & " pcs"

            lblGrandTotal.Text = Format(soldQty + costTotal, "Rp#,###,#00") & " pcs"
            lblInvested.Text = Format(dayDiff, "Rp#,###,#00") & " pcs"
            ' Reads the two shown totals back from text: 65 over 4000 gives 1.625. A zero current
            ' value yields a Double infinity or NaN rather than an exception.
            txtTotalProfit.Text = Format(Val(txtTotResult.Text) / Val(txtTotalCurrentValue.Text) * 100, String.Empty)

            DAs.Dispose()
            Dtb.Dispose()

        Catch ex As Exception
            ' The match is case-insensitive through ToLower: messages containing truncate,
            ' divide_zero or sinkron are dropped silently, and any other error shows a critical
            ' box.
            If ex.Message.ToLower.IndexOf("truncate") < 0 AndAlso _
                   ex.Message.ToLower.IndexOf("divide_zero") < 0 AndAlso ex.Message.ToLower.IndexOf("sinkron") < 0 Then
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Writes into targetColumn each item's monthly sales rate cut by the txtTrail percent, and
    ''' when orderColumn is given also raises SYS_Pesan into it. Sales come from DJ joined to J,
    ''' limited to the codes in _rowIdList and to dates from the table's earliest Tanggal Transaksi.
    ''' </summary>
    Private Sub ApplyDiscount(ByVal table As DataTable, ByVal targetColumn As String, ByVal orderColumn As String)
        Dim discount As Double = Val(txtTrail.Text)
        Dim share As Double = Val(txtPTarget.Text)
        Dim salesAdapter As OleDb.OleDbDataAdapter
        Dim firstDate As Date
        Dim qty As Double
        Dim salesTable As DataTable

        ' The id list is built only while empty, so later calls reuse the first table's codes.
        ' Codes A and B become 'A','B' once Substring drops the leading comma. The loop variable
        ' is the shared Database.CurrentRow, which still holds the last row afterwards.
        If _rowIdList = String.Empty Then
            For Each Database.CurrentRow In table.Rows
                _rowIdList = _rowIdList & ",'" & Database.CurrentRow("Kode Barang") & "'"
            Next
            _rowIdList = _rowIdList.Substring(1)
        End If

        firstDate = table.Compute("Min([Tanggal Transaksi])", String.Empty)

        salesTable = New DataTable

        ' Qty is a per-month rate for each code and date: the sum is divided by a day count turned
        ' into months (days/365*12). A sale in the current month uses today's day of month, others
        ' the days since that date; 60 units over 61 days give about 29.9.
        salesAdapter = New OleDb.OleDbDataAdapter("SELECT DJ.KodeBarang " & _
            ", J.TanggalTransaksi " & _
            ", Sum(DJ.Qty)/((IIf(month(J.TanggalTransaksi)=month(getdate()),day(getdate())*1.0,datediff(day,J.TanggalTransaksi,GETDATE())*1.0))/365*12) as Qty " & _
            "from DJ  " & _
            "inner join J on DJ.NoFaktur=J.NoFaktur " & _
            "Group by DJ.KodeBarang " & _
            ", J.TanggalTransaksi " & _
            "Having DJ.KodeBarang in (" & _rowIdList & ") and J.TanggalTransaksi>=#" & _
            Format(firstDate, "MM-dd-yyyy") & "#", Database.Connection)
        salesTable.Clear()
        salesAdapter.Fill(salesTable)
        For Each Database.CurrentRow In table.Rows

            qty = 0

            ' Adds the rates of every sales date on or after this row's first transaction.
            ' Prefixing String.Empty turns a DBNull sum, when nothing matches, into empty text
            ' that Val reads as 0. Dates go month first inside # for the DataTable filter.
            qty = Val(String.Empty & _
                salesTable.Compute("Sum(Qty)", _
                "KodeBarang='" & Database.CurrentRow("Kode Barang") & "' and " & _
                "TanggalTransaksi>=#" & Format(Database.CurrentRow("Tanggal Transaksi"), "MM-dd-yyyy") & "#"))

            ' A positive quantity is cut by the txtTrail percent: 50 with 10 gives 45. Zero,
            ' negative or missing quantities store 0.
            If qty > 0 Then
                Database.CurrentRow(targetColumn) = qty - (qty * discount / 100)
            Else
                Database.CurrentRow(targetColumn) = 0
            End If

            ' RefreshCSP passes an empty orderColumn, so it skips this step. Otherwise SYS_Pesan
            ' is raised by the txtPTarget percent: 20 with 50 gives 30.
            If orderColumn <> String.Empty Then
                Database.CurrentRow(orderColumn) = Database.CurrentRow("SYS_Pesan") + Database.CurrentRow("SYS_Pesan") * share / 100
            End If

        Next

    End Sub

    ''' <summary>
    ''' Fills _dailyValues with the days to skip, then sets _periodStart and _endDate, which
    ''' SubtractPeriodSales uses as its date window. Only the keys matter here; every value added is
    ''' 0.
    ''' </summary>
    Private Sub LoadDateRange()
        Dim currentDay As Date
        Dim text As String = "SELECT * FROM P WHERE JenisPromosi='HQP' and KodeBarang is null"

        Database.Reader = Database.dy(text)

        Dim found, offset As Integer
        Dim parts As String()

        If Database.Reader.HasRows Then
            Database.Reader.Read()
            ' ProgramPromosi holds comma-separated day texts; each gets the current year appended
            ' and is converted to Date through the current culture.
            text = Database.Reader("ProgramPromosi")
            parts = text.Split(","c)
            Database.RowCount = parts.Length - 1
            For Database.RowIndex = 0 To Database.RowCount
                currentDay = parts(Database.RowIndex) & "," & Today.Year
                _dailyValues.Add(currentDay, 0)
            Next
        End If

        'Asal2 Weekend
        For Database.RowIndex = 0 To 30
            ' Marks Saturdays and Sundays among today and the 30 days before it.
            currentDay = Today.AddDays(-Database.RowIndex)
            ' WeekdayName follows the current culture, so the short weekend names of two cultures
            ' are accepted.
            text = WeekdayName(Weekday(currentDay, FirstDayOfWeek.Sunday), True, FirstDayOfWeek.Sunday)
            If text = "Sab" Or _
                text = "Sun" Or text = "Sat" Or text = "Min" Then

                ' A weekend day already added from ProgramPromosi makes Add throw; the empty Catch
                ' skips it.
                Try
                    _dailyValues.Add(currentDay, 0)

                Catch ex As Exception

                End Try

            End If
        Next

        ' Walks back from today, since offset becomes 0 before first use, counting days not in
        ' _dailyValues and keeping the 4th. On a Wednesday with only weekends marked this gives
        ' the Friday before.
        found = 0
        offset = 1
        Do While True
            offset = offset - 1
            ' Today has no time part, so ContainsKey matches the midnight Date keys.
            currentDay = Today.AddDays(offset)
            If Not _dailyValues.ContainsKey(currentDay) Then
                found = found + 1
                If found = 4 Then
                    Exit Do
                End If
            End If
        Loop

        _periodStart = currentDay

        ' Same walk to the 10th unmarked day. From that Wednesday it lands on the Thursday 13 days
        ' back, so _endDate is the earlier bound and _periodStart the later one.
        found = 0
        offset = 1
        Do While True
            offset = offset - 1
            currentDay = Today.AddDays(offset)
            If Not _dailyValues.ContainsKey(currentDay) Then
                found = found + 1
                If found = 10 Then
                    Exit Do
                End If
            End If
        Loop

        _endDate = currentDay

    End Sub

    ''' <summary>
    ''' Sets SYS_Laba to Pesan less the HS total of the item's HQP rows in P within the window. With
    ''' Pesan 65 and HS totalling 20 it stores 45; with no matching rows or a total of 0 or less it
    ''' stores Pesan unchanged.
    ''' </summary>
    Private Sub SubtractPeriodSales(ByVal table As DataTable)
        Dim Ad As OleDb.OleDbDataAdapter
        Dim query As String
        Dim qty As Double
        Dim Dtb As DataTable

        ' The bounds are joined as Date text between # marks, and >= with <= keeps both end days
        ' in the window.
        query = "SELECT P.Tanggal, P.KodeBarang, P.HS FROM P WHERE P.JenisPromosi='HQP' and P.Tanggal>=#" & _
            _endDate & "# and P.Tanggal<=#" & _periodStart & "#"

        Ad = New OleDb.OleDbDataAdapter(query, Database.Connection)

        Dtb = New DataTable

        Dtb.Clear()
        Ad.Fill(Dtb)

        For Each Database.CurrentRow In table.Rows
            qty = 0
            qty = Val(String.Empty & _
                         Dtb.Compute("Sum(HS)", _
                   "KodeBarang='" & Database.CurrentRow("Kode Barang") & "'"))

            If qty > 0 Then
                Database.CurrentRow("SYS_Laba") = Database.CurrentRow("Pesan") - qty
            Else
                Database.CurrentRow("SYS_Laba") = Database.CurrentRow("Pesan")
            End If

        Next

    End Sub

    ''' <summary>
    ''' Colors every cell of a row by comparing its Pesan with SYS_Laba: light red when Pesan is
    ''' larger, light green when smaller, light blue when equal, with blue text in all cases. After
    ''' SubtractPeriodSales, red marks items with HS in the window and blue items without.
    ''' </summary>
    Private Sub ColorRowByComparison(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvHoldings.CellFormatting
        If dgvHoldings("Pesan", e.RowIndex).Value > _
            dgvHoldings("SYS_Laba", e.RowIndex).Value Then
            e.CellStyle.BackColor = Color.FromArgb(255, 192, 192)
            e.CellStyle.SelectionBackColor = Color.FromArgb(255, 230, 230)
        ElseIf dgvHoldings("Pesan", e.RowIndex).Value < _
             dgvHoldings("SYS_Laba", e.RowIndex).Value Then
            e.CellStyle.BackColor = Color.FromArgb(192, 255, 192)
            e.CellStyle.SelectionBackColor = Color.FromArgb(230, 255, 230)
        ElseIf dgvHoldings("Pesan", e.RowIndex).Value = _
             dgvHoldings("SYS_Laba", e.RowIndex).Value Then
            e.CellStyle.BackColor = Color.FromArgb(192, 192, 255)
            e.CellStyle.SelectionBackColor = Color.FromArgb(230, 230, 255)
        End If
        e.CellStyle.ForeColor = Color.Blue
        e.CellStyle.SelectionForeColor = Color.Blue

    End Sub

    ''' <summary>
    ''' Shared by four controls; while _isInitialized is True their changes skip RefreshPF.
    ''' </summary>
    Private Sub HandleRefresh(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbScrip.SelectedIndexChanged, cmbShow.SelectedIndexChanged, dtpFrom.ValueChanged, dtpTo.ValueChanged
        If _isInitialized Then
            Exit Sub
        End If
        Me.RefreshPF()
    End Sub

    ''' <summary>
    ''' Runs when cmbAccount changes. Totals go to 0 and labels to kosong first, so a refresh that
    ''' stops on an error does not leave the previous account's figures showing; the four loads then
    ''' run in this order.
    ''' </summary>
    Private Sub OnResetClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAccount.SelectedIndexChanged
        If _isInitialized Then
            Exit Sub
        End If
        txtTotalCurrentValue.Text = 0
        txtTotalBuy.Text = 0
        txtTotalRealised.Text = 0
        txtTotalUnrealised.Text = 0
        txtTotResult.Text = 0
        lblInvested.Text = "kosong"
        lblCredit.Text = "kosong"
        lblGrandTotal.Text = "kosong"
        Me.RefreshCSP()
        Me.RefreshPF()
        Me.LoadMonthlyTotals()
        Me.LoadYearlyTotals()
    End Sub

    ''' <summary>
    ''' Copies the clicked row into txtSyreRenmount and, only while frmTCalc is open, into its
    ''' boxes. A header click gives RowIndex -1, and the resulting exception is swallowed by the
    ''' empty Catch.
    ''' </summary>
    Private Sub CopyRowToPanel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvHoldings.CellMouseClick
        Try
            txtSyreRenmount.Text = dgvHoldings(0, e.RowIndex).Value

            If My.Forms.frmTCalc.Visible Then
                Dim amountText As String
                ' Val stops at the first non-numeric character, so Rp1,234 pcs becomes 1234 once
                ' Rp and commas are removed.
                amountText = lblCredit.Text.Replace("Rp", String.Empty)
                amountText = amountText.Replace(",", String.Empty)
                ' frmTCalc has no amount and rate options: its investment panel always computes.
                'My.Forms.CalculatorForm.AmountOption.Checked = True
                'My.Forms.CalculatorForm.RateOption.Checked = True
                My.Forms.frmTCalc.InvestmentBox.Text = Val(amountText)
                My.Forms.frmTCalc.CommissionBox.Text = _commissionRate * 100
                My.Forms.frmTCalc.LastTradePriceBox.Text = dgvHoldings("Harga Jual", e.RowIndex).Value
                My.Forms.frmTCalc.BuyQuantityBox.Text = Format(dgvHoldings("Pesan", e.RowIndex).Value, String.Empty)
                My.Forms.frmTCalc.BringToFront()
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same copy as above, taken from dgvCart and only for rows whose HQP is above 0. And evaluates
    ''' both sides, so the cart cell is read even while frmTCalc is hidden; any error, such as a
    ''' header click, is swallowed.
    ''' </summary>
    Private Sub CopyPositiveRowToPanel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvCart.CellMouseClick
        Try
            If My.Forms.frmTCalc.Visible And _
                dgvCart("HQP", e.RowIndex).Value > 0 Then
                Dim amountText As String
                amountText = lblCredit.Text.Replace("Rp", String.Empty)
                amountText = amountText.Replace(",", String.Empty)
                ' frmTCalc has no amount and rate options: its investment panel always computes.
                'My.Forms.CalculatorForm.AmountOption.Checked = True
                'My.Forms.CalculatorForm.RateOption.Checked = True
                My.Forms.frmTCalc.InvestmentBox.Text = Val(amountText)
                My.Forms.frmTCalc.CommissionBox.Text = _commissionRate * 100
                My.Forms.frmTCalc.LastTradePriceBox.Text = dgvCart("Harga Jual", e.RowIndex).Value
                My.Forms.frmTCalc.BuyQuantityBox.Text = Format(dgvCart("HQP", e.RowIndex).Value, String.Empty)
                My.Forms.frmTCalc.BringToFront()
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The grid follows the cmbPrint item order, so reordering its items changes what prints; the
    ''' selected item's text becomes the title and output goes to a preview.
    ''' </summary>
    Private Sub PrintPreview(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click, btnPrint2.Click
        Dim grid As DataGridView = Nothing

        Select Case cmbPrint.SelectedIndex
            Case 0 : grid = dgvHoldings
            Case 1 : grid = dgvCart
            Case 2 : grid = dgvMain2
            Case 3 : grid = dgvYearly
        End Select

        Dim printer As New DataGridPrinter(grid)
        With printer
            .SetTitleColor(Color.Red)
            .SetTitleFont(New Font("Tahoma", 12, FontStyle.Bold, GraphicsUnit.Point))
            .UseProportionalColumns()
            .SetTitle(cmbPrint.Text)
            .SetSubtitle("Syreren Menu")
            .SetPageNumbers(True)
            .Print(System.Drawing.Printing.PrintAction.PrintToPreview)
        End With
    End Sub

    ''' <summary>
    ''' Close runs the form's closing events before Dispose releases it.
    ''' </summary>
    Private Sub ExitForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Both percentages must be above 0; Val reads empty or non-numeric text as 0, so such input is
    ''' refused and focus moves to that box. The settings are saved before refreshing, and the wait
    ''' cursor covers both refreshes.
    ''' </summary>
    Private Sub SaveAndRefresh(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If Val(txtTrail.Text) <= 0 Then
            MsgBox("Isi % Cadangan", MsgBoxStyle.OkOnly)
            txtTrail.Focus()
            Exit Sub
        End If
        If Val(txtPTarget.Text) <= 0 Then
            MsgBox("Isi Stok", MsgBoxStyle.OkOnly)
            txtPTarget.Focus()
            Exit Sub
        End If

        Database.SaveSetting(String.Empty, txtPTarget.Text)
        Database.SaveSetting(String.Empty, txtTrail.Text)
        Database.SaveSetting(String.Empty, cmbStep.SelectedIndex)

        Me.Cursor = Cursors.WaitCursor

        Me.RefreshCSP()
        Me.RefreshPF()

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub HandleKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTrail.KeyPress, txtPTarget.KeyPress
        Database.NumberKey(e)
    End Sub

    ''' <summary>
    ''' BringToFront raises an already open frmTCalc; the two copy handlers fill it only while it is
    ''' Visible.
    ''' </summary>
    Private Sub ShowMainWindow(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTradeCheck.Click
        My.Forms.frmTCalc.Show()
        My.Forms.frmTCalc.BringToFront()
    End Sub
End Class
