''' <summary>
''' Hosts the main MDI window, where menu items and toolbar buttons open child forms or external
''' links, and a data-source selector switches the one shared Database.Connection between an offline
''' file (index 0) and an online file (index 1), closing every child first. Toolbar buttons only
''' forward to menu items with PerformClick, so the menu handlers hold the actions. FrmShow,
''' window-list clicks and the Back button push titles onto mRecentTitles, newest first, and Back
''' walks that history. The empty client area gets a centred placeholder picture whose screen
''' corner, kept in mSplashCorner, anchors two link hotspots that the click and move handlers test
''' alike. Logging out shows the splash before closing this window, and FormClosed ends the program
''' unless the splash is visible.
''' </summary>
Public Class frmMDI
    ''' <summary>
    ''' The MDI client control, picked out of Controls in Load; WithEvents lets its Paint, Resize,
    ''' MouseMove and MouseClick drive the splash picture and hotspots.
    ''' </summary>
    Private WithEvents mClient As MdiClient
    ''' <summary>
    ''' While True, mnDataSrc_SelectedIndexChanged returns at once, so an index change made in code
    ''' neither closes children nor reconnects.
    ''' </summary>
    Private mIgnoreSourceChange As Boolean = False
    ''' <summary>
    ''' Positions in WindowMenuItem's drop-down list, set by the navigation buttons through
    ''' getWindowIndex.
    ''' </summary>
    Private mPrevIdx As Integer
    Private mCurIdx As Integer
    ''' <summary>
    ''' Newest first: index 0 is the current window's title and index 1 the one Back returns to;
    ''' entries are only ever inserted, never removed.
    ''' </summary>
    Private mRecentTitles As New List(Of String)
    ''' <summary>
    ''' Screen coordinates of the placeholder picture's top-left corner, rewritten on each
    ''' PaintSplash call and read by both hotspot handlers.
    ''' </summary>
    Private mSplashCorner As Point

    ''' <summary>
    ''' A menu's shortcut key runs its item from here, outside the message loop that hands an
    ''' error to Application.ThreadException under Mono; the error is handed on there, shown as
    ''' any handler's error is, and the program goes on.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Try
            Return MyBase.ProcessCmdKey(msg, keyData)
        Catch ex As Exception
            Application.OnThreadException(ex)
            ' Returning True marks the key as processed, so it is not dispatched further once the
            ' error has been reported.
            Return True
        End Try
    End Function

    Private Sub frmMDI_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Closing this window ends the whole program unless the splash is visible, which is the
        ' state tbExit_Click sets up before it closes this window to log out.
        If Not frmSplash.Visible Then
            End
        End If
    End Sub

    Private Sub frmMDI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Database.AppTitle()

        ' The query takes the latest DayNum in ICIW_EDPLspt and adds two days when its DATEPART
        ' weekday number is 7, one day otherwise. Val reads only the leading numeric part of the
        ' result's text before CInt, and concatenating with String.Empty turns a Nothing result
        ' into an empty string, which Val reads as 0.
        Dim iasofDay As Integer = CInt(Val(String.Empty & Database.GetScalar("Select DateAdd(d,case DATEPART(dw, max(DayNum))  when 1 then 1 when 7 then 2 else 1 end,max(DayNum)) as upddate  From ICIW_EDPLspt", "execution.execSQLLocal", String.Empty)))
        Me.InboxMenuItem.Text = "iasof " & CStr(iasofDay) & " (Online)"
        Me.tbInbox.Text = "iasof " & CStr(iasofDay) & " (Online)"

        Dim [cObj] As Control
        ' Only the first MdiClient found is kept; if there is none, mClient stays Nothing and the
        ' splash handlers never run.
        For Each [cObj] In Controls
            If TypeOf ([cObj]) Is MdiClient Then
                mClient = CType([cObj], MdiClient)
                Exit For
            End If
        Next
        ' Setting the index to 0 here raises SelectedIndexChanged, which mIgnoreSourceChange suppresses. The
        ' offline toolbar and menu state is then applied directly.
        mIgnoreSourceChange = True
        mnDataSrc.SelectedIndex = 0
        settingDatasource(False)
        mIgnoreSourceChange = False
        Database.LoadSettings()
        ' The flag is stored as text, with False as the default when the setting is absent.
        Database.ShowDOSplit = CBool(Database.ReadSetting("showDOSplit", CStr(False)))

        Dim splitSetting As String
        Dim splitValues As String()
        Try
            splitSetting = Database.ReadSetting("DOSplit", "1,1,1,1,1,1")
            ' The six comma-separated values fill DOSplitArr(0) to (5) in order, and any extra
            ' values are ignored. With fewer than six, for example "2,3", reading splitValues(2)
            ' throws and the catch sets all six to "1", discarding the two already copied.
            splitValues = splitSetting.Split(","c)
            Database.DOSplitArr(0) = splitValues(0)
            Database.DOSplitArr(1) = splitValues(1)
            Database.DOSplitArr(2) = splitValues(2)
            Database.DOSplitArr(3) = splitValues(3)
            Database.DOSplitArr(4) = splitValues(4)
            Database.DOSplitArr(5) = splitValues(5)
        Catch ex As Exception
            Database.DOSplitArr(0) = "1"
            Database.DOSplitArr(1) = "1"
            Database.DOSplitArr(2) = "1"
            Database.DOSplitArr(3) = "1"
            Database.DOSplitArr(4) = "1"
            Database.DOSplitArr(5) = "1"
        End Try
    End Sub

    Private Sub mnCPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalculatorMenuItem.Click
        ' The link opens in the system's default handler through Process.Start.
        Process.Start("http://community.example/")
    End Sub

    Private Sub mnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Two hotspots are measured from mSplashCorner in screen coordinates (MousePosition): x from +0 to
    ''' +320 with y from +240 to +290, then x to +300 with y from +360 to +400. Bounds are
    ''' exclusive. The MouseMove handler must use the same rectangles.
    ''' </summary>
    Private Sub frmMDI_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mClient.MouseClick
        ' The comparisons are strict, so a point on a rectangle's edge is outside. For example,
        ' with mSplashCorner at (100, 50), the first hotspot covers X 101 to 419 and Y 291 to 339.
        If MousePosition.X > mSplashCorner.X And MousePosition.X < (mSplashCorner.X + 320) Then
            If MousePosition.Y > (mSplashCorner.Y + 240) And MousePosition.Y < (mSplashCorner.Y + 290) Then
                Process.Start("http://forum.example/index.php?showforum=3")
                Exit Sub
            End If
        End If

        ' With the same corner at (100, 50), the second hotspot covers X 101 to 399 and Y 411 to
        ' 449, so it is narrower than the first.
        If MousePosition.X > mSplashCorner.X And MousePosition.X < (mSplashCorner.X + 300) Then
            If MousePosition.Y > (mSplashCorner.Y + 360) And MousePosition.Y < (mSplashCorner.Y + 400) Then
                Process.Start("http://www.youtube.com/user/ExampleChannel")
            End If
        End If
    End Sub

    Private Sub frmMDI_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mClient.MouseMove
        If MousePosition.X > mSplashCorner.X And MousePosition.X < (mSplashCorner.X + 320) Then
            If MousePosition.Y > (mSplashCorner.Y + 240) And MousePosition.Y < (mSplashCorner.Y + 290) Then
                ' The cursor is set on the form and stays a hand until a move outside both
                ' rectangles reaches the reset at the end.
                Me.Cursor = System.Windows.Forms.Cursors.Hand
                Exit Sub
            End If
        End If

        If MousePosition.X > mSplashCorner.X And MousePosition.X < (mSplashCorner.X + 300) Then
            If MousePosition.Y > (mSplashCorner.Y + 360) And MousePosition.Y < (mSplashCorner.Y + 400) Then
                Me.Cursor = System.Windows.Forms.Cursors.Hand
                Exit Sub
            End If
        End If
        ' Outside both rectangles the cursor is reset, so it does not stay a hand after the
        ' pointer leaves a hotspot.
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub frmMDI_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles mClient.Paint
        ' Each client repaint redraws the picture and refreshes mSplashCorner.
        PaintSplash(e.Graphics)
    End Sub

    Private Sub mClient_MouseMove(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mClient.Resize
        ' On resize the picture is drawn at once through a new Graphics, which recentres it and
        ' moves mSplashCorner to match the new size; Using disposes the Graphics afterwards.
        Using gg As Graphics = mClient.CreateGraphics()
            PaintSplash(gg)
        End Using
    End Sub

    Private Sub tbOffer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateMenuItem.Click
        ' Update does nothing while the online source (index 1) is selected; settingDatasource
        ' also disables this item in that state.
        If mnDataSrc.SelectedIndex = 1 Then Exit Sub

        ' Every MDI child is closed before the modal update dialog opens.
        For Each ch As Form In MdiChildren
            ch.Close()
        Next
        frmUpdate.ShowDialog()
    End Sub

    Private Sub tlbUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateToolButton.Click, AnalysisToolButton.Click, _
            NewsToolButton.Click, PortfolioEntryToolButton.Click, PortfolioToolButton.Click, PatternToolButton.Click, TradeCalcToolButton.Click, _
            tbInbox.Click, tlbSector.Click, tbIData.Click, tbOffer.Click, tbMChart.Click, tbTicker.Click, tbINews.Click, tbAlarm.Click, tbSMS.Click
        ' Each button just triggers a menu item's click, and PerformClick raises Click only while
        ' that item is enabled, so the menu states set in settingDatasource also govern these
        ' buttons.
        If sender Is AnalysisToolButton Then
            MainMenuItem.PerformClick()
        ElseIf sender Is NewsToolButton Then
            mnNews.PerformClick()
        ElseIf sender Is PatternToolButton Then
            PatternMenuItem.PerformClick()
        ElseIf sender Is PortfolioToolButton Then
            PortfolioMenu.PerformClick()
        ElseIf sender Is PortfolioEntryToolButton Then
            mnPFEntry.PerformClick()
        ElseIf sender Is TradeCalcToolButton Then
            TradeCalculatorMenuItem.PerformClick()
        ElseIf sender Is UpdateToolButton Then
            UpdateMenuItem.PerformClick()
        ElseIf sender Is tlbSector Then
            mnSector.PerformClick()
        ElseIf sender Is tbInbox Then
            InboxMenuItem.PerformClick()
        ElseIf sender Is tbIData Then
            BonusMenuItem.PerformClick()
        ElseIf sender Is tbOffer Then
            PositionMenuItem.PerformClick()
        ElseIf sender Is tbMChart Then
            IntradayMenuItem.PerformClick()
        ElseIf sender Is tbTicker Then
            OfferMenuItem.PerformClick()
        ElseIf sender Is tbAlarm Then
            TickerMenuItem.PerformClick()
        ElseIf sender Is tbSMS Then
            mnSMS.PerformClick()
        ElseIf sender Is tbINews Then
            MinuteMenuItem.PerformClick()
        End If
    End Sub

    Private Sub tbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaintainMenuItem.Click
        ' UpdLDR(3) runs while the connection is still open and UpdLDR(2) after it is closed. The
        ' splash is shown before Close so FormClosed does not end the program. Mono raises the
        ' splash's Shown inside Show: without a password the splash has then shown this window
        ' again and closed, so this window stays open.
        For Each ch As Form In MdiChildren
            ch.Close()
        Next

        Me.Cursor = Cursors.WaitCursor

        Database.WriteLog("Log out")

        Database.UpdLDR(3)

        Database.Connection.Close()

        Database.UpdLDR(2)

        Database.Connection.Dispose()

        Me.Cursor = Cursors.Default
        frmSplash.Show()
        If frmSplash.Visible Then Me.Close()
    End Sub

    Private Sub mnMobile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnFeature.Click, mnVideo.Click, _
            ToolbarSeparatorTen.Click, TechAnalysisTwoMenuItem.Click, mnTA3.Click, TechAnalysisFourMenuItem.Click, HomeOneMenuItem.Click, _
            HomeTwoMenuItem.Click, RemoteMenuItem.Click, PictureMenuItem.Click, mnPay.Click, mnForum.Click, mnArchive.Click, mnTATut.Click, _
            mnLHome.Click, MobileMenuItem.Click
        ' Starts as Nothing; the mnPay branch returns before linkUrl is used.
        Dim linkUrl As String = Nothing
        If sender Is ToolbarSeparatorTen Then
            linkUrl = "http://www.youtube.com/user/ExampleChannel#p/search/2/example1"
        ElseIf sender Is TechAnalysisTwoMenuItem Then
            linkUrl = "http://www.youtube.com/user/ExampleChannel#p/search/3/example2"
        ElseIf sender Is mnTA3 Then
            linkUrl = "http://www.youtube.com/user/ExampleChannel#p/search/1/example3"
        ElseIf sender Is TechAnalysisFourMenuItem Then
            linkUrl = "http://www.youtube.com/user/ExampleChannel#p/search/4/example4"
        ElseIf sender Is RemoteMenuItem Then
            linkUrl = "http://www.youtube.com/watch?v=example5"
        ElseIf sender Is HomeOneMenuItem Then
            linkUrl = "http://www.youtube.com/watch?v=example6#t=6m8s"
        ElseIf sender Is HomeTwoMenuItem Then
            linkUrl = "http://www.youtube.com/watch?v=example5#t=2m4s"
        ElseIf sender Is mnVideo Then
            linkUrl = "http://forum.example/index.php?showforum=3"
        ElseIf sender Is mnFeature Then
            linkUrl = "http://forum.example/index.php?showforum=3"
        ElseIf sender Is PictureMenuItem Then
            linkUrl = "http://forum.example/index.php?showforum=3"
        ElseIf sender Is mnLHome Then
            linkUrl = "http://www.site.example/"
        ElseIf sender Is mnForum Then
            linkUrl = "http://community.example/forum"
        ElseIf sender Is mnArchive Then
            linkUrl = "http://www.youtube.com/user/ExampleChannel#g/c/example7"
        ElseIf sender Is mnTATut Then
            linkUrl = "mailto:support@mail.example"
        ElseIf sender Is MobileMenuItem Then
            linkUrl = "http://www.youtube.com/user/ExampleChannel"
        ElseIf sender Is mnPay Then
            Try
                Dim UHtml, MHtml, fContent As String
                ' Two texts come from Database.getdFromWebS: a page template, and an update text
                ' whose name has Database.cMachine appended.
                Dim fTicker As String = Database.getdFromWebS("SyrerenTicker.ptlive", String.Empty, True)
                fContent = Database.getdFromWebS("Update.html" & Database.cMachine, String.Empty, True, String.Empty, True)

                ' The update text must contain ">x<"; without it, the thrown message is shown by
                ' the catch below and no file is written.
                If fContent.IndexOf(">x<") = -1 Then
                    Throw New Exception("Update.WR.a30f61b00452a75d03de4a1df12f5f06" & Database.Separator & " Post support@mail.example for update")
                End If
                ' MHtml and UHtml are the blocks getdBlock returns for the markers "{mobile}" and
                ' "{update}", taken once in each order.
                MHtml = Database.getdBlock(fContent, 0, "{mobile}", "{update}", String.Empty, False, False, False)
                UHtml = Database.getdBlock(fContent, 0, "{update}", "{mobile}", String.Empty, False, False, False)

                ' Three placeholder strings in the template are replaced: a host name with
                ' Database.cMachine, and two others with MHtml and UHtml.
                fTicker = fTicker.Replace("x.yahooapis.com", Database.cMachine)
                fTicker = fTicker.Replace("JUSTQUOTE", MHtml)
                fTicker = fTicker.Replace("updates.example/version.html", UHtml)
                ' The result is passed through getdBlock with "<html" as the start marker before
                ' it is written to the local file in Database.cLoc.
                fTicker = Database.getdBlock(fTicker, 0, "<html", String.Empty, String.Empty, True, False, False)
                System.IO.File.WriteAllText(Database.cLoc + "SyrerenM.html", fTicker)
                ' Database.Timeout is called on the written file before the file is opened with
                ' its default handler.
                Database.Timeout(Database.cLoc + "SyrerenM.html", 500, 100)
                Process.Start(Database.cLoc + "SyrerenM.html")
            Catch ex As Exception
                ' Any failure while fetching, checking, writing or opening ends here in a critical
                ' message box.
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
            Exit Sub
        End If

        ' Every handled sender except mnPay sets linkUrl before this call.
        Process.Start(linkUrl)
    End Sub

    Private Sub mnArchive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TradeCalculatorMenuItem.Click
        ' The form is shown directly rather than through FrmShow, so no MdiParent is set here and
        ' no history entry is recorded.
        frmTCalc.Show()
        frmTCalc.BringToFront()
    End Sub

    Private Sub tbNews_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BonusMenuItem.Click, PositionMenuItem.Click, _
            IntradayMenuItem.Click, OfferMenuItem.Click, MinuteMenuItem.Click, TickerMenuItem.Click, OrderMenuItem.Click, mnSMS.Click, OmoMenuItem.Click
        ' Setting SelectedIndex to 1 raises SelectedIndexChanged only when the value actually
        ' changes. That closes all children and reconnects to the online file before the form
        ' below is shown; when the online source is already selected, nothing reconnects.
        If sender Is BonusMenuItem Then
            ' When frmDown is already visible it is only brought to the front, so the source
            ' switch and UpdLDR(1) run only when it opens.
            If Not frmDown.Visible Then
                mnDataSrc.SelectedIndex = 1
                Database.UpdLDR(1)
                frmDown.Show()
            Else
                frmDown.BringToFront()
            End If
        ElseIf sender Is IntradayMenuItem Then
            mnDataSrc.SelectedIndex = 1
            frmAlarm.Show()
            frmAlarm.BringToFront()
        ElseIf sender Is OfferMenuItem Then
            mnDataSrc.SelectedIndex = 1
            frmTickTable.Show()
            frmTickTable.BringToFront()
        ElseIf sender Is TickerMenuItem Then
            ' This item shows frmAlarm as an MDI child through FrmShow, while IntradayMenuItem
            ' shows the same form without setting MdiParent here.
            mnDataSrc.SelectedIndex = 1
            FrmShow(frmAlarm)
        ElseIf sender Is OrderMenuItem Then
            ' The items from here on keep the current data source.
            FrmShow(frmOrder)
        ElseIf sender Is PositionMenuItem Then
            frmOffBrowse.Show()
            frmOffBrowse.BringToFront()
        ElseIf sender Is MinuteMenuItem Then
            FrmShow(tNews)
        ElseIf sender Is mnSMS Then
            FrmShow(frmSMS)
        ElseIf sender Is OmoMenuItem Then
            FrmShow(frmMChart)
        End If
    End Sub

    Private Sub mnCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnNews.Click, mnPFEntry.Click, PortfolioMenu.Click, _
            mnPFSet.Click, PortfolioSummaryMenuItem.Click, PasswordMenuItem.Click, DividendCalculatorMenuItem.Click, AddressBookMenuItem.Click, _
            PatternMenuItem.Click, MainMenuItem.Click, FutureValueMenuItem.Click, InboxMenuItem.Click, CombinedMenuItem.Click, mnSector.Click, _
            IpoMenuItem.Click, SpareMenuItemOne.Click, mnPosition.Click, ForumMenuItem.Click
        ' frmScans is restored to Normal and brought to the front without an MdiParent or a
        ' history entry.
        If sender Is PatternMenuItem Then
            frmScans.Show()
            frmScans.WindowState = FormWindowState.Normal
            frmScans.BringToFront()
        ElseIf sender Is PasswordMenuItem Then
            FrmShow(frmChangePass)
        ElseIf sender Is PortfolioSummaryMenuItem Then
            FrmShow(frmPFSum)
        ElseIf sender Is AddressBookMenuItem Then
            FrmShow(AbExportForm)
        ElseIf sender Is MainMenuItem Then
            FrmShow(frmMain)
        ElseIf sender Is PortfolioMenu Then
            FrmShow(frmPF)
        ElseIf sender Is mnPFSet Then
            FrmShow(frmPFSett)
        ElseIf sender Is mnPFEntry Then
            FrmShow(frmPFEntry)
        ElseIf sender Is DividendCalculatorMenuItem Then
            FrmShow(frmDivCalc)
        ElseIf sender Is SpareMenuItemOne Then
            FrmShow(frmBonus)
        ElseIf sender Is mnPosition Then
            FrmShow(frmPosition)
        ElseIf sender Is ForumMenuItem Then
            ' When online, switching to index 0 closes all children and reopens the offline file
            ' through SelectedIndexChanged before UpdLDR(1) runs and frmReg is shown.
            If mnDataSrc.SelectedIndex = 1 Then
                mnDataSrc.SelectedIndex = 0
                Database.UpdLDR(1)
            End If

            FrmShow(frmReg)
        ElseIf sender Is mnSector Then
            FrmShow(frmSector)
        ElseIf sender Is IpoMenuItem Then
            FrmShow(frmIPO)
        ElseIf sender Is CombinedMenuItem Then
            FrmShow(frmCombined)
        ElseIf sender Is InboxMenuItem Then
            FrmShow(frmNotice)
        ElseIf sender Is FutureValueMenuItem Then
            FrmShow(frmFVC)
        ElseIf sender Is mnNews Then
            FrmShow(frmNews)
        End If

    End Sub

    ''' <summary>
    ''' The common way to show a form as an MDI child and record it in the history; it is Public, so
    ''' other code can call it too.
    ''' </summary>
    Public Sub FrmShow(ByVal frm As Form)
        ' MdiParent is set before Show so the form opens inside this window; resetting WindowState
        ' afterwards restores a minimized or maximized child.
        frm.MdiParent = Me
        frm.Show()
        frm.WindowState = FormWindowState.Normal
        frm.BringToFront()

        ' mRecentTitles(0) throws while the list is empty, so the catch records the first title.
        Try
            ' A title is pushed only when it differs from the current top. For example, showing A
            ' twice leaves [A], and then showing B gives [B, A].
            If mRecentTitles(0) <> frm.Text Then
                mRecentTitles.Insert(0, frm.Text)
            End If
        Catch ex As Exception
            mRecentTitles.Insert(0, frm.Text)
        End Try

    End Sub

    Private Sub mnDataSrc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnDataSrc.SelectedIndexChanged
        If mIgnoreSourceChange Then Exit Sub
        ' Every switch, including the switch back after a failure, first closes all MDI children
        ' and the open connection.
        For Each ch As Form In MdiChildren
            ch.Close()
        Next

        If Database.Connection.State = ConnectionState.Open Then
            Database.Connection.Close()
        End If

        If mnDataSrc.SelectedIndex = 0 Then
            ' Index 0 is the offline source, a local file passed to Database.JetConnection.
            Database.Connection.ConnectionString = Database.JetConnection("D.pdat")
        Else
            ' The online source is a copy of a base file in Database.cLoc, with "1" added to the
            ' extension. The copy is made only when it is missing, and Database.Timeout is then
            ' called on it, so later switches reuse the existing copy.
            If Not System.IO.File.Exists(Database.cLoc + "ICICI - PEER COMPARISON.msap1") Then
                System.IO.File.Copy(Database.cLoc + "ICICI - PEER COMPARISON.msap", Database.cLoc + "ICICI - PEER COMPARISON.msap1", True)
                Database.Timeout(Database.cLoc + "ICICI - PEER COMPARISON.msap1", 1000, 1000)
            End If

            Database.UpdLDR(1)
            Database.Connection.ConnectionString = Database.JetConnection("ICICI - PEER COMPARISON.msap1")
        End If

        Try
            ' A failure to open, or any error in the steps after it, goes to the catch.
            Database.Connection.Open()
            Database.DbCommand.Connection = Database.Connection

            Database.cMachine = Database.GetMachine()
            ' The offline source restores the application title and the offline layout, then
            ' returns before the online title is set.
            If mnDataSrc.SelectedIndex = 0 Then
                Me.Text = Database.AppTitle()
                settingDatasource(False)
                Exit Sub
            End If

            ' The title is read from the "IC" setting only while cr_Title is empty, so a value
            ' that is already set is kept.
            If Database.cr_Title = String.Empty Then
                Database.cr_Title = Database.ReadSetting("IC", String.Empty)
            End If

            Me.Text = "Syreren Home - " + Database.cr_Title

            settingDatasource(True)

        Catch ex As Exception
            ' Setting the index back to 0 raises this handler again and connects to the offline
            ' file. If that also fails, setting 0 a second time changes nothing and raises no
            ' event, so the loop stops after the second message.
            MsgBox("Check User Id and Password, Network access or Firewall setting. Contact support@mail.example for support.", MsgBoxStyle.Critical)
            mnDataSrc.SelectedIndex = 0

        End Try
    End Sub

    Private Sub settingDatasource(ByVal online As Boolean)
        ' True shows the online toolbar buttons and separators and hides or disables the offline
        ' controls; False does the reverse, and each listed control belongs to just one of the two
        ' groups.
        tbAlarm.Visible = online
        tbIData.Visible = online
        tbINews.Visible = online
        tbMChart.Visible = online
        tbOffer.Visible = online
        tbTicker.Visible = online
        tbISEP1.Visible = online
        tbISEP2.Visible = online

        UpdateToolButton.Visible = Not online
        PortfolioEntryToolButton.Visible = Not online
        UpdateMenuItem.Enabled = Not online
        mnPFEntry.Enabled = Not online
        mnPFSet.Enabled = Not online
        MaintainMenuItem.Enabled = Not online
        FutureValueMenuItem.Enabled = Not online
        SpareMenuItemOne.Enabled = Not online
        PasswordMenuItem.Enabled = Not online
    End Sub

    Private Function getWindowIndex(ByVal title As String) As Integer
        ' Counting starts at -1 so the first item gives 0. With String.Empty the title test is
        ' skipped, and the result is the checked item's position: for items A, B (checked), C it
        ' returns 1. With nothing checked the loop runs off the end and returns 2, the last
        ' position, and an empty list returns -1.
        Dim idx As Object = -1
        For Each item As ToolStripMenuItem In WindowMenuItem.DropDownItems
            idx += 1
            ' A title of one character or none never matches by text.
            If title.Length > 1 AndAlso item.Text = title Then
                Exit For
            End If
            If item.Checked Then
                Exit For
            End If
        Next
        Return CInt(idx)
    End Function

    Private Sub tlbBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ForwardToolButton.Click, tlbFor.Click, BackToolButton.Click
        Dim found As Boolean
        ' Any exception, such as mRecentTitles holding fewer than two titles, is swallowed, and the click
        ' does nothing.
        Try
            ' Navigation needs at least two entries in the window list.
            If WindowMenuItem.DropDownItems.Count > 1 Then
                ' This button moves to the previous window-list entry and wraps from the first
                ' entry to the last. For example, with 3 children and entry 0 checked, mCurIdx
                ' becomes 3 and then 2.
                If sender Is ForwardToolButton Then
                    mCurIdx = getWindowIndex(String.Empty)
                    If mCurIdx <= 0 Then
                        mCurIdx = MdiChildren.Length
                    End If
                    mCurIdx -= 1
                    WindowMenuItem.DropDownItems(mCurIdx).PerformClick()
                ElseIf sender Is tlbFor Then
                    ' tlbFor moves to the next entry and wraps from the last entry (Length - 1) to
                    ' 0. For example, with 3 children and entry 2 checked, mCurIdx becomes -1 and
                    ' then 0. Both directions rely on window-list positions 0 to
                    ' MdiChildren.Length - 1 matching the children.
                    mCurIdx = getWindowIndex(String.Empty)
                    If mCurIdx = MdiChildren.Length - 1 Then
                        mCurIdx = -1
                    End If
                    mCurIdx += 1
                    WindowMenuItem.DropDownItems(mCurIdx).PerformClick()
                ElseIf sender Is BackToolButton Then
                    ' When the top two history entries are equal, the previous-index window and
                    ' then the active window are pushed, so mRecentTitles(1) names a different window.
                    If mRecentTitles(0) = mRecentTitles(1) Then
                        mCurIdx = getWindowIndex(String.Empty)
                        mPrevIdx = mCurIdx - 1
                        If mPrevIdx < 0 Then
                            mPrevIdx = MdiChildren.Length - 1
                        End If
                        ' Substring(3) drops the window list's three-character numbering prefix,
                        ' such as "&1 ", which leaves the form's title.
                        mRecentTitles.Insert(0, WindowMenuItem.DropDownItems(mPrevIdx).Text.Substring(3))
                        mRecentTitles.Insert(0, WindowMenuItem.DropDownItems(mCurIdx).Text.Substring(3))
                    End If

                    found = False
                    For Each frm As Form In MdiChildren
                        ' Back activates the window titled mRecentTitles(1) and pushes that title,
                        ' so repeated presses alternate between two windows. For example, [B, A]
                        ' activates A and becomes [A, B, A].
                        If frm.Text = mRecentTitles(1) Then
                            frm.BringToFront()
                            frm.Focus()
                            If mRecentTitles(0) <> frm.Text Then
                                mRecentTitles.Insert(0, frm.Text)
                            End If
                            found = True
                            Exit For
                        End If
                    Next

                    If Not found Then
                        ' When no open child has that title, for example because it was closed,
                        ' the previous and current window-list titles are pushed and the search
                        ' runs once more.
                        mCurIdx = getWindowIndex(String.Empty)
                        mPrevIdx = mCurIdx - 1
                        If mPrevIdx < 0 Then
                            mPrevIdx = MdiChildren.Length - 1
                        End If
                        mRecentTitles.Insert(0, WindowMenuItem.DropDownItems(mPrevIdx).Text.Substring(3))
                        mRecentTitles.Insert(0, WindowMenuItem.DropDownItems(mCurIdx).Text.Substring(3))

                        For Each frm As Form In MdiChildren
                            If frm.Text = mRecentTitles(1) Then
                                frm.BringToFront()
                                frm.Focus()
                                If mRecentTitles(0) <> frm.Text Then
                                    mRecentTitles.Insert(0, frm.Text)
                                End If
                                found = True
                                Exit For
                            End If
                        Next
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnWindow_ClickItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles WindowMenuItem.DropDownItemClicked
        Try
            ' Window-list clicks record the chosen title with the same rule as FrmShow; on an
            ' empty history, mRecentTitles(0) throws and the catch records the first title.
            If mRecentTitles(0) <> e.ClickedItem.Text.Substring(3) Then
                mRecentTitles.Insert(0, e.ClickedItem.Text.Substring(3))
            End If
        Catch ex As Exception
            mRecentTitles.Insert(0, e.ClickedItem.Text.Substring(3))
        End Try
    End Sub

    ''' <summary>
    ''' Paints the start picture in the middle of the empty MDI area and keeps its top-left corner,
    ''' in screen coordinates, in mSplashCorner for the two link hotspots. The picture is a blank
    ''' placeholder of the hotspots' extent.
    ''' </summary>
    Private Sub PaintSplash(ByVal g As Graphics)
        ' The 320 by 400 size is the outer extent of both hotspot rectangles.
        Dim picture As New Bitmap(320, 400)
        ' Integer division centres the picture: an 800 by 600 client gives a corner at (240, 100).
        ' A client smaller than 320 by 400 gives a negative coordinate, and the picture is
        ' clipped.
        Dim corner As New Point((mClient.ClientSize.Width - picture.Width) \ 2, (mClient.ClientSize.Height - picture.Height) \ 2)
        g.DrawImage(picture, corner)
        ' The corner is converted to screen coordinates because the hotspot tests compare it with
        ' MousePosition, which is also in screen coordinates.
        mSplashCorner = mClient.PointToScreen(corner)
    End Sub

End Class
