Imports System.IO

''' <summary>
''' The online windows: intraday download, news, inbox, offers, ticker, alarms, combined view,
''' orders, SMS alerts and the AmiBroker exports, against the server stand-in and feed files
''' written here.
''' </summary>
Public Class OnlineTests

    ''' <summary>
    ''' A folder per process id keeps the feed files of separate test runs apart.
    ''' </summary>
    Private Shared ReadOnly FeedFolder As String = Path.Combine(Path.GetTempPath(), "syreren-feeds-" & Process.GetCurrentProcess().Id)
    ''' <summary>
    ''' Shared by every test in the class; started once by Feeds and left running.
    ''' </summary>
    Private Shared Listener As Net.HttpListener

    ''' <summary>
    ''' Starts the server stand-in once on a free port, named by the "Server" setting, and writes
    ''' the feed files it serves.
    ''' </summary>
    Private Shared Sub Feeds(ParamArray files() As String)
        If Listener Is Nothing Then
            Directory.CreateDirectory(FeedFolder)
            ' Binding to port 0 lets the system pick a free port, which is read and released
            ' before the server takes it.
            Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            probe.Start()
            Dim url As String = "http://127.0.0.1:" & CType(probe.LocalEndpoint, Net.IPEndPoint).Port
            probe.Stop()
            Listener = SyrerenServer.Server.Start(url, FeedFolder)
            ' The program reads the server address from this setting, so it must name the port
            ' just chosen.
            Database.SaveSetting("Server", url)
        End If
        ' files alternates names and contents, so its length must be even; a file is overwritten
        ' each time it is named.
        For i As Integer = 0 To files.Length - 1 Step 2
            File.WriteAllText(Path.Combine(FeedFolder, files(i)), files(i + 1))
        Next
    End Sub

    Private Shared Function Logged() As String
        ' The program's log in its folder, or an empty string when nothing has been logged.
        Return If(File.Exists(Database.AppPath & "Syreren.log"), File.ReadAllText(Database.AppPath & "Syreren.log"), String.Empty)
    End Function

    Private Shared Function Rows(ByVal grid As DataGridView) As Integer
        ' Counts data rows only, leaving out the grid's blank new-row line.
        Return grid.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow)
    End Function

    Private Shared Function Weekend() As Boolean
        ' The download window treats Saturday and Sunday as out of market hours, so the download
        ' test checks that path on those days.
        Return Today.DayOfWeek = DayOfWeek.Saturday OrElse Today.DayOfWeek = DayOfWeek.Sunday
    End Function

    Private Shared Sub CloseDown(ByVal f As frmDown)
        ' Closing the download window asks a question, answered Yes.
        Answering(DialogResult.Yes, Sub() f.Close())
    End Sub

    <Fact>
    Public Sub DownloadWritesTheFeedRowsWithinTheSavedHours()
        Feeds("SymbolsVar", "DONE",
              "DP.csv", "ACME,100,104,99,103,5000,40" & vbLf & "BETA,50,52,49,51,800,9",
              "CP.csv", "ACME,101,105,100,104,700,8" & vbLf & "BETA,51,53,50,52,90,2",
              "IX.csv", "DSEX,1,2,3,4,5,6,7,4650.5" & vbLf & "DSEX,4600,4660,4590,4650,120000")
        Database.SaveSetting("Drararia", "5")
        ' The saved hours cover all of today, so on a weekday a run can start at once.
        Database.SaveSetting("frmDown dtpFrom", Format(Today, "dd-MMM-yyyy") & " 00:00")
        Database.SaveSetting("frmDown dtpTo", Format(Today, "dd-MMM-yyyy") & " 23:59")
        Dim f = Opened(Of frmDown)()
        If Weekend() Then
            Assert.Equal("Out Market Hours .", f.Lst.Items(0))
            Assert.False(f.btnFUp.Enabled)
        Else
            ' No declines the symbol-list update, yet the step still appears in the list.
            Dim asked = Answering(DialogResult.No, Sub() f.btnStart.PerformClick())
            Assert.Contains(asked, Function(m) m.Contains("update symbol list"))
            Assert.Contains("Update Symbol List", f.Lst.Items.Cast(Of String)())
            ' Feed rows are logged with the scrip moved from first to last:
            ' ACME,100,104,99,103,5000,40 becomes ( '100',...,'40','ACME' ); the BETA row from
            ' CP.csv shows both files are read.
            Assert.Contains("( '100','104','99','103','5000','40','ACME' ),", Logged())
            Assert.Contains("( '51','53','50','52','90','2','BETA' ),", Logged())
            ' A running download turns the button to Stop and keeps the main timer on.
            Assert.Equal(" Stop", f.btnStart.Text)
            Assert.True(f.tmrMain.Enabled)
        End If
        CloseDown(f)
    End Sub

    <Fact>
    Public Sub IntervalAndHoursAreSavedAndOutsideThemNothingRuns()
        Dim f = Opened(Of frmDown)()
        ' Picks a half-hour slot far from now: before noon it is 14:30 to 15:00, from noon on 2:30
        ' to 3:00, so the present time always falls outside.
        Dim start As Integer = If(Now.Hour < 12, 14, 2)
        f.txtMin.Text = "7"
        f.dtpFrom.Value = Today.AddHours(start).AddMinutes(30)
        f.dtpTo.Value = Today.AddHours(start + 1)
        ' Saved and then read by a new window, so the values below come from the settings, not the
        ' old controls.
        f.btnSave.PerformClick()
        CloseDown(f)
        f = Opened(Of frmDown)()
        Assert.Equal("7", f.txtMin.Text)
        Assert.Equal(start, f.dtpFrom.Value.Hour)
        Assert.Equal(30, f.dtpFrom.Value.Minute)
        Assert.Equal(start + 1, f.dtpTo.Value.Hour)
        ' Outside the saved hours the window says so at once and disables btnFUp.
        Assert.Equal("Out Market Hours .", f.Lst.Items(0))
        Assert.False(f.btnFUp.Enabled)
        ' The first press stops the run that the hours ended; the next one starts again.
        f.btnStart.PerformClick()
        Assert.Contains(Answering(DialogResult.No, Sub() f.btnStart.PerformClick()), Function(m) m.Contains("Do You want to update symbol list"))
        ' btnHide hides the window without closing it.
        f.btnHide.PerformClick()
        Assert.False(f.Visible)
        CloseDown(f)
    End Sub

    <Fact>
    Public Sub DownloadAllWritesTheTicksOfTheChosenType()
        ' Ticks are type, time, price and volume; two are Open and one is Close.
        Feeds("ID.csv", "Open,10:00,100,5" & vbLf & "Close,15:00,103,7" & vbLf & "Open,10:01,101,2")
        Fresh("Tss_Intra_I_Data", "INSERT INTO Tss_Intra_I_Data (IDate, Itype) VALUES (#12/14/2026#, 'Open')",
              "INSERT INTO Tss_Intra_I_Data (IDate, Itype) VALUES (#12/14/2026#, 'Close')")
        Dim f = Opened(Of frmDown)()
        ' The type list is the distinct Itype values sorted, with All in front.
        Assert.Equal({"All", "Close", "Open"}, f.cmbCNam.Items.Cast(Of String)().ToArray())
        f.cmbCNam.SelectedItem = "Open"
        Dim said = Answering(DialogResult.OK, Sub() f.btnDnAll.PerformClick())
        Assert.Contains(said, Function(m) m.Contains("Open Updating Completed"))
        Dim log As String = Logged()
        ' Only ticks of the chosen type are written, fields in feed order.
        Assert.Contains("( 'Open','10:01','101','2' )", log)
        Assert.DoesNotContain("( 'Close','15:00','103','7' )", log)
        CloseDown(f)
    End Sub

    <Fact>
    Public Sub NewsIsDownloadedToTodaysFileAndListed()
        ' Each feed line holds a headline and its text, split by a bar.
        Feeds("News.txt", "Acme wins the tender|Acme Ltd won the port tender." & vbLf & "Beta splits|Beta announces a 2:1 split.")
        ' The news folder is relative to the working directory, and today's file is named with
        ' yyyyMMdd.
        Directory.CreateDirectory("news")
        Dim name As String = Path.Combine("news", "News" & Format(Today, "yyyyMMdd") & ".txt")
        ' A stale line in today's file shows the download replaces the file instead of appending
        ' to it.
        File.WriteAllText(name, "stale" & vbCrLf)
        Dim f = Opened(Of frmNews)()
        Answering(DialogResult.OK, Sub() f.ShowButton.PerformClick())
        Dim d As String = Format(Today, "yyyyMMdd")
        ' Each stored line gets today's date in front, giving date|headline|text.
        Assert.Equal({d & "|Acme wins the tender|Acme Ltd won the port tender.", d & "|Beta splits|Beta announces a 2:1 split."}, File.ReadAllLines(name))
        Assert.Equal({"Acme wins the tender", "Beta splits"}, f.DataGridNews.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("WideColumn").Value)).ToArray())
        ' The other windows keep the data file's connection.
        Assert.Equal("admin", Database.FtchRcd("pUser", "tAdmins", String.Empty))
        ' Index 1 of the time list is 5 minutes, so the interval is 5 × 60000 ms.
        f.TimeComboBox.SelectedIndex = 1
        f.AutoCheckBox.Checked = True
        Assert.True(f.RefreshTimer.Enabled)
        Assert.Equal(5 * 60000, f.RefreshTimer.Interval)
        f.Close()
    End Sub

    <Fact>
    Public Sub PublicInfoFindsNewsByCompanyDatesAndTopic()
        ' Dates inside # signs in these inserts are written month first, MM/dd/yyyy.
        Dim day As String = Format(Today.AddDays(-1), "MM/dd/yyyy")
        Fresh("Comp_List,News", "INSERT INTO Comp_List (Comp) VALUES ('ACME')", "INSERT INTO Comp_List (Comp) VALUES ('BETA')",
              "INSERT INTO News (News_ID, Comp, Add_Timestamp, News) VALUES (1, 'ACME', #" & day & "#, 'Encuestas - Public Opinion: poll')",
              "INSERT INTO News (News_ID, Comp, Add_Timestamp, News) VALUES (2, 'BETA', #" & day & "#, 'Dividend declared')",
              "INSERT INTO News (News_ID, Comp, Add_Timestamp, News) VALUES (3, 'ACME', #" & Format(Today.AddDays(-9), "MM/dd/yyyy") & "#, 'Old news')")
        Dim f = Opened(Of tNews)()
        ' Opening lists the two rows from yesterday; the nine-day-old row falls outside the
        ' default date range.
        Assert.Equal("Found 2 Records", f.lblPCount.Text)
        f.cmbComp.SelectedItem = "ACME"
        f.btnFind.PerformClick()
        ' Filtering on ACME leaves its one recent row.
        Assert.Equal("Found 1 Records", f.lblPCount.Text)
        f.cmbComp.SelectedItem = "All"
        f.cmbType.SelectedItem = "Encuestas - Public Opinion"
        f.btnFind.PerformClick()
        ' The topic finds only row 1, whose text begins with it, and its id shows in the third
        ' column.
        Assert.Equal("Found 1 Records", f.lblPCount.Text)
        Assert.Equal(1.0, f.dgvNews.Rows(0).Cells("DataGridViewTextBoxColumn3").Value)
        f.Close()
    End Sub

    <Fact>
    Public Sub InboxListsAndClearsAnnouncementsAndShowsTheCount()
        Fresh("objn2", "INSERT INTO objn2 (Айдн, Дата, Объявление) VALUES (1, #12/01/2026#, 'Market closed on Friday')",
              "INSERT INTO objn2 (Айдн, Дата, Объявление) VALUES (2, #12/02/2026#, 'New listing: GAMMA')",
              "INSERT INTO objn2 (Айдн, Дата, Объявление) VALUES (3, #12/03/2026#, NULL)")
        Dim f = Opened(Of frmNotice)()
        ' Three rows are stored, but the one with no text is not listed.
        Assert.Equal(2, Rows(f.NewsGrid))
        ' The main window's inbox item carries the count of listed rows.
        Assert.Equal("Новостей: 2 ед.", Global.Syreren.My.MyProject.Forms.frmMDI.InboxMenuItem.Text)
        ' Newest first: row 1 is the older announcement, which the delete removes.
        f.NewsGrid.CurrentCell = f.NewsGrid.Rows(1).Cells(0)
        Answering(DialogResult.OK, Sub() f.DeleteButton.PerformClick())
        Assert.Equal(1, Rows(f.NewsGrid))
        Assert.Equal("New listing: GAMMA", f.NewsGrid.Rows(0).Cells(1).Value)
        ' The toolbar button's count drops with the delete too.
        Assert.Equal("Новостей: 1 ед.", Global.Syreren.My.MyProject.Forms.frmMDI.tbInbox.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub OfferTilesFillTheWindowAndAutoRefreshOnTheirInterval()
        Dim f As New frmOffBrowse()
        ' The tiles' scrip list is hidden SQL (StringTable), so filling the first tile fails.
        Assert.ThrowsAny(Of Exception)(Sub()
                                           f.Show()
                                           Application.DoEvents()
                                       End Sub)
        ' The tiles are already in place after the failure, so they can be checked.
        Dim tiles = f.Controls.OfType(Of OfferMonitorPanel)().ToList()
        ' Tiles are 252 by 178 pixels and the window fits as many whole columns and rows as its
        ' bounds allow, e.g. 800 by 600 gives 3 × 3 = 9.
        Assert.Equal(Int(f.Bounds.Height / 178) * Int(f.Bounds.Width / 252), tiles.Count)
        tiles(0).DurationComboBox.SelectedIndex = 2
        tiles(0).AutoCheck.Checked = True
        Assert.True(tiles(0).RefreshTimer.Enabled)
        ' Duration index 2 is three minutes, 180000 ms.
        Assert.Equal(180000, tiles(0).RefreshTimer.Interval)
        f.Close()
    End Sub

    <Fact>
    Public Sub TickerShowsTheAskListAndF5SwitchesToTheBidList()
        Fresh("acoes", "INSERT INTO acoes (nome, cota, [rank], ask, prev) VALUES ('BETA', 'A', 2, 9, 10)",
              "INSERT INTO acoes (nome, cota, [rank], ask, prev) VALUES ('ACME', 'A', 1, 11, 10)",
              "INSERT INTO acoes (nome, cota, [rank], ask, prev) VALUES ('GAMMA', 'B', 1, 5, 5)")
        Dim f As frmTickTable = Nothing
        ' Opening the ticker raises no message box.
        Assert.Empty(Answering(DialogResult.OK, Sub() f = Opened(Of frmTickTable)()))
        ' Controls come in two halves: names first, then each value at the same offset in the
        ' second half.
        Dim half As Integer = f.Controls.Count \ 2
        ' The ask list holds rows with cota A ordered by rank, so ACME (rank 1) precedes BETA.
        Assert.Equal("ACME", f.Controls(0).Text)
        Assert.Equal("11", f.Controls(half).Text)
        Assert.Equal("BETA", f.Controls(1).Text)
        ' Counts compare ask with prev: ACME's 11 over 10 is up, BETA's 9 under 10 is down.
        Assert.Equal("Ask - up: 1 down: 1 equal: 0 ", f.Text)
        ' OnKeyDown is protected, so F5 is delivered by reflection.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New KeyEventArgs(Keys.F5)})
        Assert.Equal("GAMMA", f.Controls(0).Text)
        Assert.Equal(String.Empty, f.Controls(1).Text)
        ' The bid list holds only GAMMA, whose 5 equals its prev; the unused name box is emptied.
        Assert.Equal("Bid - up: 0 down: 0 equal: 1 ", f.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub AlarmsAreKeptInTheFileAndSoundWhenTheCloseLeavesTheirRange()
        Fresh("NSECM", "INSERT INTO NSECM (SCRIP, [CLOSE]) VALUES ('ACME', 100)", "INSERT INTO NSECM (SCRIP, [CLOSE]) VALUES ('BETA', 50)")
        ' The alarms file lives in the program folder and is removed so the window starts with
        ' none.
        File.Delete(Database.AppPath & "alarm.dat")
        Dim f = Opened(Of frmAlarm)()
        ' The price label shows the close of the first scrip listed.
        Assert.Equal("Price : 100", f.DltpLabel.Text)
        f.MinTextBox.Text = "90" : f.MaxTextBox.Text = "110"
        f.AddButton.PerformClick()
        ' Alarms are kept as scrip,min,max, with no line break after the last.
        Assert.Equal("ACME,90,110", File.ReadAllText(Database.AppPath & "alarm.dat"))
        Assert.Contains(Answering(DialogResult.OK, Sub() f.AddButton.PerformClick()), Function(m) m.Contains("Duplicate entity in Investor Corner."))
        ' At 100 the close is inside 90 to 110, so nothing sounds yet.
        Assert.False(f.AlarmTimer.Enabled)
        Database.crl("UPDATE NSECM SET [CLOSE] = 115 WHERE SCRIP = 'ACME'")
        f.procIntraAlarm()
        ' A close of 115 is above 110, so the check turns the alarm timer on and shows the new
        ' close.
        Assert.True(f.AlarmTimer.Enabled)
        Assert.Equal(115.0, f.AlarmGrid.Rows(0).Cells("clDLTP").Value)
        ' The stop button toggles: Mute stops the timer, Sound starts it again.
        f.StopButton.PerformClick()
        Assert.Equal("Mute", f.StopButton.Text)
        Assert.False(f.AlarmTimer.Enabled)
        f.StopButton.PerformClick()
        Assert.Equal("Sound", f.StopButton.Text)
        Assert.True(f.AlarmTimer.Enabled)
        ' A tick plays alarm.wav from the program's folder. Mono loads it on another thread, where
        ' a missing file ends the program but passes the test host by, so it is loaded here too.
        GetType(Timer).GetMethod("OnTick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.AlarmTimer, {EventArgs.Empty})
        Call New Media.SoundPlayer("alarm.wav").Load()
        ' The boxes still hold 90 and 110, so BETA gets the same range.
        f.ScripCombo.SelectedItem = "BETA" : f.AddButton.PerformClick()
        ' Sorting descending puts BETA first, so the remove takes BETA and leaves ACME in the
        ' file.
        f.AlarmGrid.Sort(f.AlarmGrid.Columns(0), System.ComponentModel.ListSortDirection.Descending)
        f.AlarmGrid.CurrentCell = f.AlarmGrid.Rows(0).Cells(0)
        f.RemoveButton.PerformClick()
        Assert.Equal("ACME,90,110", File.ReadAllText(Database.AppPath & "alarm.dat"))
        f.AlarmGrid.CurrentCell = f.AlarmGrid.Rows(0).Cells(0)
        f.RemoveButton.PerformClick()
        ' Removing the last alarm leaves an empty file, not a deleted one.
        Assert.Equal(String.Empty, File.ReadAllText(Database.AppPath & "alarm.dat"))
        f.Close()
    End Sub

    <Fact>
    Public Sub CombinedViewTotalsVolumeTradesAndTurnover()
        ' Offline the view reads Trade, online Combined: both hold the same rows here.
        Fresh("Trade,Combined")
        For Each t As String In {"Trade", "Combined"}
            Database.crl("INSERT INTO " & t & " (CNam, ASVol, Trades, Ask, [Change(%)]) VALUES ('ACME', 100, 5, 20000000, -1.5)")
            Database.crl("INSERT INTO " & t & " (CNam, ASVol, Trades, Ask, [Change(%)]) VALUES ('BETA', 200, 7, 5000000, 2)")
        Next
        Dim f = Opened(Of frmCombined)()
        Assert.Equal(2, Rows(f.DGA))
        ' Volume 100 + 200 = 300 and trades 5 + 7 = 12; the two Ask values total 25,000,000, which
        ' the caption shows as 2.50.
        Assert.Equal("Volume:  300 Total Trades:  12        Turover(mn.):  2.50        ", f.lblCap.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub OrderWatchKeepsItsOrdersInOrderTxt()
        Fresh("TblScripVal", "INSERT INTO TblScripVal (ScriptName) VALUES ('ACME')", "INSERT INTO TblScripVal (ScriptName) VALUES ('BETA')")
        ' Order.txt sits in the working directory and is removed so only this test's orders are in
        ' it.
        File.Delete("Order.txt")
        ' frmOrder opens as a child of the main window, which must exist first.
        Dim mdi = MainWindowTests.Main()
        mdi.OrderMenuItem.PerformClick()
        ' The menu item shows the default instance, read back here.
        Dim f = Global.Syreren.My.MyProject.Forms.frmOrder
        Assert.Same(mdi, f.MdiParent)
        Assert.Equal(180000, f.OrderTimer.Interval)
        f.OrderPriceTextBox.Text = "12.5" : f.QuantityTextBox.Text = "100"
        ' The first order takes the scrip already selected, ACME.
        f.SubmitButton.PerformClick()
        f.cmbScrip2.SelectedItem = "BETA" : f.OrderPriceTextBox.Text = "20" : f.QuantityTextBox.Text = "50"
        f.SubmitButton.PerformClick()
        ' Orders are kept as one comma list, four fields each: scrip, side, price, quantity.
        Assert.Equal("ACME,BUY,12.5,100,BETA,BUY,20,50", File.ReadAllText("Order.txt"))
        ' A second order for a scrip that has one is refused, and the kept orders stay.
        f.cmbScrip2.SelectedItem = "ACME"
        ' Exactly one message box refuses the duplicate.
        Assert.Single(Answering(DialogResult.OK, Sub() f.SubmitButton.PerformClick()))
        Assert.Equal("ACME,BUY,12.5,100,BETA,BUY,20,50", File.ReadAllText("Order.txt"))
        f.ExitButton.PerformClick()
        ' Reopening reloads the grid from Order.txt, with the price read back as a Decimal.
        mdi.OrderMenuItem.PerformClick()
        f = Global.Syreren.My.MyProject.Forms.frmOrder
        Assert.Equal(2, Rows(f.OrderGrid))
        Assert.Equal(12.5D, f.OrderGrid.Rows(0).Cells("DataGridViewTextBoxColumn9").Value)
        f.OrderGrid.CurrentCell = f.OrderGrid.Rows(0).Cells(0)
        ' Cancelling the selected row rewrites the file without it.
        f.CancelButton.PerformClick()
        Assert.Equal("BETA,BUY,20,50", File.ReadAllText("Order.txt"))
        f.cmbScrip2.SelectedItem = "ACME" : f.SubmitButton.PerformClick()
        ' Sorting ascending puts ACME first whatever order the grid loaded in, so the cancel again
        ' removes ACME.
        f.OrderGrid.Sort(f.OrderGrid.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        f.OrderGrid.CurrentCell = f.OrderGrid.Rows(0).Cells(0)
        f.CancelButton.PerformClick()
        Assert.Equal("BETA,BUY,20,50", File.ReadAllText("Order.txt"))
        f.Close()
    End Sub

    <Fact>
    Public Sub SmsAlertIsAddedListedAndRemovedOnTheServer()
        ' Only the running server is needed here, no feed files.
        Feeds()
        Fresh("EQ,COM_CSV", "INSERT INTO EQ (EQS1) VALUES ('ACME')", "INSERT INTO COM_CSV (NM, EQS1) VALUES ('Acme Corp', 'ACME')")
        ' With no user name the add is refused with a client-code message.
        Database.dUserName = String.Empty
        Dim f = Opened(Of frmSMS)()
        ' The label names the company of the first EQ scrip, found in COM_CSV.
        Assert.Equal("Candidate Acme Corp", f.LblDltp.Text)
        f.TxtMax.Text = "120" : f.TxtMin.Text = "90" : f.TxtRem.Text = "watch"
        Assert.Contains(Answering(DialogResult.OK, Sub() f.BtnAdd.PerformClick()), Function(m) m.Contains("Client Code not found!"))
        ' A user name tied to the process id keeps this run's alerts apart from others on the
        ' server.
        Database.dUserName = "C" & Process.GetCurrentProcess().Id
        Answering(DialogResult.OK, Sub() f.BtnAdd.PerformClick())
        Assert.Equal(1, Rows(f.DgvSms))
        Assert.Equal("ACME", f.DgvSms.Rows(0).Cells("textColumn6").Value)
        Assert.Equal(120, f.DgvSms.Rows(0).Cells("textColumn16").Value)
        Assert.Equal("watch", f.DgvSms.Rows(0).Cells("remarkColumn").Value)
        ' The label counts the alerts listed.
        Assert.Equal("Searching Alarms: 1 ", f.Lbl2.Text)
        Dim said = Answering(DialogResult.Yes, Sub() f.BtnRem.PerformClick())
        Assert.Contains(said, Function(m) m.Contains("Selected update successfully removed!"))
        Assert.Equal(0, Rows(f.DgvSms))
        Assert.Equal("Update Completed Successfully.", f.lblStatus.Text)
        ' Two more adds with the same values give two rows, so repeats are accepted.
        Answering(DialogResult.OK, Sub() f.BtnAdd.PerformClick())
        Answering(DialogResult.OK, Sub() f.BtnAdd.PerformClick())
        Assert.Equal(2, Rows(f.DgvSms))
        ' Clear asks first, then removes every listed alert.
        Answering(DialogResult.Yes, Sub() f.BtnClear.PerformClick())
        Assert.Equal(0, Rows(f.DgvSms))
        f.Close()
    End Sub

    <Fact>
    Public Sub ExportsWriteTheDaysAndTheScripsCsv()
        Fresh("TblScripVal,ABData,ABSector,[Intraday<ALL SCRIPT>2012]", "INSERT INTO TblScripVal (ScriptName) VALUES ('ACME')",
              "INSERT INTO ABSector VALUES ('TEXTILE', #12/10/2026#, 1, 2, 0.5, 1.5, 10, 1)",
              "INSERT INTO ABData VALUES ('ACME', #12/10/2026#, 10, 11, 9, 10.5, 1000, 1)",
              "INSERT INTO ABData VALUES ('BETA', #12/10/2026#, 20, 21, 19, 20.25, 500, 2)",
              "INSERT INTO ABData VALUES ('GAMMA', #12/10/2026#, 5, 6, 4, 5.5, 70, 3)",
              "INSERT INTO ABData VALUES ('ACME', #12/11/2026#, 10.5, 12, 10, 11, 1200, 4)",
              "INSERT INTO ABData VALUES ('ACME', #12/14/2026#, 11, 12, 10, 11.5, 900, 5)")
        For i As Integer = 1 To 5
            ' Five bars today at 10:01 to 10:05, with values 100 + i and 101 + i.
            Database.crl("INSERT INTO [Intraday<ALL SCRIPT>2012] VALUES ('ACME', #" & Format(Today, "MM/dd/yyyy") & " 10:0" & i & ":00#, " & (100 + i) & ", " & (101 + i) & ", #" & Format(Today, "MM/dd/yyyy") & "#, " & i & ")")
        Next
        ' Exports go to a Temp folder under the program folder, cleared first so only this test's
        ' files are there.
        Dim temp As String = Database.AppPath & "Temp" & Path.DirectorySeparatorChar
        If Directory.Exists(temp) Then Directory.Delete(temp, True)
        Dim f = Opened(Of AbExportForm)()
        ' Direct import off and sector rows on, so the day's file also gets the TEXTILE row.
        f.chkDirect.Checked = False : f.chkSector.Checked = True
        f.dtpFrom.Value = #12/10/2026# : f.dtpTo.Value = #12/11/2026#
        f.btnExport.PerformClick()
        ' The day file has a header, each scrip's bar with prices to two decimals and volume as a
        ' whole number, then the sector row last.
        Assert.Equal("Ticker,Date,Open,High,Low,Close,Volume" & vbCrLf & "01TFSECACME,10-Dec-2026,10.00,11.00,9.00,10.50,1000" & vbCrLf &
                     "BETA,10-Dec-2026,20.00,21.00,19.00,20.25,500" & vbCrLf & "GAMMA,10-Dec-2026,5.00,6.00,4.00,5.50,70" & vbCrLf &
                     "TEXTILE,10-Dec-2026,1.00,2.00,0.50,1.50,10", File.ReadAllText(temp & "10-Dec-2026.csv"))
        ' The chosen start date is kept as a setting.
        Assert.Equal("10-Dec-2026", Database.ReadSetting("dtpFrom", String.Empty))
        Assert.False(File.Exists(temp & "11-Dec-2026.csv"))
        f.optScrip.Checked = True
        f.cmbECNam.SelectedItem = "ACME" : f.chkAdjust.Checked = False
        f.btnExport.PerformClick()
        ' A scrip export takes every ACME row whatever the chosen dates: a header and three rows,
        ' the last dated after the end date.
        Assert.Equal(4, File.ReadAllLines(temp & "ACME.csv").Length)
        Assert.Equal("ACME,14-Dec-2026,11.00,12.00,10.00,11.50,900", File.ReadAllLines(temp & "ACME.csv")(3))
        f.chkABAuto.Checked = True
        ' The intraday export writes today's file: a header and the five bars.
        f.procIntraAB()
        Dim intraday = File.ReadAllLines(temp & Format(Today, "dd-MMM-yyyy") & ".csv")
        Assert.Equal(6, intraday.Length)
        Assert.Equal("ACME," & Format(Today, "dd-MMM-yyyy") & ",10:05,105,106", intraday(1))
        f.Close()
    End Sub

    <Fact>
    Public Sub DirectScanImportsEachDaysExportIntoAmiBroker()
        Fresh("ABData")
        For Each d As String In {"12/09/2026", "12/10/2026", "12/11/2026"}
            For Each scrip As String In {"ACME", "BETA", "GAMMA"}
                Database.crl("INSERT INTO ABData VALUES ('" & scrip & "', #" & d & "#, 10, 11, 9, 10.5, 100, 1)")
            Next
        Next
        Dim temp As String = Database.AppPath & "Temp" & Path.DirectorySeparatorChar
        If Directory.Exists(temp) Then Directory.Delete(temp, True)
        Dim f = Opened(Of AbExportForm)()
        f.chkDirect.Checked = True : f.chkSector.Checked = False
        f.dtpFrom.Value = #12/9/2026# : f.dtpTo.Value = #12/11/2026#
        f.btnExport.PerformClick()
        ' With direct import on, one file is written for each day in range, three here.
        Assert.Equal({"09-Dec-2026.csv", "10-Dec-2026.csv", "11-Dec-2026.csv"}, Directory.GetFiles(temp).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x).ToArray())
        ' A scan over the imported quotes signals each scrip's bar of each day.
        Dim afl As String = Path.Combine(Path.GetTempPath(), "every.afl")
        ' A buy rule true on every bar, since every close is 10.5.
        File.WriteAllText(afl, "Buy = C > 0;")
        ' The program's chart engine runs the formula over the imported quotes and exports its
        ' signals.
        Dim scan = Database.ChartEngine.Translator
        scan.Reset() : scan.FullName(afl) : scan.Run() : scan.ExportTo(afl & ".csv")
        ' A header line plus one signal for each of 3 scrips on each of 3 days.
        Assert.Equal(1 + 9, File.ReadAllLines(afl & ".csv").Length)
        f.Close()
    End Sub

End Class
