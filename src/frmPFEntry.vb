''' <summary>
''' Records trades and ledger movements for the account chosen in cmbAcc into the Account table,
''' shows that account's rows in DGV, and deletes, backs up and restores rows. The entry type comes
''' from cmbBS: "P" and "SO" post plain amounts, "BO" posts a scrip row with zero Pr, and "B" and
''' "S" post buys and sells with brokerage taken from Setting. Each add goes through CheckValidity
''' and each delete through a confirmation, then SQL is passed to Crl. When the entry is dated
''' before the account's SET_DT, RecalculateHoldings or RecalculateLedger rewrites the running
''' balance (ComT) and the lot fields (BalQt, XQt, Pft, S_NO) in Trd_Dt then Trd_ID order.
''' brokerageRate and NoEvent are form state shared by these handlers.
''' </summary>
Public Class frmPFEntry
    ''' <summary>
    ''' Brokerage as a fraction, not a percentage. GetBroker sets it and it drives Factor and
    ''' BrokAmt in btnAdd_Click.
    ''' </summary>
    Dim brokerageRate As Double
    ''' <summary>
    ''' Set to True while code fills or selects combo boxes, so cmbAcc_SelectedIndexChanged skips
    ''' its grid reload and brokerage lookup in mid-change.
    ''' </summary>
    Dim NoEvent As Boolean = False

#Region "Validate Data entry"
    Private Sub GetBroker()
        ' Prefixing String.Empty turns a null lookup result into text, so Val yields 0 when
        ' Setting has no row for this BOID.
        brokerageRate = Val(String.Empty & FtchRcd("Brok", "Setting", "BOID = '" & SqlText(cmbAcc.Text) & "'"))
        ' Setting stores a percentage, so a stored 0.5 becomes 0.005 here.
        brokerageRate = brokerageRate / 100
    End Sub

    Private Sub frmPFEntry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Runs only while the grid has focus, so the Delete key in a text box edits text instead
        ' of removing a row.
        If e.KeyCode = Keys.Delete And DGV.Focused Then btnDel.PerformClick()
    End Sub

    ''' <summary>
    ''' The order matters here: combos are filled first, then selected with NoEvent on so the cmbAcc
    ''' handler does not fire early, then GetBroker and ShowDG run once. cmbBS_SelectedIndexChanged
    ''' has no NoEvent check, so selecting index 0 still sets up labels and enabled fields for the
    ''' first entry type.
    ''' </summary>
    Private Sub frmFnZgEntryMntl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Dock = DockStyle.Fill
        FillComboBox(cmbCNam, Connection, "SELECT C_Nam FROM Scriplst", False, False)
        FillComboBox(cmbAcc, Connection, "SELECT BOID FROM Setting", False, False)
        NoEvent = True
        cmbBS.SelectedIndex = 0
        cmbCNam.SelectedIndex = 0
        cmbAcc.SelectedIndex = 0
        NoEvent = False
        ' Starting at today keeps the date inside the 730-day window that CheckValidity enforces.
        DTP.Value = Today
        GetBroker()
        ShowDG()
    End Sub

    ''' <summary>
    ''' Loads every Account row of the selected BOID in Trd_DT, Trd_ID order, the same order the
    ''' recalculation routines walk. Any exception is ignored and the grid keeps its previous data
    ''' source.
    ''' </summary>
    Private Sub ShowDG()
        Try
            NoEvent = True
            Dim dt As New DataTable
            dt.Rows.Clear()
            ' SqlText doubles quotes so a BOID containing an apostrophe still fits inside the
            ' quoted literal.
            Dim daDG As New OleDb.OleDbDataAdapter("SELECT * FROM Account WHERE BOID = '" & SqlText(cmbAcc.Text) & "' Order By Trd_DT, Trd_ID", Connection)
            daDG.Fill(dt)
            ' A new table replaces the old one on each call, so the grid always reflects what is
            ' in the database now.
            DGV.DataSource = dt
            NoEvent = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' txtRate keys go through NumberKey, while txtQt below goes through NumbersOnly, so rate and
    ''' quantity use different key filters.
    ''' </summary>
    Private Sub Default_Inputs(ByVal sender As Object, ByVal ea As System.Windows.Forms.KeyPressEventArgs) Handles txtRate.KeyPress
        NumberKey(ea)
    End Sub

    Private Sub txtQt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
Handles txtQt.KeyPress
        NumbersOnly(e)
    End Sub

    ''' <summary>
    ''' This overload differs from the KeyPress one only by its signature. selectall is late-bound
    ''' on the sender, so focusing either box selects its text and typing replaces it.
    ''' </summary>
    Private Sub Default_Inputs(ByVal sender As Object, ByVal ea As System.EventArgs) Handles txtQt.GotFocus, txtRate.GotFocus
        sender.selectall()
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a '...' SQL literal; A'B becomes A''B.
    ''' Nothing is passed back unchanged.
    ''' </summary>
    Private Function SqlText(ByVal s As String) As String
        If s Is Nothing Then Return s
        Return s.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Turns the dd/MM/yyyy text written by btnExport_Click into MM/dd/yyyy for #...# date
    ''' literals, so day 05 of month 03 becomes 03/05. Text in any other shape makes ParseExact
    ''' throw, and that ends the import in its outer Catch.
    ''' </summary>
    Private Function SqlDate(ByVal s As String) As String
        Dim d As Date = Date.ParseExact(s, "dd/MM/yyyy", Globalization.CultureInfo.CurrentCulture)
        Return d.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
    End Function

#End Region

#Region "Validate Ledger Entry"

    ''' <summary>
    ''' Cleans the inputs in the text boxes themselves, so btnAdd_Click later reads the cleaned
    ''' values. It then refuses entries older than 730 days and checks each entry type in its own
    ''' branch. Every path that returns True has first shown a Yes/No summary that the user did not
    ''' answer with No.
    ''' </summary>
    Function CheckValidity() As Boolean
        Dim Qty As Long
        Dim Rate As Double
        Dim scripName As String
        ' CLng rounds and Val turns non-numeric text into 0, so "12.6" becomes 13 and "abc"
        ' becomes 0.
        txtQt.Text = CLng(Val(txtQt.Text))
        ' Abs makes "-50" into 50, so no later step sees a negative rate.
        txtRate.Text = Math.Abs(Val(txtRate.Text))
        Qty = Val(txtQt.Text)
        Rate = Val(txtRate.Text)
        scripName = cmbCNam.Text
        ' The limit is today minus 730 days, the same rule btnDel_Click applies to deletions.
        If DTP.Value < Today.AddDays(-730) Then
            MsgBox("Entry before Last 2 Yr not allowed", MsgBoxStyle.Critical)
            Return False
        End If

        ' For "BO" only a zero quantity together with a zero amount is refused. Either one alone
        ' may be zero.
        If cmbBS.Text = "BO" Then
            If Qty = 0 And Rate = 0 Then
                MsgBox("Blank Entry not Applicable ", MsgBoxStyle.Exclamation)
                txtQt.Focus()
                txtQt.Text = String.Empty
                Return False

            End If
            ' Answering No cancels the add and leaves the inputs as they are.
            If MsgBox(vbTab & "Inction/Transaction will be done as Below. " & Separator & Separator & _
                      "Account Name : " & cmbAcc.Text & Separator & _
           "Date : " & Format(DTP.Value, "dd/MMM/yyyy") & Separator & _
           cmbBS.Text & "   Scrip/ A/c Name : " & cmbCNam.Text & Separator & _
           "Quantity : " & txtQt.Text & Separator & _
           "Rate : " & txtRate.Text & Separator & _
           "Remark : " & txtRemark.Text, _
                 MsgBoxStyle.YesNo Or MsgBoxStyle.Information) = MsgBoxResult.No Then Return False
            Return True
        ElseIf cmbBS.Text = "P" Or cmbBS.Text = "SO" Then
            If Rate = 0 Then
                MsgBox("Blank Entry not Applicable ", MsgBoxStyle.Exclamation)
                txtRate.Focus()
                txtRate.Text = String.Empty
                Return False

            End If
            If MsgBox(vbTab & "Inction/Transaction will be done as Below. " & Separator & Separator & _
                      "Account Name : " & cmbAcc.Text & Separator & _
           "Date : " & Format(DTP.Value, "dd/MMM/yyyy") & Separator & _
           cmbBS.Text & "   Amount : " & txtRate.Text & Separator & _
           "Remark : " & txtRemark.Text, _
                 MsgBoxStyle.YesNo Or MsgBoxStyle.Information) = MsgBoxResult.No Then Return False
            Return True
        Else

            ' Reached for "B", "S" and any other text in cmbBS. A positive quantity is required.
            If Qty <= 0 Then
                MsgBox("           Invalid Entry ", MsgBoxStyle.Exclamation)
                txtQt.Focus()
                txtQt.Text = String.Empty
                Return False
            End If

            ' The lot size is looked up in BSENSELIST by scrip name.
            Dim lotsize As Long = CInt(FtchRcd("Lot", "BSENSELIST", "C_NAM = '" & SqlText(scripName) & "'"))

            ' An odd lot is only a warning. For example, 150 against a lot of 100 leaves 50, so
            ' the user is asked, and Yes carries on.
            If Qty Mod lotsize <> 0 Then
                If MsgBox("          " & Separator & "In this Scrip - ( " & scripName & " ) Usual Lot Size is Multiple of : " & _
                    lotsize & Separator & _
                    vbTab & vbTab & "Continue??", MsgBoxStyle.Critical Or _
                    MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    txtQt.Focus()
                    txtQt.Text = String.Empty
                    Return False
                End If
            End If
            ' Abs was applied above, so only a zero rate reaches this refusal.
            If Rate <= 0 Then
                MsgBox("           Invalid Rate / Invalid Entry ", MsgBoxStyle.Exclamation)
                txtRate.Focus()
                txtRate.Text = String.Empty
                Return False
            Else
                ' The summary shows the chkBrok state because btnAdd_Click uses it to decide
                ' whether the typed rate is grossed up or has brokerage backed out.
                If MsgBox(vbTab & "Inction/Transaction will be done as Below. " & Separator & Separator & _
                         "Account Name : " & cmbAcc.Text & Separator & _
                         "Date : " & Format(DTP.Value, "dd/MMM/yyyy") & Separator & _
                         cmbBS.Text & "   Scrip : " & cmbCNam.Text & Separator & _
                          "Quantity : " & txtQt.Text & "   Rate : " & txtRate.Text & Separator & _
                          "Brokerage : " & IIf(chkBrok.Checked = True, "Included", "Not Included") & Separator & _
                         "Remark : " & txtRemark.Text, _
                         MsgBoxStyle.YesNo Or MsgBoxStyle.Information) = MsgBoxResult.No Then Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns the ComT of the Account row with the largest s_NO that meets a date rule, and 0 if
    ''' any lookup throws. With an empty Dt the rule is "before this account's SET_DT"; otherwise it
    ''' is "on or before Dt". btnAdd_Click uses the first form for the balance a new row builds on,
    ''' and RecalculateLedger uses the second as its opening balance.
    ''' </summary>
    Private Function FindRate(ByVal boid As String, ByVal Dt As String) As Double
        Dim nm As Double
        Dim Mdt As String
        Dim iMAX As Long
        If Dt = String.Empty Then
            Try
                ' CDate throws when no SET_DT is found, so the Catch turns that case into 0. The
                ' dd/MMM/yyyy text goes into a #...# literal.
                Mdt = Format(CDate(FtchRcd("SET_DT", "Account", "BOID = '" & SqlText(boid) & "'")), "dd/MMM/yyyy")
                iMAX = Val(FtchRcd("MAX(s_NO)", "Account", _
                "SET_DT < #" & Mdt & "# AND BOID = '" & SqlText(boid) & "'"))
                nm = Val(FtchRcd("ComT", "Account", "s_NO = " & iMAX))
            Catch ex As Exception
                nm = 0
            End Try
        Else
            Try
                iMAX = Val(FtchRcd("MAX(s_NO)", "Account", _
                "SET_DT <= #" & Dt & "# AND BOID = '" & SqlText(boid) & "'"))
                nm = Val(FtchRcd("ComT", "Account", "s_NO = " & iMAX))
            Catch ex As Exception
                nm = 0
            End Try
        End If

        Return nm
    End Function

#End Region

#Region "Add Mode"

    ''' <summary>
    ''' Validates the inputs, reads the current balance and whether the entry falls on or after
    ''' settlement, and inserts a row shaped for the entry type. Back-dated entries then trigger a
    ''' recalculation. It ends with UpdLDR(1) and a grid refresh.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Try
            If CheckValidity() = False Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' Every SQL date below uses this dd/MMM/yyyy text inside #...#.
            Dim DT = Format(DTP.Value, "dd/MMM/yyyy")
            Dim BOID As String = cmbAcc.Text
            Dim Quantity As Long = Val(txtQt.Text)
            Dim Rate As Double = Val(txtRate.Text)
            ' oRate and Rate start equal; the chkBrok branch later changes one of them, so the net
            ' and gross prices are both kept.
            Dim oRate As Double = Val(txtRate.Text)
            Dim CNam As String = cmbCNam.Text

            '-----------------------------------
            Dim BrokAmt As Double = 0
            Dim ledgerBalance As Double
            Dim Factor As Double
            Dim Amount As Double
            ' Defaults to True, so a failed lookup below treats the entry as current and skips
            ' recalculation.
            Dim afterSettlement As Boolean = True
            Try
                ' The lookup result is converted to Date. If no row exists, the conversion throws
                ' and the Catch sets a zero balance.
                Dim settleDate As Date = FtchRcd("SET_DT", "Account", "BOID = '" & SqlText(BOID) & "'")
                ' Entries on or after settlement are written directly. Earlier ones change later
                ' rows' balances, so the branches below recalculate for them.
                afterSettlement = DTP.Value >= settleDate
                ledgerBalance = FindRate(BOID, "")
            Catch ex As Exception
                ledgerBalance = 0
                afterSettlement = True
            End Try
            Me.Cursor = Cursors.Default

            'Accumulating Ledger Entry
            If cmbBS.Text = "P" Then
                ' "P" stores the amount in Pr and Tk and lowers the balance: with a balance of
                ' 1000 and an entry of 200, ComT is 800.
                Crl(vbTab & vbTab & "INSERT INTO Account (Trd_Dt, BSD, Pr, Tk, ComT, BOID, Remark) VALUES (#" & _
                    DT & "#, 'P', " & Rate & ", " & Rate & _
                    ", " & (ledgerBalance - Rate) & ", '" & SqlText(BOID) & "', '" & _
                    SqlText(txtRemark.Text) & "')")
                If afterSettlement = True Then
                    MsgBox("Accumulating Ledger Entered", MsgBoxStyle.Information)
                Else
                    MsgBox("CAUTION!!! MOST RECENT SETTLEMENT is looked for" & vbCrLf & _
                           "To add Accumulating Ledger Entry , Recent Settings required.", _
                    MsgBoxStyle.Information)
                    ' Rewrites ComT for this account from the entry date onward.
                    RecalculateLedger(BOID, DT)
                    MsgBox("Rate & Quantity Entries RECALCULATED", MsgBoxStyle.Information)
                End If

            ElseIf cmbBS.Text = "SO" Then
                ' "SO" stores the amount in Cr and raises the balance, so 1000 plus 200 gives a
                ' ComT of 1200.
                Crl(vbTab & vbTab & "INSERT INTO Account (Trd_Dt, BSD, Cr, Tk, ComT, BOID, Remark) VALUES (#" & _
                    DT & "#, 'SO', " & Rate & ", " & Rate & _
                    ", " & (ledgerBalance + Rate) & ", '" & SqlText(BOID) & "', '" & _
                    SqlText(txtRemark.Text) & "')")
                If afterSettlement = True Then
                    MsgBox("Accumulating Ledger Entered", MsgBoxStyle.Information)
                Else
                    MsgBox("CAUTION!!! MOST RECENT SETTLEMENT is looked for" & vbCrLf & _
                           "To add Accumulating Ledger Entry , Recent Settings required.", _
                    MsgBoxStyle.Information)
                    RecalculateLedger(BOID, DT)
                    MsgBox("Rate & Quantity Entries RECALCULATED", MsgBoxStyle.Information)
                End If

            ElseIf cmbBS.Text = "BO" Then
                ' Reuses the highest Trd_ID among this scrip's rows with Qt > 0. The lookup
                ' filters on scrip only. With no such row, the new ID is one above the largest
                ' Trd_ID in the table.
                Dim TrdId As Long = Val(FtchRcd("MAX(Trd_ID)", "Account", _
                "C_Nam = '" & SqlText(CNam) & "' AND Qt > 0"))
                If TrdId = 0 Then TrdId = Val(FtchRcd("MAX(Trd_ID)", "Account", _
                "")) + 1
                ' The "BO" row has BalQt equal to Qt, Pr 0 and XQt 0, and the amount goes in Rate,
                ' oRate and Tk. ComT is the balance plus the amount.
                Crl(vbTab & vbTab _
                    & "INSERT INTO Account (Trd_ID, Trd_Dt, C_Nam, BSD, Qt, Pr, Rate, oRate, ComT, BalQt, XQt, Tk, BOID, Remark) VALUES (" & _
                    TrdId & ", #" & DT & "#, '" & SqlText(CNam) & "', 'BO', " & _
                    Quantity & ", 0, " & _
                    Rate & ", " & Rate & ", " & (ledgerBalance + Rate) & ", " & Quantity & ", 0, " & _
                    Rate & ", '" & SqlText(BOID) & "', '" & SqlText(txtRemark.Text) & "')")
                If afterSettlement = True Then
                    MsgBox("Accumulating Ledger Entered", MsgBoxStyle.Information)
                Else
                    MsgBox("CAUTION!!! MOST RECENT SETTLEMENT is looked for" & vbCrLf & _
                           "To add Accumulating Ledger Entry , Recent Settings required.", _
                    MsgBoxStyle.Information)
                    ' RecalculateHoldings finishes by calling RecalculateLedger, so both lots and
                    ' balances are redone.
                    RecalculateHoldings(BOID, DT, CNam)
                    MsgBox("Rate & Quantity Entries RECALCULATED", MsgBoxStyle.Information)
                End If
            Else

                ' With brokerageRate 0.005, a buy uses 1.005 and a sell uses 0.995.
                If cmbBS.Text = "B" Then Factor = 1 + brokerageRate
                If cmbBS.Text = "S" Then Factor = 1 - brokerageRate
                ' When checked, the typed rate is net and is grossed up: 100 × 1.005 = 100.5. When
                ' unchecked, the typed rate is gross and the net is backed out: 100.5 / 1.005 =
                ' 100.
                If chkBrok.Checked = True Then 'Calculating Brokerage and Stat Duty
                    Rate = oRate * Factor
                Else
                    oRate = Rate / Factor
                End If
                ' With 10 units, Amount is 10 × 100.5 = 1005 and BrokAmt is 100 × 10 × 0.005 = 5.
                Amount = Quantity * Rate  'Amount
                BrokAmt = oRate * Quantity * brokerageRate  'Brokerage
                If cmbBS.Text = "B" Then
                    ' Uses the same Trd_ID rule as the "BO" branch.
                    Dim TrdId As Long = Val(FtchRcd("MAX(Trd_ID)", "Account", _
                    "C_Nam = '" & SqlText(CNam) & "' AND Qt > 0"))
                    If TrdId = 0 Then TrdId = Val(FtchRcd("MAX(Trd_ID)", "Account", _
                    "")) + 1
                    ' A buy opens a lot. BalQt is the full quantity and XQt is its cost (Amount),
                    ' while Pr and Tk hold Amount and ComT falls by Amount.
                    Crl(vbTab & vbTab _
                        & "INSERT INTO Account (Trd_ID, Trd_Dt, C_Nam, BSD, Qt, Rate, oRate, Brok, Pr, Tk, ComT, BalQt, XQt, BOID, Remark) VALUES (" & _
                        TrdId & ", #" & DT & "#, '" & SqlText(CNam) & "', 'B', " & _
                        Quantity & ", " & Rate & ", " & oRate & ", " & BrokAmt & ", " & _
                        Amount & ", " & Amount & ", " & (ledgerBalance - Amount) & ", " & _
                        Quantity & ", " & Amount & ", '" & _
                        SqlText(BOID) & "', '" & SqlText(txtRemark.Text) & "')")
                    If afterSettlement = True Then
                        MsgBox("Accumulating Ledger Entered", MsgBoxStyle.Information)
                    Else
                        MsgBox("CAUTION!!! MOST RECENT SETTLEMENT is looked for" & vbCrLf & _
                               "To add Accumulating Ledger Entry , Recent Settings required.", _
                        MsgBoxStyle.Information)
                        RecalculateHoldings(BOID, DT, CNam)
                        MsgBox("Rate & Quantity Entries RECALCULATED", MsgBoxStyle.Information)
                    End If
                End If

                If cmbBS.Text = "S" Then
                    ' A zero result means this scrip has no row in this account, so there is
                    ' nothing to sell against.
                    Dim TrdId As Long = Val(FtchRcd("MAX(Trd_ID)", "Account", _
                    "C_Nam = '" & SqlText(CNam) & "' AND BOID = '" & SqlText(BOID) & "'"))
                    If TrdId = 0 Then
                        MsgBox("No Buy Entry found for this Scrip", MsgBoxStyle.Information)
                        Exit Sub
                    End If
                    ' Sums the open quantity of this scrip and account up to the chosen Trd_ID and
                    ' the sale date. A sale larger than that sum is refused.
                    Dim HoldQty As Long = Val(FtchRcd("SUM(BalQt)", "Account", _
                    "C_Nam = '" & SqlText(CNam) & "' AND Trd_ID <= " & TrdId & " AND BOID = '" & SqlText(BOID) & _
                    "' AND Trd_Dt <= #" & DT & "#"))
                    If Quantity > HoldQty Then
                        MsgBox("Sell Quantity is more than Holdings", MsgBoxStyle.Information)
                        Exit Sub
                    End If

                    ' For a current sale, buy lots are consumed first-in first-out straight in the
                    ' database.
                    If afterSettlement = True Then
                        Me.Cursor = Cursors.WaitCursor
                        Dim dtSell As New DataTable
                        ' Takes only buy lots that still hold quantity, oldest first by Trd_Dt
                        ' then Trd_ID, which sets the FIFO order.
                        Dim daSell As New OleDb.OleDbDataAdapter("SELECT * FROM Account WHERE BSD = 'B' AND C_Nam = '" & SqlText(CNam) & _
                            "' AND BOID = '" & SqlText(BOID) & "' AND BalQt > 0 ORDER BY Trd_Dt, Trd_ID", Connection)
                        daSell.Fill(dtSell)
                        RowCount = dtSell.Rows.Count
                        Dim LeftQty As Long = Quantity
                        Dim TotalGain As Double = 0
                        Dim Gain As Double = 0
                        Dim RowProfit As Double = 0
                        For RowIndex = 0 To RowCount - 1
                            CurrentRow = dtSell.Rows(RowIndex)
                            ' The sale uses up exactly this lot. Gain is the proceeds less the
                            ' lot's remaining cost XQt: 10 × 110 − 1005 = 95. Pft on the lot
                            ' accumulates across sales.
                            If LeftQty = CurrentRow("BalQt") Then
                                Gain = LeftQty * Rate - CurrentRow("XQt")
                                RowProfit = Gain + CurrentRow("Pft")
                                TotalGain += Gain
                                Crl(CStr("UPDATE Account SET BalQt = 0, XQt = 0, Pft = " & RowProfit & " WHERE ID = " & CurrentRow("ID")))
                                Exit For
                            End If
                            ' The lot is larger than what is left to sell, so it stays open. For a
                            ' lot of 30 at 100.5, selling 10 at 110 gives a gain of 95, BalQt 20
                            ' and XQt 20 × 100.5 = 2010.
                            If LeftQty < CurrentRow("BalQt") Then
                                Gain = LeftQty * Rate - LeftQty * CurrentRow("Rate")
                                RowProfit = Gain + CurrentRow("Pft")
                                TotalGain += Gain
                                Crl(CStr("UPDATE Account SET BalQt = " & (CurrentRow("BalQt") - LeftQty) & ", " & _
                                    "XQt = " & ((CurrentRow("BalQt") - LeftQty) * CurrentRow("Rate")) & ", " & _
                                    "Pft = " & RowProfit & " WHERE ID = " & CurrentRow("ID")))
                                Exit For
                            End If
                            ' The lot is smaller, so it closes at a gain of its BalQt × Rate −
                            ' XQt, and the remainder carries on to the next lot.
                            If LeftQty > CurrentRow("BalQt") Then
                                LeftQty = LeftQty - CurrentRow("BalQt")
                                Gain = CurrentRow("BalQt") * Rate - CurrentRow("XQt")
                                RowProfit = Gain + CurrentRow("Pft")
                                TotalGain += Gain
                                Crl(CStr("UPDATE Account SET BalQt = 0, XQt = 0, Pft = " & RowProfit & " WHERE ID = " & CurrentRow("ID")))
                            End If
                        Next
                        daSell.Dispose()
                        dtSell.Dispose()
                        Me.Cursor = Cursors.Default
                        MsgBox("Holdings Adjusted for the Sale", MsgBoxStyle.Information)
                        UpdLDR(1)
                        ' The sale row stores Amount in Cr and Tk and raises ComT by Amount.
                        ' Profit is the sum of the gains over all lots touched.
                        Crl(vbTab & vbTab _
                            & "INSERT INTO Account (Trd_ID, Trd_Dt, C_Nam, BSD, Qt, Rate, oRate, Brok, Cr, Tk, ComT, Profit, BOID, Remark) VALUES (" & _
                            TrdId & ", #" & DT & "#, '" & SqlText(CNam) & "', 'S', " & _
                            Quantity & ", " & Rate & ", " & oRate & ", " & BrokAmt & ", " & _
                            Amount & ", " & Amount & ", " & (ledgerBalance + Amount) & ", " & _
                            TotalGain & ", '" & SqlText(BOID) & "', '" & _
                            SqlText(txtRemark.Text) & "')")
                    Else
                        MsgBox("CAUTION!!! MOST RECENT SETTLEMENT is looked for" & vbCrLf & _
                               "To add Sale Entry , Holdings are Recalculated.", _
                        MsgBoxStyle.Information)
                        ' A back-dated sale replays this scrip's rows from the sale date through
                        ' RecalculateHoldings.
                        RecalculateHoldings(BOID, DT, CNam)
                    End If
                    MsgBox("Sale Entered", MsgBoxStyle.Information)
                End If
            End If

            '--------------------------------------------------------

            Me.Cursor = Cursors.WaitCursor
            UpdLDR(1)
            ShowDG()
        Catch ex As Exception
            ' Any failure is shown as a message. Rows already passed to Crl before the failure are
            ' not undone here.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    'Accumulating Ledger Transaction
    Private Sub RecalculateLedger(ByVal Bo As String, ByVal Dt As String)
        ' Rebuilds the running balance: each row's ComT is its Cr − Pr plus the previous row's
        ' ComT, and the first row starts from FindRate(Bo, Dt). With an opening of 1000, a row
        ' with Pr 200 gives 800, and a next row with Cr 500 gives 1300.
        Me.Cursor = Cursors.WaitCursor
        UpdLDR(1)
        Dim daT As OleDb.OleDbDataAdapter
        Dim iMAX As Integer
        Dim dts As DataTable
        Dim dtr As OleDb.OleDbCommandBuilder
        Dim openingBalance As Double = FindRate(Bo, Dt)
        ' A zero opening balance means no earlier row was found, so the whole account history is
        ' recomputed from its first row.
        If openingBalance = 0 Then
            CommandText = "SELECT ID, Trd_ID, Trd_Dt, BSD, Pr, Cr, ComT FROM " & _
            "Account WHERE BOID = '" & SqlText(Bo) & "' ORDER BY Trd_DT, Trd_ID"
        Else
            CommandText = "SELECT ID, Trd_ID, Trd_Dt, BSD, Pr, Cr, ComT FROM " & _
                "Account WHERE BOID = '" & SqlText(Bo) & "' AND Trd_DT >= #" & Dt & "# ORDER BY Trd_DT, Trd_ID"
        End If

        dts = New DataTable
        daT = New OleDb.OleDbDataAdapter(CommandText, Connection)
        ' The command builder derives the UPDATE that daT.Update uses from this SELECT, which is
        ' why the key column ID is in the select list.
        dtr = New OleDb.OleDbCommandBuilder(daT)
        daT.Fill(dts)
        iMAX = dts.Rows.Count - 1
        If iMAX < 0 Then Exit Sub
        Dim dr As DataRow
        dr = dts.Rows(0)
        ' A lone row with no opening balance simply takes Cr − Pr.
        If iMAX = 0 And openingBalance = 0 Then
            dr.Item("ComT") = dr.Item("Cr") - dr.Item("Pr")
        Else
            dr = dts.Rows(0)
            dr.Item("ComT") = dr.Item("Cr") - dr.Item("Pr") + openingBalance
            For i As Integer = 1 To iMAX
                dr = dts.Rows(i)
                With dr
                    Dim droldPrev As DataRow = dts.Rows(i - 1)
                    .Item("ComT") = dr.Item("Cr") - dr.Item("Pr") + droldPrev.Item("ComT")
                End With
            Next
        End If
        daT.Update(dts)
        daT.Dispose()
        dts.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Replays this scrip's rows in Trd_Dt, Trd_ID order. Buy lots are reset to full, each sale is
    ''' applied to them first-in first-out again, and rows get an S_NO group that moves up whenever
    ''' the open quantity returns to zero. Changes are saved in one Update, then RecalculateLedger
    ''' runs from the first replayed row's date.
    ''' </summary>
    Private Sub RecalculateHoldings(ByVal Bo As String, ByVal Dt As String, ByVal Scrip As String)
        Me.Cursor = Cursors.WaitCursor
        UpdLDR(1)
        ' Rows whose Trd_ID is at least this value, the highest Trd_ID of the scrip on or before
        ' Dt, are the ones replayed.
        Dim firstTrdId As Integer = Val(FtchRcd("MAX(Trd_ID)", "Account", "C_NAM = '" & SqlText(Scrip) & "' AND Trd_Dt <= #" & Dt & "#"))
        Dim iMax As Integer
        Dim RowProfit As Double
        Dim dts As DataTable
        Dim daT As OleDb.OleDbDataAdapter
        Dim dtr As OleDb.OleDbCommandBuilder
        dts = New DataTable
        daT = New OleDb.OleDbDataAdapter("SELECT * FROM Account WHERE C_Nam = '" & SqlText(Scrip) & _
            "' AND Trd_ID >= " & firstTrdId & " ORDER BY Trd_Dt, Trd_ID", Connection)
        dtr = New OleDb.OleDbCommandBuilder(daT)
        daT.Fill(dts)
        RowCount = dts.Rows.Count - 1
        ' The starting group number is one above the largest Trd_ID in the table. It is also the
        ' upper bound in the lot Select below.
        iMax = Val(FtchRcd("MAX(Trd_ID)", "Account", "")) + 1
        Dim dr As DataRow
        If RowCount >= 0 Then
            dr = dts.Rows(0)
            ' The ledger pass at the end starts from the earliest replayed row, not from the date
            ' passed in.
            Dt = Format(dr.Item("Trd_Dt"), "dd/MMM/yyyy")
        End If
        For RowIndex = 0 To RowCount
            dr = dts.Rows(RowIndex)
            ' A buy is restored to its full quantity and cost (XQt = Tk), its Pft is cleared, and
            ' it joins the current group.
            If dr.Item("BSD") = "B" Then
                dr.Item("BalQt") = dr.Item("Qt")
                dr.Item("XQt") = dr.Item("Tk")
                dr.Item("Pft") = 0
                dr.Item("S_NO") = iMax
            ElseIf dr.Item("BSD") = "S" Then
                ' Finds buy lots in memory for the same scrip and account, oldest first, so the
                ' replay follows the same FIFO order as btnAdd_Click.
                Dim selDr() As DataRow = dts.Select("BSD = 'B' AND C_Nam = '" & SqlText(Scrip) & "' AND BOID = '" & _
                    SqlText(String.Empty & dr.Item("BOID")) & "' AND Trd_ID <= " & iMax, "Trd_Dt, Trd_ID")
                Dim sc As Integer = selDr.Length - 1
                Dim LeftQty As Integer = dr.Item("Qt")
                RowProfit = 0
                Dim TotalGain As Double = 0
                Dim Gain As Double = 0
                For r As Integer = 0 To sc
                    Dim drs As DataRow = selDr(r)
                    ' These three cases match the live sale logic in btnAdd_Click but use the sale
                    ' row's own Rate.
                    If LeftQty = drs.Item("BalQt") Then
                        Gain = LeftQty * dr.Item("Rate") - drs.Item("XQt")
                        RowProfit = Gain + drs.Item("Pft")
                        TotalGain += Gain
                        drs.Item("BalQt") = 0
                        drs.Item("XQt") = 0
                        drs.Item("Pft") = RowProfit
                        Exit For
                    ElseIf LeftQty < drs.Item("BalQt") Then
                        Gain = LeftQty * dr.Item("Rate") - LeftQty * drs.Item("Rate")
                        RowProfit = Gain + drs.Item("Pft")
                        TotalGain += Gain
                        drs.Item("BalQt") = drs.Item("BalQt") - LeftQty
                        drs.Item("XQt") = drs.Item("BalQt") * drs.Item("Rate")
                        drs.Item("Pft") = RowProfit
                        Exit For
                    ElseIf LeftQty > drs.Item("BalQt") Then
                        LeftQty = LeftQty - drs.Item("BalQt")
                        Gain = drs.Item("BalQt") * dr.Item("Rate") - drs.Item("XQt")
                        RowProfit = Gain + drs.Item("Pft")
                        TotalGain += Gain
                        drs.Item("BalQt") = 0
                        drs.Item("XQt") = 0
                        drs.Item("Pft") = RowProfit
                    End If
                Next
                dr.Item("S_NO") = iMax
                dr.Item("Profit") = TotalGain
            ElseIf dr.Item("BSD") = "BO" Then
                ' A "BO" row has its full quantity reopened with zero cost, and Tk is carried as
                ' its Pft.
                dr.Item("BalQt") = dr.Item("Qt")
                dr.Item("XQt") = 0
                dr.Item("Pft") = dr.Item("Tk")
                dr.Item("S_NO") = iMax
            End If
            ' Sums BalQt over the current group. When a position is fully closed, for example buy
            ' 10 and then sell 10, the sum is 0 and the following rows start a new group.
            Dim openQty As Integer = dts.Compute("SUM(BalQt)", "S_NO = " & iMax)
            If openQty = 0 Then iMax += 1
        Next
        daT.Update(dts)
        daT.Dispose()
        dts.Dispose()
        Me.Cursor = Cursors.Default
        ' Holdings are rebuilt first; the ComT chain then runs over every row of the account from
        ' that date.
        RecalculateLedger(Bo, Dt)
    End Sub

#End Region

#Region "Delete Mode"

    ''' <summary>
    ''' Reads the selected grid row by column name, refuses rows older than 730 days, and asks for
    ''' confirmation. It then deletes the row by ID: "P"/"SO" rows are followed by
    ''' RecalculateLedger, and "B"/"S"/"BO" rows by RecalculateHoldings. Any other BSD value deletes
    ''' nothing.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim BOID As String
        Dim BSD As String
        Dim CName As String
        Dim dt As Date
        Dim entryId As Integer
        Dim CQty As Integer
        Dim Dte As String
        Dim TrdNo As Integer
        Try
            ' With no current row, this throws and the Catch shows the message.
            entryId = DGV("clID", DGV.CurrentRow.Index).Value
            TrdNo = DGV("clTrdID", DGV.CurrentRow.Index).Value
            dt = DGV("clDt", DGV.CurrentRow.Index).Value
            Dte = Format(dt, "dd/MMM/yyyy")
            CName = String.Empty & DGV("clCNam", DGV.CurrentRow.Index).Value
            BSD = DGV("clBSD", DGV.CurrentRow.Index).Value
            BOID = DGV("clBOID", DGV.CurrentRow.Index).Value
            CQty = DGV("clQt", DGV.CurrentRow.Index).Value
            If dt < Today.AddDays(-730) Then
                MsgBox("Entry before Last 2 Yr not allowed", MsgBoxStyle.Critical)
                Exit Sub
            End If
            If MsgBox("          Inction Will Be Deleted As Below. " & Separator & Separator & _
                      CName & " - " & BSD & " dated " & Dte, _
                 MsgBoxStyle.YesNo Or MsgBoxStyle.Information) = MsgBoxResult.No Then Exit Sub
            If BSD = "SO" Or BSD = "P" Then
                Crl("DELETE FROM Account WHERE ID = " & entryId)
                MsgBox("Accumulating Ledger Entry Deleted", MsgBoxStyle.Information)
                RecalculateLedger(BOID, Dte)
            ElseIf BSD = "B" Then
                ' RowIndex is reused to hold the open quantity across all rows with this Trd_ID.
                ' If 100 were bought and 40 sold, 60 < 100, so the row is kept until the later
                ' entries are deleted.
                RowIndex = Val(FtchRcd("SUM(BalQt)", "Account", "Trd_ID = " & TrdNo))
                If RowIndex < CQty Then
                    MsgBox("FIRST DELETE BACK DATED ENTRIES!!!", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                Crl("DELETE FROM Account WHERE ID = " & entryId)
                MsgBox("Accumulating Ledger Entry Deleted", MsgBoxStyle.Information)
                RecalculateHoldings(BOID, Dte, CName)
            ElseIf BSD = "S" Then
                Crl("DELETE FROM Account WHERE ID = " & entryId)
                MsgBox("Accumulating Ledger Entry Deleted", MsgBoxStyle.Information)
                RecalculateHoldings(BOID, Dte, CName)
            ElseIf BSD = "BO" Then
                RowIndex = Val(FtchRcd("SUM(BalQt)", "Account", "Trd_ID = " & TrdNo))
                If RowIndex < CQty Then
                    MsgBox("FIRST DELETE BACK DATED ENTRIES!!!", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                Crl("DELETE FROM Account WHERE ID = " & entryId)
                MsgBox("Accumulating Ledger Entry Deleted", MsgBoxStyle.Information)
                RecalculateHoldings(BOID, Dte, CName)
            End If
            MsgBox("Rate & Quantity Entries RECALCULATED", MsgBoxStyle.Information)
            ShowDG()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

#End Region

#Region "On Toggling Stocks/Account Head"

    ''' <summary>
    ''' Clears all three inputs, then enables fields and sets labels for the chosen type. Brokerage
    ''' is forced off for "P", "SO" and "BO" and turned on by default for the others. This runs even
    ''' while NoEvent is True.
    ''' </summary>
    Private Sub cmbBS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBS.SelectedIndexChanged
        txtQt.Text = String.Empty
        txtRate.Text = String.Empty
        txtRemark.Text = String.Empty
        Select Case cmbBS.Text
            Case "SO", "P"
                cmbCNam.Enabled = False
                lblScrip.Enabled = False
                txtQt.Enabled = False
                lblQt.Enabled = False
                lblRt.Text = "Amount"
                chkBrok.Checked = False
                chkBrok.Enabled = False

            Case "BO"
                cmbCNam.Enabled = True
                lblScrip.Enabled = True
                txtQt.Enabled = True
                lblQt.Enabled = True
                ' The quantity box carries the contra account label only for "BO". The Else branch
                ' restores "Quantity".
                lblQt.Text = "Contra A/c"
                lblRt.Text = "Amount"
                chkBrok.Checked = False
                chkBrok.Enabled = False

            Case Else
                cmbCNam.Enabled = True
                lblScrip.Enabled = True
                txtQt.Enabled = True
                lblQt.Enabled = True
                lblQt.Text = "Quantity"
                lblRt.Text = "Rate"
                chkBrok.Checked = True
                chkBrok.Enabled = True
        End Select
    End Sub

#End Region

#Region "Import_Export"

    ''' <summary>
    ''' Copies grid row n back into the inputs; a negative n comes from a header double-click. cmbBS
    ''' is set first because its change handler clears the text boxes, which would wipe values
    ''' filled in earlier.
    ''' </summary>
    Private Sub Display(ByVal n As Integer)
        If n < 0 Then Exit Sub
        cmbBS.Text = DGV("clBSD", n).Value
        DTP.Value = CDate(DGV("clDt", n).Value)
        cmbAcc.Text = DGV("clBOID", n).Value
        txtRemark.Text = String.Empty & DGV("clRemark", n).Value
        cmbCNam.Text = DGV("clCNam", n).Value
        txtQt.Text = DGV("clQt", n).Value
        ' The first three cmbBS items show the grid's cloRate value, and the rest show clTk, both
        ' in N2 format.
        If cmbBS.SelectedIndex < 3 Then
            txtRate.Text = Format(DGV("cloRate", n).Value, "N2")
        Else : txtRate.Text = Format(DGV("clTk", n).Value, "N2")
        End If

    End Sub
    ''' <summary>
    ''' Writes a text file in the form
    ''' "CNt&lt;&gt;counter:Scriplst&lt;&gt;fields:Account&lt;&gt;fields:". It holds up to 19
    ''' Scriplst rows of 18 fields each and the first two fields of one Account row, all
    ''' comma-joined; btnImport_Click reads this same layout.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        If dlgFolder.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Dim FOLDER As String = dlgFolder.SelectedPath
        ' Adds a trailing separator so the file name can be appended directly.
        If Not FOLDER.EndsWith(IO.Path.DirectorySeparatorChar) Then FOLDER = FOLDER & IO.Path.DirectorySeparatorChar
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim daSCR As New OleDb.OleDbDataAdapter("SELECT TOP 19 * FROM Scriplst", Connection)
            Dim dtSCR As New DataTable
            Dim SCRTXT As String = String.Empty
            daSCR.Fill(dtSCR)

            If dtSCR.Rows.Count = 0 Then Throw New Exception("No Entry in Scriplst")

            For Each dr As DataRow In dtSCR.Rows
                ' Exactly 18 fields per row are written, which matches the Step 18 used on import.
                For i As Integer = 0 To 17
                    If i = 1 Then
                        ' Field 1 is written as dd/MM/yyyy because SqlDate parses that exact
                        ' pattern on import.
                        SCRTXT = SCRTXT & Format(dr(i), "dd/MM/yyyy") & ","
                    Else
                        SCRTXT = SCRTXT & dr(i) & ","
                    End If
                Next
            Next
            ' Drops the trailing comma.
            SCRTXT = Mid(SCRTXT, 1, SCRTXT.Length - 1)

            Dim daAcc As New OleDb.OleDbDataAdapter("SELECT TOP 1 * FROM Account", Connection)
            Dim dtAcc As New DataTable
            Dim AccTXT As String = String.Empty
            daAcc.Fill(dtAcc)
            For Each dr As DataRow In dtAcc.Rows
                For i As Integer = 0 To 1
                    AccTXT = AccTXT & dr(i) & ","
                Next
            Next
            AccTXT = Mid(AccTXT, 1, AccTXT.Length - 1)
            ' The file name is built from unpadded date and time parts.
            Dim fn As String = "BackUp_of_Syreren_dated_" & Now.Year & Now.Month & _
            Now.Day & Now.Hour & Now.Minute & _
            Now.Second & ".pfb"
            System.IO.File.WriteAllText(FOLDER & fn, "CNt<>" & FileNumber & ":Scriplst<>" & SCRTXT & _
                                        ":Account<>" & AccTXT & ":")
            Me.Cursor = Cursors.Default
            MsgBox("Backed-Up to " & FOLDER & fn & " SuccessFully")
            daSCR.Dispose()
            daAcc.Dispose()
            dtSCR.Dispose()
            dtAcc.Dispose()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' After two prompts, empties Scriplst and Account, then splits the file's blocks with
    ''' getdBlock. Scriplst is rebuilt 18 fields per row and Account 2 fields per row. Finally
    ''' cmbAcc is refilled with NoEvent on and the grid is reloaded.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        If MsgBox("Save before importing OTHERWISE Data will be lost. " & Separator & _
                  "Continue to import?", MsgBoxStyle.Information Or _
                  MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        dlgOpen.FileName = String.Empty
        dlgOpen.Filter = "Syreren Backup|*.pfb"
        If dlgOpen.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Dim backupFile As String = dlgOpen.FileName
        Me.Cursor = Cursors.WaitCursor
        Try
            If Not System.IO.File.Exists(backupFile) Then Throw New Exception("File Not Found")
            ' Both tables are emptied before the file is read, so a later failure leaves them
            ' empty.
            Crl("DELETE * FROM Scriplst")
            Crl("DELETE * FROM Account")
            Dim AllText As String = System.IO.File.ReadAllText(backupFile)
            Dim CNT As String = String.Empty & getdBlock(AllText, 0, "CNt<>", ":Scriplst", String.Empty, False, False, False)
            Dim ScrpTXT As String = getdBlock(AllText, 0, "Scriplst<>", ":Account", String.Empty, False, False, False)
            Dim AccTXT As String = getdBlock(AllText, 0, "Account<>", ":", String.Empty, False, False, False)
            Dim ScrpPart() As String = ScrpTXT.Split(","c)
            ' Each step takes one exported row of 18 fields. Field 1 goes through SqlDate, and
            ' fields 2, 3, 16 and 17 are quoted text.
            For RowIndex = 0 To ScrpPart.Length - 1 Step 18
                CommandText = "INSERT INTO Scriplst VALUES (" & Val(ScrpPart(RowIndex)) _
                & ", #" & SqlDate(ScrpPart(RowIndex + 1)) _
                & "#, '" & SqlText(ScrpPart(RowIndex + 2)) _
                & "', '" & SqlText(ScrpPart(RowIndex + 3)) _
                & "', " & Val(ScrpPart(RowIndex + 4)) _
                & ", " & Val(ScrpPart(RowIndex + 5)) _
                & ", " & Val(ScrpPart(RowIndex + 6)) _
                & ", " & Val(ScrpPart(RowIndex + 7)) _
                & ", " & Val(ScrpPart(RowIndex + 8)) _
                & ", " & Val(ScrpPart(RowIndex + 9)) _
                & ", " & Val(ScrpPart(RowIndex + 10)) _
                & ", " & Val(ScrpPart(RowIndex + 11)) _
                & ", " & Val(ScrpPart(RowIndex + 12)) _
                & ", " & Val(ScrpPart(RowIndex + 13)) _
                & ", " & Val(ScrpPart(RowIndex + 14)) _
                & ", " & Val(ScrpPart(RowIndex + 15)) _
                & ", '" & SqlText(ScrpPart(RowIndex + 16)) _
                & "', '" & SqlText(ScrpPart(RowIndex + 17)) & "')"
                Crl(CommandText)
            Next
            ' Account errors are reported here, separately, so the Scriplst rows already inserted
            ' remain.
            Try
                Dim AccPart() As String = AccTXT.Split(","c)
                For RowIndex = 0 To AccPart.Length - 1 Step 2
                    ' A field equal to the literal "Trd_Dt" is skipped instead of being parsed as
                    ' a date.
                    If AccPart(RowIndex + 0) <> "Trd_Dt" Then
                        CommandText = "INSERT INTO Account ([Trd_Dt], [Trd_ID]) " & _
                            "VALUES (#" & Format(CDate(AccPart(RowIndex + 0)), "dd/MMM/yyyy") & "#, " & Val(AccPart(RowIndex + 1)) & ")"
                        Crl(CommandText)
                    End If
                Next
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Me.Cursor = Cursors.Default
        ' This message is shown whether or not the import succeeded.
        MsgBox("Data Base is Empty for Scriplst and Account", MsgBoxStyle.Information)
        NoEvent = True
        FillComboBox(cmbAcc, Connection, "SELECT BOID FROM Setting", False, False)
        cmbAcc.SelectedIndex = 0
        NoEvent = False
        ShowDG()
    End Sub

    ''' <summary>
    ''' Skipped while code sets the selection. Otherwise the grid and brokerageRate are refreshed
    ''' for the newly chosen account.
    ''' </summary>
    Private Sub cmbAcc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAcc.SelectedIndexChanged
        If NoEvent Then Exit Sub
        ShowDG()
        GetBroker()
    End Sub

#End Region

#Region "Print Data"
    Private Sub btnPrint1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint1.Click
        ' Opens a print preview of the grid with a red bold title and proportional column widths.
        Dim DoPrint As New DataGridPrinter(DGV)
        With DoPrint
            .SetTitleColor(System.Drawing.Color.Red)
            .SetTitleFont(New Font("Comic Sans MS", 12, FontStyle.Bold, GraphicsUnit.Point))
            .UseProportionalColumns()
            .SetTitle("Data Entries")
            .SetSubtitle("Syreren")
            .SetPageNumbers(True)
            .Print(System.Drawing.Printing.PrintAction.PrintToPreview)
        End With
    End Sub
#End Region

#Region "Export Grid"
    Private Sub btnExHTML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExHTML.Click
        PrintGrid(DGV, "Data Entries")
    End Sub
#End Region

    Private Sub btnSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet.Click
        frmPFSett.Show()
        frmPFSett.BringToFront()
    End Sub

    ''' <summary>
    ''' Double-clicking a row loads its values into the inputs through Display.
    ''' </summary>
    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal E As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        Display(E.RowIndex)
    End Sub
End Class
