Imports System.Drawing.Printing

''' <summary>
''' The portfolio windows: entry (frmPFEntry), tariffs (frmPFSett), summary (frmPFSum) and the
''' portfolio (frmPF).
''' </summary>
Public Class PortfolioTests

    ' ---- helpers ----

    ''' <summary>
    ''' Account ACC1 (brokerage in percent) and scrip ACME (lot 1), no entries; the entry window open.
    ''' </summary>
    Private Shared Function EntryWindow(Optional ByVal brokerage As Double = 0) As frmPFEntry
        ' Seeds account ACC1 in Setting with the brokerage percent and scrip ACME in both Scriplst
        ' and BSENSELIST, so entries for ACME under ACC1 can be made and priced.
        Fresh("Account,Setting,Scriplst,BSENSELIST",
              "INSERT INTO Setting (BOID, Brok) VALUES ('ACC1', " & brokerage & ")",
              "INSERT INTO Scriplst (ID, F1, C_Nam, F3, F4, F16) VALUES (7, '2024-03-05 00:00:00', 'ACME', 'Metals', 95, 'A')",
              "INSERT INTO BSENSELIST (C_NAM, Lot) VALUES ('ACME', 1)")
        Return Opened(Of frmPFEntry)()
    End Function

    ''' <summary>
    ''' Enters one line, answering every question with Yes; returns the messages shown.
    ''' </summary>
    Private Shared Function Enter(ByVal f As frmPFEntry, ByVal kind As String, ByVal qty As String, ByVal rate As String, Optional ByVal daysAgo As Integer = 0) As List(Of String)
        ' Fills the window's fields first, then presses Add; the kind code (B, S, BO, SO, P) picks
        ' buy, sell, opening holding or a ledger line, and ledger lines pass an empty quantity.
        f.cmbBS.Text = kind
        ' Back-dates the trade by daysAgo days, so several entries land in a known date order and
        ' the two-year limit can be crossed.
        f.DTP.Value = Today.AddDays(-daysAgo)
        f.txtQt.Text = qty : f.txtRate.Text = rate
        Return Answering(DialogResult.Yes, Sub() f.btnAdd.PerformClick())
    End Function

    Private Shared Function Entries(ByVal column As String, ByVal condition As String) As Double
        ' Concatenating with String.Empty turns a missing value into an empty string, which Val
        ' reads as 0, so the asserts can compare against 0 when no row matches.
        Return Val(String.Empty & Database.FtchRcd(column, "Account", condition))
    End Function

    ''' <summary>
    ''' Runs the action while a file or folder dialog is answered with the path.
    ''' </summary>
    Private Shared Sub Choosing(ByVal path As String, ByVal action As Action)
        ' A Windows Forms timer ticks on the UI thread, so it still fires while the modal dialog
        ' opened by the action runs its own message loop.
        Dim timer As New Windows.Forms.Timer()
        timer.Interval = 100
        AddHandler timer.Tick, Sub()
                                   ' The open forms are copied to a list first, because pressing
                                   ' OK closes a form and would change the collection being looped
                                   ' over.
                                   For Each g As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If Not g.GetType().FullName.Contains("CommonDialog") Then Continue For
                                       For Each c As Control In g.Controls
                                           ' Only a control of exactly type ComboBox, and only
                                           ' while its text is still empty, receives the path, so
                                           ' a subclassed combo or a field already filled is left
                                           ' alone.
                                           If TypeOf c Is ComboBox AndAlso c.GetType() Is GetType(ComboBox) AndAlso c.Text = String.Empty Then c.Text = path
                                       Next
                                       ' First throws if the dialog has neither an OK nor an Open
                                       ' button, so an unexpected dialog fails the test instead of
                                       ' hanging.
                                       g.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK" OrElse b.Text = "Open").PerformClick()
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            ' Stopping in Finally keeps the timer from answering dialogs opened later, even when
            ' the action throws.
            timer.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' Presses a print-preview button; the preview is closed as soon as it shows. True when the
    ''' preview showed, or when the printing system reports that this machine has no printer.
    ''' </summary>
    Private Shared Function Previewed(ByVal button As Button) As Boolean
        Dim shown As Boolean = False
        Dim ex As Exception = Nothing
        ' The handler runs when the preview appears; it records that it showed and closes it so
        ' the print button's call can return.
        WithDialog(Of PrintPreviewDialog)(Sub(d)
                                              shown = True
                                              d.Close()
                                          End Sub, Sub() ex = Record.Exception(Sub() button.PerformClick()))
        Return shown OrElse TypeOf ex Is InvalidPrinterException
    End Function

    ''' <summary>
    ''' The portfolio window as frmMDI shows it. Its Load stops at the hidden SQL of the account
    ''' list and the holdings query fails; both are answered as a user does.
    ''' </summary>
    Private Shared Function PortfolioWindow() As frmPF
        Dim f As New frmPF()
        Answering(DialogResult.OK, Sub()
                                       ' DoEvents lets the Load handler and the queued messages
                                       ' run while OK is still being given to the messages they
                                       ' raise.
                                       f.Show()
                                       Application.DoEvents()
                                   End Sub)
        Return f
    End Function

    ' ---- Portfolio Entry ----

    <Fact>
    Public Sub SellIsMatchedAgainstTheOpenBuyLotsFirstInFirstOut()
        Dim f = EntryWindow()
        Enter(f, "B", "100", "10", 2)
        Enter(f, "B", "100", "12", 1)
        Dim said = Enter(f, "S", "150", "15")
        Assert.Contains(said, Function(s) s.Contains("Sale Entered"))
        ' First in, first out: the sale takes all 100 of the lot at 10, for a profit of 100 × 5 =
        ' 500, then 50 of the lot at 12, for 50 × 3 = 150, giving 650.
        Assert.Equal(650.0, Entries("Profit", "BSD = 'S'"))
        Assert.Equal(0.0, Entries("BalQt", "BSD = 'B' AND Rate = 10"))
        Assert.Equal(50.0, Entries("BalQt", "BSD = 'B' AND Rate = 12"))
        ' XQt holds the remaining quantity times the rate: 50 × 12 = 600 on the partly sold lot.
        Assert.Equal(600.0, Entries("XQt", "BSD = 'B' AND Rate = 12"))
        ' Two buys plus the sale make three grid rows.
        Assert.Equal(3, f.DGV.Rows.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub SellOfMoreThanTheHoldingIsRefused()
        Dim f = EntryWindow()
        Enter(f, "B", "100", "10")
        Dim said = Enter(f, "S", "101", "15")
        Assert.Contains(said, Function(s) s.Contains("Sell Quantity is more than Holdings"))
        ' The refused sale leaves no S row behind.
        Assert.Equal(0.0, Entries("COUNT(*)", "BSD = 'S'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub BrokerageOfTheAccountIsAddedOrTakenOutOfTheRate()
        Dim f = EntryWindow(1)
        Enter(f, "B", "100", "10")
        ' At 1 percent, a buy rate of 10 becomes 10 × 1.01 = 10.1, and the brokerage on 100 × 10
        ' is 10.
        Assert.Equal(10.1, Entries("Rate", "ID = 1"), 6)
        Assert.Equal(10.0, Entries("Brok", "ID = 1"), 6)
        ' With brokerage unticked, the typed 10.1 is taken as already holding the 1 percent: oRate
        ' is 10.1 / 1.01 = 10 and Tk is 100 × 10.1 = 1010.
        f.cmbBS.Text = "B" : f.chkBrok.Checked = False
        f.txtQt.Text = "100" : f.txtRate.Text = "10.1"
        Answering(DialogResult.Yes, Sub() f.btnAdd.PerformClick())
        Assert.Equal(10.0, Entries("oRate", "ID = 2"), 6)
        Assert.Equal(1010.0, Entries("Tk", "ID = 2"), 6)
        f.Close()
    End Sub

    <Fact>
    Public Sub OpeningHoldingCountsInTheHolding()
        Dim f = EntryWindow()
        Enter(f, "BO", "50", "500")
        Assert.Equal(50.0, Entries("BalQt", "BSD = 'BO' AND C_Nam = 'ACME'"))
        ' For an opening holding, Tk is the rate itself, 500, not 50 × 500.
        Assert.Equal(500.0, Entries("Tk", "BSD = 'BO'"))
        ' A sale against the opening holding alone finds no buy lots to match.
        Assert.Contains(Enter(f, "S", "30", "600"), Function(s) s.Contains("Sale Entered"))
        f.Close()
    End Sub

    <Fact>
    Public Sub DeletingALedgerEntryRecalculatesTheRunningBalance()
        Dim f = EntryWindow()
        Enter(f, "SO", "", "1000", 3)
        Enter(f, "P", "", "300", 2)
        Enter(f, "SO", "", "200", 1)
        ' The rows follow the trade dates (3, 2 and 1 days ago), so row 1 is the P payment of 300.
        f.DGV.CurrentCell = f.DGV("clRate", 1)
        Dim said = Answering(DialogResult.Yes, Sub() f.btnDel.PerformClick())
        Assert.Contains(said, Function(s) s.Contains("Accumulating Ledger Entry Deleted"))
        Assert.Equal(0.0, Entries("COUNT(*)", "BSD = 'P'"))
        ' After the payment is removed, the running balance is 1000, then 1000 + 200 = 1200, where
        ' it had been 700 and 900.
        Assert.Equal(1000.0, Entries("ComT", "Cr = 1000"))
        Assert.Equal(1200.0, Entries("ComT", "Cr = 200"))
        ' Deleting the only buy of a scrip still recalculates the balance.
        Enter(f, "B", "10", "10", 2)
        Enter(f, "SO", "", "500")
        ' In date order the rows are now SO 1000, the buy, SO 200 and SO 500, so row 1 is the buy.
        f.DGV.CurrentCell = f.DGV("clRate", 1)
        Answering(DialogResult.Yes, Sub() f.btnDel.PerformClick())
        ' With the buy gone, the running balance is 1000 + 200 + 500 = 1700.
        Assert.Equal(1700.0, Entries("ComT", "Cr = 500"))
        f.Close()
    End Sub

    <Fact>
    Public Sub DeletingASaleGivesTheLotsBack()
        Dim f = EntryWindow()
        Enter(f, "B", "100", "10", 2)
        Enter(f, "B", "100", "12", 1)
        Enter(f, "S", "150", "15")
        ' Row 2 is the sale, after the two earlier buys.
        f.DGV.CurrentCell = f.DGV("clRate", 2)
        Answering(DialogResult.Yes, Sub() f.btnDel.PerformClick())
        Assert.Equal(0.0, Entries("COUNT(*)", "BSD = 'S'"))
        Assert.Equal(200.0, Entries("SUM(BalQt)", "BSD = 'B'"))
        ' Both lots are whole again: 100 + 100 = 200 units and 100 × 10 + 100 × 12 = 2200.
        Assert.Equal(2200.0, Entries("SUM(XQt)", "BSD = 'B'"))
        ' The balance is recalculated from the first buy left, dated the 2nd of January.
        Dim jan As String = "'" & (Today.Year - 1) & "-01-0"
        ' Replaces every entry with a hand-written ledger; the SO of the 9th carries 1350, which
        ' is 1000 − 100 − 50 + 500.
        Fresh("Account", "INSERT INTO Account (Trd_Dt, BSD, Cr, ComT, S_NO, SET_DT, BOID) VALUES (" & jan & "1 00:00:00', 'SO', 1000, 1000, 1, " & jan & "1 00:00:00', 'ACC1')",
              "INSERT INTO Account (Trd_Dt, Trd_ID, C_Nam, BSD, Qt, Pr, BalQt, BOID) VALUES (" & jan & "2 00:00:00', 1, 'ACME', 'B', 10, 100, 10, 'ACC1')",
              "INSERT INTO Account (Trd_Dt, Trd_ID, C_Nam, BSD, Qt, Pr, BalQt, BOID) VALUES (" & jan & "3 00:00:00', 1, 'ACME', 'B', 5, 50, 5, 'ACC1')",
              "INSERT INTO Account (Trd_Dt, BSD, Cr, ComT, BOID) VALUES (" & jan & "9 00:00:00', 'SO', 500, 1350, 'ACC1')")
        f.Close()
        ' The window is reopened so its grid shows the inserted rows; row 2 is then the buy of the
        ' 3rd, worth 50.
        f = Opened(Of frmPFEntry)()
        f.DGV.CurrentCell = f.DGV("clRate", 2)
        Answering(DialogResult.Yes, Sub() f.btnDel.PerformClick())
        ' With that buy deleted, the balance becomes 1000 − 100 + 500 = 1400.
        Assert.Equal(1400.0, Entries("ComT", "Cr = 500"))
        f.Close()
    End Sub

    <Fact>
    Public Sub EntryOlderThanTwoYearsIsRefused()
        Dim f = EntryWindow()
        ' At 731 days back the date is past the two-year window.
        Dim said = Enter(f, "B", "100", "10", 731)
        Assert.Contains(said, Function(s) s.Contains("Entry before Last 2 Yr not allowed"))
        ' The count over the whole Account table shows the refused buy was not stored.
        Assert.Equal(0.0, Entries("COUNT(*)", ""))
        f.Close()
    End Sub

    <Fact>
    Public Sub BackupIsWrittenAndRestored()
        Dim f = EntryWindow()
        Enter(f, "B", "100", "10", 3)
        ' A new folder named from a Guid keeps the single backup file found below apart from
        ' earlier runs.
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "pfbackup" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        f.dlgFolder.SelectedPath = folder
        Answering(DialogResult.OK, Sub() Choosing(folder, Sub() f.btnExport.PerformClick()))
        ' Single also asserts that the export wrote exactly one .pfb file.
        Dim backup As String = IO.Directory.GetFiles(folder, "*.pfb").Single()
        ' Both tables are emptied, so what the asserts read afterwards can only come from the
        ' backup.
        Fresh("Scriplst,Account")
        Answering(DialogResult.Yes, Sub() Choosing(backup, Sub() f.btnImport.PerformClick()))
        Assert.Equal("Metals", Database.FtchRcd("F3", "Scriplst", "C_Nam = 'ACME' AND ID = 7 AND F4 = 95 AND F16 = 'A'"))
        ' Checks that the scrip's date survives the round trip unchanged.
        Assert.Equal(#3/5/2024#, CDate(Database.FtchRcd("F1", "Scriplst", "")))
        Assert.Equal(Today.AddDays(-3), CDate(Database.FtchRcd("Trd_Dt", "Account", "")))
        ' Where the day comes first, a trade of the 2nd of January is restored as such.
        Database.crl("UPDATE Account SET Trd_Dt = '2025-01-02 00:00:00'")
        ' The folder is emptied so the next export's file is again the only .pfb in it.
        IO.Directory.Delete(folder, True) : IO.Directory.CreateDirectory(folder)
        UnderCulture("en-GB", Sub()
                                  Answering(DialogResult.OK, Sub() Choosing(folder, Sub() f.btnExport.PerformClick()))
                                  Answering(DialogResult.Yes, Sub() Choosing(IO.Directory.GetFiles(folder, "*.pfb").Single(), Sub() f.btnImport.PerformClick()))
                              End Sub)
        Assert.Equal(#1/2/2025#, CDate(Database.FtchRcd("Trd_Dt", "Account", "")))
        f.Close()
    End Sub

    <Fact>
    Public Sub EntriesArePreviewedAndExported()
        Dim f = EntryWindow()
        Enter(f, "B", "100", "10")
        Assert.True(Previewed(f.btnPrint1))
        f.btnExHTML.PerformClick()
        ' The HTML export is written under AppPath with a fixed file name, and it must carry the
        ' scrip entered.
        Assert.Contains("ACME", IO.File.ReadAllText(Database.AppPath & "Data Entries.html"))
        f.Close()
    End Sub

    <Fact>
    Public Sub SettingsButtonOpensTheTariffs()
        Fresh("tblPF")
        Dim f = EntryWindow()
        f.btnSet.PerformClick()
        ' frmPFSett is checked through its default instance, which the button is expected to show.
        Assert.True(Global.Syreren.My.MyProject.Forms.frmPFSett.Visible)
        Global.Syreren.My.MyProject.Forms.frmPFSett.Close()
        f.Close()
    End Sub

    ' ---- Portfolio Setting ----

    Private Shared Function Tariffs() As frmPFSett
        Fresh("tblPF", "INSERT INTO tblPF (gcName, clCom) VALUES ('Retail', 0.5)", "INSERT INTO tblPF (gcName, clCom) VALUES ('Online', 0.3)")
        Return Opened(Of frmPFSett)()
    End Function

    <Fact>
    Public Sub TariffIsAdded()
        Dim f = Tariffs()
        f.txtNam.Text = "Desk" : f.txtCom.Text = "0.7"
        ' A valid tariff raises no message at all.
        Assert.Empty(Answering(DialogResult.OK, Sub() f.btnAdd.PerformClick()))
        Assert.Equal(0.7, CDbl(Database.FtchRcd("clCom", "tblPF", "gcName = 'Desk'")))
        ' The two seeded tariffs plus Desk give three rows.
        Assert.Equal(3, f.DGV.Rows.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub SelectedTariffIsEditedAndLogged()
        Dim f = Tariffs()
        ' Selecting row 1 loads that tariff into the text boxes, which is how the edit below knows
        ' which row to change.
        f.DGV.CurrentCell = f.DGV(0, 1)
        Assert.Equal("Online", f.txtNam.Text)
        f.txtNam.Text = "Web" : f.txtCom.Text = "0.2"
        Assert.Empty(Answering(DialogResult.OK, Sub() f.btnEdit.PerformClick()))
        Assert.Equal(0.2, CDbl(Database.FtchRcd("clCom", "tblPF", "gcName = 'Web'")))
        ' The row is renamed in place, so the old name no longer exists.
        Assert.Null(Database.FtchRcd("clCom", "tblPF", "gcName = 'Online'"))
        ' Each change is appended to Syreren.log, and the last line names the new value.
        Assert.Contains("Web", IO.File.ReadAllLines(Database.AppPath & "Syreren.log").Last())
        f.Close()
    End Sub

    <Fact>
    Public Sub SelectedTariffIsDeletedOnlyWhenConfirmed()
        Dim f = Tariffs()
        f.DGV.CurrentCell = f.DGV(0, 1)
        Answering(DialogResult.No, Sub() f.btnDel.PerformClick())
        ' Answering No leaves both tariffs in place.
        Assert.Equal(2.0, Val(Database.FtchRcd("COUNT(*)", "tblPF", "")))
        ' Sorted by name, Online is the first row shown and the second in the table.
        f.DGV.Sort(f.DGV.Columns("gcName"), System.ComponentModel.ListSortDirection.Ascending)
        f.DGV.CurrentCell = f.DGV(0, 0)
        Answering(DialogResult.Yes, Sub() f.btnDel.PerformClick())
        Assert.Null(Database.FtchRcd("clCom", "tblPF", "gcName = 'Online'"))
        Assert.Contains("Online", IO.File.ReadAllLines(Database.AppPath & "Syreren.log").Last())
        f.Close()
    End Sub

    <Fact>
    Public Sub ProtectedTariffIsNotDeleted()
        ' The protected tariff's name (VarMsgIn3) is one of the hidden strings.
        Fresh("tblPF", "INSERT INTO tblPF (gcName, clCom) VALUES ('" & Database.VarMsgIn3 & "', 1)")
        Dim f = Opened(Of frmPFSett)()
        f.txtNam.Text = "Other"
        ' Deleting with only the protected tariff present brings exactly one message, and the row
        ' stays.
        Assert.Single(Answering(DialogResult.Yes, Sub() f.btnDel.PerformClick()))
        Assert.Equal(1.0, Val(Database.FtchRcd("COUNT(*)", "tblPF", "")))
        f.Close()
    End Sub

    <Fact>
    Public Sub TariffNeedsAPositiveCommission()
        Dim f = Tariffs()
        f.txtNam.Text = "Desk" : f.txtCom.Text = "0"
        ' A commission of 0 is refused with one message, and nothing is stored.
        Assert.Single(Answering(DialogResult.OK, Sub() f.btnAdd.PerformClick()))
        Assert.Null(Database.FtchRcd("clCom", "tblPF", "gcName = 'Desk'"))
        f.Close()
    End Sub

    ' ---- Portfolio Summary ----

    <Fact>
    Public Sub SummaryHasOneRowPerClaimWithABalanceAndTheTotals()
        Fresh("EQData",
              "INSERT INTO EQData VALUES ('C1', 'C1', 'Buy', 0, 10, 100, 50, 1000, 10, 1010, 11)",
              "INSERT INTO EQData VALUES ('C1', 'C1', 'Sell', 0, 0, 0, 0, 0, 0, 0, 12)",
              "INSERT INTO EQData VALUES ('C1', 'C1', 'Competetion', 0, 0, 0, 0, 0, 0, 0, 13)",
              "INSERT INTO EQData VALUES ('C2', 'C2', 'Buy', 0, 0, 70, 9, 700, 7, 707, 7)",
              "INSERT INTO EQData VALUES ('C3', 'C3', 'Buy', 0, 5, 40, 20, 500, 5, 505, 6)")
        Dim f = Opened(Of frmPFSum)()
        Dim rows = f.SummaryGrid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).ToList()
        ' C2, whose fifth value is 0, gets no row; C1 and C3 have 10 and 5 there.
        Assert.Equal({"C1", "C3"}, rows.Select(Function(r) CStr(r.Cells(f.ItemColumn.Index).Value)))
        ' For C1: sales 1000, 10, break-even 1010, long-term 50, margin 1010 + 50 = 1060, profit
        ' 12 from the Sell row, loss 13 from the Competetion row, 100, and balance 100 + 10 = 110.
        Assert.Equal({1000D, 10D, 1010D, 50D, 1060D, 12D, 13D, 100D, 110D},
                     {f.SalesColumn, f.DataGridViewTextBoxColumn5, f.BreakEvenColumn, f.LongTermProfitColumn, f.MarginColumn, f.TotalProfitColumn, f.TotalLossColumn, f.ReturnRateProfitColumn, f.ProfitBalanceColumn}.Select(Function(c) CDec(rows(0).Cells(c.Index).Value)))
        ' Totals over C1 and C3: 1000 + 500, 10 + 5, 1010 + 505, 50 + 20, 1515 + 70 = 1585, 12,
        ' 13, 100 + 40 and 110 + 45.
        Assert.Equal({"1,500.00", "15.00", "1,515.00", "70.00", "1,585.00", "12.00", "13.00", "140.00", "155.00"},
                     {f.BuyPriceBox, f.CostPriceBox, f.RealizedProfitBox, f.UnrealizedProfitBox, f.ResultBox, f.TotalProfitBox, f.TotalLossBox, f.BalanceBox, f.AssetBox}.Select(Function(b) b.Text))
        f.Close()
        ' A claim's margin of 5 finds its buy row's 0.05 where a decimal comma is written.
        Fresh("EQData",
              "INSERT INTO EQData VALUES ('C4', 'C4', 'Buy', 0.05, 0, 10, 50, 1000, 10, 1010, 11)",
              "INSERT INTO EQData VALUES ('C4', 'C4', 'Sell', 5, 1, 0, 0, 0, 0, 0, 12)")
        ' Answering gives OK to any message, and Assert.Empty proves none appeared under the
        ' German culture.
        UnderCulture("de-DE", Sub() Assert.Empty(Answering(DialogResult.OK, Sub() f = Opened(Of frmPFSum)())))
        Assert.Equal(1000D, CDec(f.SummaryGrid.Rows(0).Cells(f.SalesColumn.Index).Value))
        f.Close()
    End Sub

    <Fact>
    Public Sub SummaryIsPreviewedAndExported()
        Fresh("EQData", "INSERT INTO EQData VALUES ('C9', 'C9', 'Buy', 0, 5, 40, 20, 500, 5, 505, 6)")
        Dim f = Opened(Of frmPFSum)()
        ' The summary's print button must show a preview, or report that no printer exists.
        Assert.True(Previewed(f.PrintButton))
        f.ExportHtmlButton.PerformClick()
        Assert.Contains("C9", IO.File.ReadAllText(Database.AppPath & "Portfolio Summary.html"))
        f.Close()
    End Sub

    ' ---- Portfolio ----

    <Fact>
    Public Sub PortfolioPushesTheSelectedHoldingIntoTheTradeCalculator()
        Fresh("P")
        Dim f = PortfolioWindow()
        ' The holdings' period leaves out both days of the last weekend.
        Dim days = CType(GetType(frmPF).GetField("_dailyValues", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f), Dictionary(Of Date, Double))
        Assert.Equal(2, days.Keys.Where(Function(d) d > Today.AddDays(-7)).Count())
        f.btnTradeCheck.PerformClick()
        Assert.True(Global.Syreren.My.MyProject.Forms.frmTCalc.Visible)
        ' The holdings query is not valid SQL (see the report), so the row is put in the grid here.
        Dim holdings As New DataTable
        For Each c As String In {"Kode Barang", "Harga Jual", "Pesan", "SYS_Laba"}
            holdings.Columns.Add(c, GetType(Double))
        Next
        holdings.Rows.Add(1, 95.5, 40, 40)
        f.dgvHoldings.DataSource = holdings
        f.lblCredit.Text = "Rp10,000 pcs"
        ' Builds a left click on column 0 of row 0 and raises it through DataGridView's protected
        ' OnCellMouseClick, since a grid cell has no PerformClick.
        Dim click As New DataGridViewCellMouseEventArgs(0, 0, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        GetType(DataGridView).GetMethod("OnCellMouseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f.dgvHoldings, {click})
        ' The clicked row's first column, 1, becomes the window's amount.
        Assert.Equal("1", f.txtSyreRenmount.Text)
        ' The label's "Rp10,000 pcs" arrives as 10000; Harga Jual gives the last trade price 95.5
        ' and Pesan gives the buy quantity 40.
        Assert.Equal({"10000", "95.5", "40"}, {Global.Syreren.My.MyProject.Forms.frmTCalc.InvestmentBox.Text, Global.Syreren.My.MyProject.Forms.frmTCalc.LastTradePriceBox.Text, Global.Syreren.My.MyProject.Forms.frmTCalc.BuyQuantityBox.Text})
        Assert.Equal("100", Global.Syreren.My.MyProject.Forms.frmTCalc.LastQuantityBox.Text)
        Global.Syreren.My.MyProject.Forms.frmTCalc.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub PortfolioUploadEndsInAMessageWhenTheServerFails()
        Dim f = PortfolioWindow()
        ' A user name is set because the upload writes a file named after it in WorkFolder.
        Database.dUserName = "CL1"
        Try
            Dim said = Answering(DialogResult.OK, Sub() f.btnUpload.PerformClick())
            ' The failure surfaces as exactly one message with some text in it.
            Assert.NotEqual(String.Empty, said.Single().Trim())
            Assert.True(IO.File.Exists(Database.WorkFolder & "CL1"))
            ' After the failure the button is usable again.
            Assert.True(f.btnUpload.Enabled)
        Finally
            ' The name is cleared in Finally so later tests start without a user, even when an
            ' assert fails.
            Database.dUserName = String.Empty
        End Try
        f.Close()
    End Sub

    <Fact>
    Public Sub PortfolioGridIsPreviewedAndExported()
        Dim f = PortfolioWindow()
        ' Index 3 is the choice the test relies on to print and export the yearly grid that is
        ' filled next.
        f.cmbPrint.SelectedIndex = 3
        Dim yearly As New DataTable
        yearly.Columns.Add("Year") : yearly.Rows.Add("2031")
        f.dgvYearly.DataSource = yearly
        Assert.True(Previewed(f.btnPrint2))
        f.btnExportHtml.PerformClick()
        ' The exported HTML must hold the yearly grid's row.
        Assert.Contains("2031", IO.File.ReadAllText(Database.AppPath & "Export.html"))
        f.Close()
    End Sub

End Class
