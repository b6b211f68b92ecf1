''' <summary>
''' The main window: its menus and toolbar, Back/Forward/Last and the Window list, the data-source
''' switch, Log out and the start picture's hotspots.
''' </summary>
Public Class MainWindowTests

    ''' <summary>
    ''' The main window, opened through the splash as the program opens it where none is open.
    ''' </summary>
    Friend Shared Function Main() As frmMDI
        ' An open main window left by an earlier test is reused, so tests share one window unless
        ' a log-out replaced it.
        Dim f = Application.OpenForms.OfType(Of frmMDI)().FirstOrDefault(Function(x) x.Visible)
        If f Is Nothing Then
            ' Every stored password is blanked so the splash has none to ask for before it opens
            ' the main window.
            Database.crl("UPDATE tAdmins SET pPass = ''")
            Database.SaveSetting("CovDate", Format(Today, "yyyy-MM-dd"))
            Opened(Of frmSplash)()
            ' DoEvents lets the splash run its handlers so the main window is shown before the
            ' lookup; First throws if it still is not there.
            Application.DoEvents()
            f = Application.OpenForms.OfType(Of frmMDI)().First(Function(x) x.Visible)
        End If
        Return f
    End Function

    ''' <summary>
    ''' Runs the action as a user would: message boxes are answered Yes, modal windows closed, and an
    ''' error is passed over as Continue does. Returns the types of the windows that came up.
    ''' </summary>
    Private Shared Function Clicking(ByVal action As Action) As List(Of Type)
        Dim seen As New List(Of Type)
        ' Windows already open are noted so that only those the action brings up are reported at
        ' the end.
        Dim before = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToList()
        Dim timer As New Windows.Forms.Timer() With {.Interval = 50}
        ' A Windows Forms timer ticks on the UI thread, so it runs while the action pumps
        ' messages, as inside a modal dialog's loop, which is when boxes and dialogs need closing.
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       ' A message box is matched by its type name; setting
                                       ' DialogResult on a modal form closes it with that answer.
                                       If f.GetType().Name.Contains("MessageBox") Then
                                           f.DialogResult = DialogResult.Yes
                                       ElseIf f.Modal Then
                                           ' Other modal windows are recorded before being closed,
                                           ' since they are gone by the time the action returns.
                                           seen.Add(f.GetType())
                                           f.Close()
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
            ' Pumps pending messages so windows opened with Show and handlers queued by the action
            ' take effect before the tally.
            Application.DoEvents()
        Catch ex As Exception
            ' An exception goes into Errors instead of failing the test, much as Continue on the
            ' program's error box passes it over, so later steps still run.
            Errors.Add(ex)
        Finally
            ' Stopped even on error so the timer does not answer boxes during later tests.
            timer.Stop()
        End Try
        ' Visible windows that were not open before the action are added to the modal ones seen.
        seen.AddRange(Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso Not before.Contains(f)).Select(Function(f) f.GetType()))
        Return seen
    End Function

    ''' <summary>
    ''' Closes every window but the main window and the splash.
    ''' </summary>
    Private Shared Sub CloseWindows()
        ' ToList takes a snapshot because closing changes OpenForms; each close goes through
        ' Clicking so any prompt it raises is answered Yes.
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso Not TypeOf x Is frmMDI AndAlso Not TypeOf x Is frmSplash).ToList()
            Clicking(Sub() f.Close())
        Next
    End Sub

    <Fact>
    Public Sub EveryMenuAndToolbarItemOpensItsWindow()
        Dim m = Main()
        CloseWindows()
        ' Index 0 of the data-source list is the offline data file, as the data-source test shows.
        Clicking(Sub() m.mnDataSrc.SelectedIndex = 0)
        ' Offline items first: going online disables some and shows the online buttons.
        Dim items As Object(,) = {
            {m.UpdateMenuItem, GetType(frmUpdate)}, {m.MainMenuItem, GetType(frmMain)}, {m.mnSector, GetType(frmSector)},
            {m.CombinedMenuItem, GetType(frmCombined)}, {m.mnNews, GetType(frmNews)}, {m.InboxMenuItem, GetType(frmNotice)},
            {m.mnPFEntry, GetType(frmPFEntry)}, {m.PortfolioMenu, GetType(frmPF)}, {m.mnPFSet, GetType(frmPFSett)},
            {m.PortfolioSummaryMenuItem, GetType(frmPFSum)}, {m.PatternMenuItem, GetType(frmScans)}, {m.AddressBookMenuItem, GetType(AbExportForm)},
            {m.TradeCalculatorMenuItem, GetType(frmTCalc)}, {m.DividendCalculatorMenuItem, GetType(frmDivCalc)}, {m.mnPosition, GetType(frmPosition)},
            {m.IpoMenuItem, GetType(frmIPO)}, {m.FutureValueMenuItem, GetType(frmFVC)}, {m.SpareMenuItemOne, GetType(frmBonus)},
            {m.PasswordMenuItem, GetType(frmChangePass)},
            {m.UpdateToolButton, GetType(frmUpdate)}, {m.AnalysisToolButton, GetType(frmMain)}, {m.tlbSector, GetType(frmSector)},
            {m.NewsToolButton, GetType(frmNews)}, {m.PortfolioEntryToolButton, GetType(frmPFEntry)}, {m.PortfolioToolButton, GetType(frmPF)},
            {m.PatternToolButton, GetType(frmScans)}, {m.TradeCalcToolButton, GetType(frmTCalc)}, {m.tbSMS, GetType(frmSMS)},
            {m.tbInbox, GetType(frmNotice)},
            {m.BonusMenuItem, GetType(frmDown)}, {m.PositionMenuItem, GetType(frmOffBrowse)}, {m.IntradayMenuItem, GetType(frmAlarm)},
            {m.OfferMenuItem, GetType(frmTickTable)}, {m.MinuteMenuItem, GetType(tNews)}, {m.TickerMenuItem, GetType(frmAlarm)}, {m.OrderMenuItem, GetType(frmOrder)},
            {m.mnSMS, GetType(frmSMS)}, {m.OmoMenuItem, GetType(frmMChart)},
            {m.tbIData, GetType(frmDown)}, {m.tbOffer, GetType(frmOffBrowse)}, {m.tbMChart, GetType(frmAlarm)},
            {m.tbTicker, GetType(frmTickTable)}, {m.tbINews, GetType(tNews)}, {m.tbAlarm, GetType(frmAlarm)},
            {m.ForumMenuItem, GetType(frmReg)}}
        ' Misses are gathered by item name so one run reports every item that opened the wrong
        ' window, not just the first.
        Dim missing As New List(Of String)
        For i As Integer = 0 To items.GetLength(0) - 1
            Dim item = CType(items(i, 0), ToolStripItem)
            ' Each click starts with only the main window open, since Clicking reports new windows
            ' only.
            CloseWindows()
            ' Column 0 of a row is the item clicked, column 1 the form type expected among the
            ' windows it brought up; several items share a form, as frmAlarm shows.
            If Not Clicking(Sub() item.PerformClick()).Contains(CType(items(i, 1), Type)) Then missing.Add(item.Name)
        Next
        Assert.Empty(missing)
        CloseWindows()
    End Sub

    <Fact>
    Public Sub AShortcutKeysErrorIsShownAndTheProgramGoesOn()
        Dim m = Main()
        CloseWindows()
        Clicking(Sub() m.mnDataSrc.SelectedIndex = 0)
        ' Emptied so its first entry comes from this key press.
        Errors.Clear()
        ' &H100 is the Windows key-down message; passing it for F2 to PreProcessMessage sends it
        ' down the window's shortcut-key path as a real key press would.
        Dim key As Message = Message.Create(m.Handle, &H100, New IntPtr(Keys.F2), IntPtr.Zero)
        Dim escaped As Exception = Nothing
        ' Answering closes error boxes with OK and Record.Exception catches anything that escapes,
        ' which must be nothing.
        Answering(DialogResult.OK, Sub() escaped = Record.Exception(Sub() m.PreProcessMessage(key)))
        Assert.Null(escaped)
        ' Load's lists fill from the data file; it stops first at the hidden grid font size.
        Assert.IsType(Of InvalidCastException)(Errors.First())
        Assert.Contains(Errors, Function(e) e.Message = "Empty SQL statement")
        ' Despite the errors, the shortcut's window, frmMain, is still opened as a child of the
        ' main window.
        Assert.Contains(m.MdiChildren, Function(c) TypeOf c Is frmMain)
        CloseWindows()
    End Sub

    Private Shared Function ActiveTitle(ByVal m As frmMDI) As String
        ' Throws if no child is active, so callers open at least one window first.
        Return m.ActiveMdiChild.Text
    End Function

    <Fact>
    Public Sub BackForwardAndLastStepThroughTheWindows()
        Dim m = Main()
        CloseWindows()
        ' Opens Sector, IPO and Bonus in that order, so Bonus, the last opened, is active.
        For Each item In {m.mnSector, m.IpoMenuItem, m.SpareMenuItemOne}
            Clicking(Sub() item.PerformClick())
        Next
        Assert.Equal("Bonus", ActiveTitle(m))
        ' Forward wraps from the last window to the first; Back from the first to the last.
        Clicking(Sub() m.tlbFor.PerformClick())
        Assert.Equal("Sector", ActiveTitle(m))
        Clicking(Sub() m.tlbFor.PerformClick())
        Assert.Equal("IPO", ActiveTitle(m))
        ' ForwardToolButton steps opposite to tlbFor: from IPO back to Sector, then from Sector,
        ' the first, around to Bonus, the last.
        Clicking(Sub() m.ForwardToolButton.PerformClick())
        Assert.Equal("Sector", ActiveTitle(m))
        Clicking(Sub() m.ForwardToolButton.PerformClick())
        Assert.Equal("Bonus", ActiveTitle(m))
        ' Last goes back to the window used before, and again to the one before that.
        Clicking(Sub() m.BackToolButton.PerformClick())
        ' The window used before Bonus was Sector, and before Sector it was Bonus, so two presses
        ' alternate between them.
        Assert.Equal("Sector", ActiveTitle(m))
        Clicking(Sub() m.BackToolButton.PerformClick())
        Assert.Equal("Bonus", ActiveTitle(m))
        CloseWindows()
    End Sub

    <Fact>
    Public Sub TheWindowListActivatesAWindowAndLastReturns()
        Dim m = Main()
        CloseWindows()
        Clicking(Sub() m.mnSector.PerformClick())
        Clicking(Sub() m.IpoMenuItem.PerformClick())
        ' The Window menu lists the open children in opening order, numbered with mnemonic
        ' ampersands.
        Assert.Equal({"&1 Sector", "&2 IPO"}, m.WindowMenuItem.DropDownItems.Cast(Of ToolStripItem)().Select(Function(i) i.Text).ToArray())
        Clicking(Sub() m.WindowMenuItem.DropDownItems(0).PerformClick())
        Assert.Equal("Sector", ActiveTitle(m))
        ' Choosing Sector from the list counts as a change of window, so Last returns to IPO,
        ' active just before it.
        Clicking(Sub() m.BackToolButton.PerformClick())
        Assert.Equal("IPO", ActiveTitle(m))
        CloseWindows()
    End Sub

    <Fact>
    Public Sub OnlineOpensTheKeptCopyAndOfflineTheDataFile()
        Dim m = Main()
        ' The online copy lies beside the data file in the program folder.
        Dim copy As String = Database.AppPath & "ICICI - PEER COMPARISON.msap1"
        Clicking(Sub() m.mnDataSrc.SelectedIndex = 0)
        ' Fresh runs while offline, so the table it prepares is in the data file.
        Fresh("ICIW_EDPLspt")
        ' Deleting the copy makes the next switch online create it from scratch.
        If IO.File.Exists(copy) Then IO.File.Delete(copy)
        Clicking(Sub() m.mnDataSrc.SelectedIndex = 1)
        ' Going online points the shared connection at the copy, retitles the window, shows
        ' tbIData and disables MaintainMenuItem, the item the log-out tests use.
        Assert.Equal(copy, Database.Connection.DataSource)
        Assert.StartsWith("Syreren Home - ", m.Text)
        Assert.True(m.tbIData.Available)
        Assert.False(m.MaintainMenuItem.Enabled)
        Database.crl("INSERT INTO ICIW_EDPLspt (DayNum) VALUES (#01/05/2024#)")
        Clicking(Sub() m.mnDataSrc.SelectedIndex = 0)
        Assert.Equal(Database.AppPath & "D.pdat", Database.Connection.DataSource)
        ' The row written online is absent from the data file, so the two files are separate
        ' databases.
        Assert.Null(Database.FtchRcd("DayNum", "ICIW_EDPLspt", String.Empty))
        Assert.Equal(Database.AppTitle(), m.Text)
        Assert.False(m.tbIData.Available)
        Assert.True(m.MaintainMenuItem.Enabled)
        ' The copy is made once: going online again finds what was written there.
        Clicking(Sub() m.mnDataSrc.SelectedIndex = 1)
        Assert.NotNull(Database.FtchRcd("DayNum", "ICIW_EDPLspt", String.Empty))
        ' Ends offline so later tests read the data file.
        Clicking(Sub() m.mnDataSrc.SelectedIndex = 0)
    End Sub

    Private Shared Sub SetPassword(ByVal m As frmMDI, ByVal password As String)
        ' Clicking closes modal windows, so the change-password window is found afterwards only
        ' because it opens modeless and stays visible.
        Clicking(Sub() m.PasswordMenuItem.PerformClick())
        Dim change = Application.OpenForms.OfType(Of frmChangePass)().First(Function(x) x.Visible)
        ' The old password is the stored one run through Decrypt; concatenating with an empty
        ' string turns a Nothing result into an empty string first.
        change.OldPassBox.Text = Decrypt(CStr(String.Empty & Database.FtchRcd("pPass", "tAdmins", String.Empty)))
        change.NewPassBox.Text = password
        change.ConfirmBox.Text = password
        Clicking(Sub() change.SaveButton.PerformClick())
    End Sub

    <Fact>
    Public Sub LogOutReturnsToTheSplash()
        Dim m = Main()
        CloseWindows()
        Clicking(Sub() m.mnDataSrc.SelectedIndex = 0)
        ' With a password set, logging out leaves the splash asking for it.
        SetPassword(m, "s3cret")
        Clicking(Sub() m.mnSector.PerformClick())
        Clicking(Sub() m.MaintainMenuItem.PerformClick())
        ' Logging out disposes the main window rather than hiding it.
        Assert.True(m.IsDisposed)
        Dim splash = Application.OpenForms.OfType(Of frmSplash)().First(Function(x) x.Visible)
        Assert.True(splash.PassBox.Visible)
        splash.PassBox.Text = "s3cret"
        Clicking(Sub() splash.GoButton.PerformClick())
        ' Once the password is accepted a new main window opens, and Main finds it as the visible
        ' one.
        Dim again = Main()
        Assert.NotSame(m, again)
        Assert.Equal(Database.AppTitle(), again.Text)
        Assert.Equal("iasof 0 (Online)", again.tbInbox.Text)
        Assert.Equal("iasof 0 (Online)", again.InboxMenuItem.Text)
        ' The Sector window does not carry over to the new main window.
        Assert.Empty(again.MdiChildren)
        ' Blanked again so later tests meet no password box.
        SetPassword(again, String.Empty)
    End Sub

    <Fact>
    Public Sub LogOutWithoutAPasswordComesBackToTheMainWindow()
        Dim m = Main()
        CloseWindows()
        Clicking(Sub() m.mnDataSrc.SelectedIndex = 0)
        Clicking(Sub() m.mnSector.PerformClick())
        Clicking(Sub() m.MaintainMenuItem.PerformClick())
        Assert.Empty(Application.OpenForms.OfType(Of frmSplash)().Where(Function(x) x.Visible))
        ' With no password set, Log out shows no splash, keeps the same main window, closes its
        ' children and leaves the connection open.
        Assert.Same(m, Main())
        Assert.Empty(m.MdiChildren)
        Assert.Equal(ConnectionState.Open, Database.Connection.State)
    End Sub

    <Fact>
    Public Sub TheStartPictureHasTwoLinkHotspots()
        Dim m = Main()
        CloseWindows()
        Dim client = m.Controls.OfType(Of MdiClient)().First()
        client.Refresh()
        ' The start picture is taken as 320 by 400 centred in the MDI client area; corner is its
        ' top-left in screen coordinates.
        Dim corner = client.PointToScreen(New Point((client.ClientSize.Width - 320) \ 2, (client.ClientSize.Height - 400) \ 2))
        ' OnMouseMove is protected, so reflection runs the client's mouse-move handling without a
        ' real mouse.
        Dim onMove = GetType(Control).GetMethod("OnMouseMove", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim cursorAt = Function(x As Integer, y As Integer) As Cursor
                           ' The point is set on the screen cursor, not in the event arguments,
                           ' which stay at 0,0; the answer is the cursor the main window ends up
                           ' with.
                           Cursor.Position = New Point(corner.X + x, corner.Y + y)
                           onMove.Invoke(client, {New MouseEventArgs(MouseButtons.None, 0, 0, 0, 0)})
                           Return m.Cursor
                       End Function
        ' First hotspot: points just inside its left, right and lower edges give a hand, while x 0
        ' and y 290 fall outside.
        Assert.Equal(Cursors.Hand, cursorAt(1, 241))
        Assert.Equal(Cursors.Hand, cursorAt(319, 289))
        Assert.Equal(Cursors.Default, cursorAt(0, 260))
        Assert.Equal(Cursors.Default, cursorAt(160, 290))
        Assert.Equal(Cursors.Default, cursorAt(160, 320))
        ' Second hotspot: (299,399) is inside, while x 300 one pixel to the right and y 400 at the
        ' picture's bottom are outside.
        Assert.Equal(Cursors.Hand, cursorAt(299, 399))
        Assert.Equal(Cursors.Default, cursorAt(300, 380))
        Assert.Equal(Cursors.Default, cursorAt(160, 400))
    End Sub

End Class
