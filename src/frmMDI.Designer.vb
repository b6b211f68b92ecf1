<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMDI
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMDI))
        Me.HintToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenuStrip = New System.Windows.Forms.MenuStrip
        Me.MainMenuRoot = New System.Windows.Forms.ToolStripMenuItem
        Me.UpdateMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MainMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnSector = New System.Windows.Forms.ToolStripMenuItem
        Me.CombinedMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolbarSeparatorSix = New System.Windows.Forms.ToolStripSeparator
        Me.mnNews = New System.Windows.Forms.ToolStripMenuItem
        Me.InboxMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolbarSeparatorFifteen = New System.Windows.Forms.ToolStripSeparator
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PortfolioMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnPFEntry = New System.Windows.Forms.ToolStripMenuItem
        Me.PortfolioMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnPFSet = New System.Windows.Forms.ToolStripMenuItem
        Me.PortfolioSummaryMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PatternMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolbarSeparatorThirteen = New System.Windows.Forms.ToolStripSeparator
        Me.AddressBookMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolbarSeparatorSeven = New System.Windows.Forms.ToolStripSeparator
        Me.CalculatorMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TradeCalculatorMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DividendCalculatorMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnPosition = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolbarSeparatorNine = New System.Windows.Forms.ToolStripSeparator
        Me.IpoMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolbarSeparatorEight = New System.Windows.Forms.ToolStripSeparator
        Me.MaintainMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FutureValueMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SpareMenuItemOne = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolbarSeparatorOne = New System.Windows.Forms.ToolStripSeparator
        Me.PasswordMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SpareMenuItemTwelve = New System.Windows.Forms.ToolStripMenuItem
        Me.BonusMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PositionMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IntradayMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OfferMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MinuteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.TickerMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OrderMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnSMS = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.OmoMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WindowMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ForumMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.mnFeature = New System.Windows.Forms.ToolStripMenuItem
        Me.mnForum = New System.Windows.Forms.ToolStripMenuItem
        Me.mnLHome = New System.Windows.Forms.ToolStripMenuItem
        Me.mnTATut = New System.Windows.Forms.ToolStripMenuItem
        Me.mnArchive = New System.Windows.Forms.ToolStripMenuItem
        Me.mnVideo = New System.Windows.Forms.ToolStripMenuItem
        Me.PictureMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RemoteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolbarSeparatorFive = New System.Windows.Forms.ToolStripSeparator
        Me.TechAnalysisOneMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolbarSeparatorTen = New System.Windows.Forms.ToolStripMenuItem
        Me.TechAnalysisTwoMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnTA3 = New System.Windows.Forms.ToolStripMenuItem
        Me.TechAnalysisFourMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.HomeOneMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HomeTwoMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.mnPay = New System.Windows.Forms.ToolStripMenuItem
        Me.mnDataSrc = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tbIData = New System.Windows.Forms.ToolStripButton
        Me.tbOffer = New System.Windows.Forms.ToolStripButton
        Me.tbMChart = New System.Windows.Forms.ToolStripButton
        Me.tbTicker = New System.Windows.Forms.ToolStripButton
        Me.tbINews = New System.Windows.Forms.ToolStripButton
        Me.tbAlarm = New System.Windows.Forms.ToolStripButton
        Me.tbISEP1 = New System.Windows.Forms.ToolStripSeparator
        Me.tbISEP2 = New System.Windows.Forms.ToolStripSeparator
        Me.UpdateToolButton = New System.Windows.Forms.ToolStripButton
        Me.AnalysisToolButton = New System.Windows.Forms.ToolStripButton
        Me.tlbSector = New System.Windows.Forms.ToolStripButton
        Me.NewsToolButton = New System.Windows.Forms.ToolStripButton
        Me.ToolbarSeparatorThree = New System.Windows.Forms.ToolStripSeparator
        Me.PortfolioEntryToolButton = New System.Windows.Forms.ToolStripButton
        Me.PortfolioToolButton = New System.Windows.Forms.ToolStripButton
        Me.ToolbarSeparatorFour = New System.Windows.Forms.ToolStripSeparator
        Me.PatternToolButton = New System.Windows.Forms.ToolStripButton
        Me.TradeCalcToolButton = New System.Windows.Forms.ToolStripButton
        Me.tbSMS = New System.Windows.Forms.ToolStripButton
        Me.tbInbox = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ForwardToolButton = New System.Windows.Forms.ToolStripButton
        Me.BackToolButton = New System.Windows.Forms.ToolStripButton
        Me.tlbFor = New System.Windows.Forms.ToolStripButton
        Me.MobileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MainMenuStrip.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenuStrip
        '
        Me.MainMenuStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MainMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainMenuRoot, Me.PortfolioMenuItem, Me.SettingsMenuItem, Me.SpareMenuItemTwelve, Me.WindowMenuItem, Me.HelpToolStripMenuItem, Me.mnDataSrc})
        Me.MainMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MainMenuStrip.MdiWindowListItem = Me.WindowMenuItem
        Me.MainMenuStrip.Name = "MainMenuStrip"
        Me.MainMenuStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MainMenuStrip.Size = New System.Drawing.Size(1024, 25)
        Me.MainMenuStrip.TabIndex = 42
        Me.MainMenuStrip.Text = "MainMenuStrip"
        '
        'MainMenuRoot
        '
        Me.MainMenuRoot.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UpdateMenuItem, Me.MainMenuItem, Me.mnSector, Me.CombinedMenuItem, Me.ToolbarSeparatorSix, Me.mnNews, Me.InboxMenuItem, Me.ToolbarSeparatorFifteen, Me.ExitMenuItem})
        Me.MainMenuRoot.Name = "MainMenuRoot"
        Me.MainMenuRoot.Size = New System.Drawing.Size(41, 21)
        Me.MainMenuRoot.Text = "&File"
        '
        'UpdateMenuItem
        '
        Me.UpdateMenuItem.Name = "UpdateMenuItem"
        Me.UpdateMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.UpdateMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.UpdateMenuItem.Text = "Update &Data"
        '
        'MainMenuItem
        '
        Me.MainMenuItem.Name = "MainMenuItem"
        Me.MainMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.MainMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.MainMenuItem.Text = "Analysis"
        '
        'mnSector
        '
        Me.mnSector.Name = "mnSector"
        Me.mnSector.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.mnSector.Size = New System.Drawing.Size(250, 22)
        Me.mnSector.Text = "Sector"
        '
        'CombinedMenuItem
        '
        Me.CombinedMenuItem.Name = "CombinedMenuItem"
        Me.CombinedMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.CombinedMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.CombinedMenuItem.Text = "Combined View"
        '
        'ToolbarSeparatorSix
        '
        Me.ToolbarSeparatorSix.Name = "ToolbarSeparatorSix"
        Me.ToolbarSeparatorSix.Size = New System.Drawing.Size(247, 6)
        '
        'mnNews
        '
        Me.mnNews.Name = "mnNews"
        Me.mnNews.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnNews.Size = New System.Drawing.Size(250, 22)
        Me.mnNews.Text = "News"
        '
        'InboxMenuItem
        '
        Me.InboxMenuItem.Name = "InboxMenuItem"
        Me.InboxMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.InboxMenuItem.Text = "Inbox"
        '
        'ToolbarSeparatorFifteen
        '
        Me.ToolbarSeparatorFifteen.Name = "ToolbarSeparatorFifteen"
        Me.ToolbarSeparatorFifteen.Size = New System.Drawing.Size(247, 6)
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Name = "ExitMenuItem"
        Me.ExitMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.ExitMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.ExitMenuItem.Text = "Exit"
        '
        'PortfolioMenuItem
        '
        Me.PortfolioMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnPFEntry, Me.PortfolioMenu, Me.mnPFSet, Me.PortfolioSummaryMenuItem})
        Me.PortfolioMenuItem.Name = "PortfolioMenuItem"
        Me.PortfolioMenuItem.Size = New System.Drawing.Size(59, 21)
        Me.PortfolioMenuItem.Text = "&Portfolio"
        '
        'mnPFEntry
        '
        Me.mnPFEntry.Name = "mnPFEntry"
        Me.mnPFEntry.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.mnPFEntry.Size = New System.Drawing.Size(199, 22)
        Me.mnPFEntry.Text = "Portfolio Entry"
        '
        'PortfolioMenu
        '
        Me.PortfolioMenu.Name = "PortfolioMenu"
        Me.PortfolioMenu.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.PortfolioMenu.Size = New System.Drawing.Size(199, 22)
        Me.PortfolioMenu.Text = "Portfolio"
        '
        'mnPFSet
        '
        Me.mnPFSet.Name = "mnPFSet"
        Me.mnPFSet.Size = New System.Drawing.Size(199, 22)
        Me.mnPFSet.Text = "Portfolio Setting"
        '
        'PortfolioSummaryMenuItem
        '
        Me.PortfolioSummaryMenuItem.Name = "PortfolioSummaryMenuItem"
        Me.PortfolioSummaryMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.PortfolioSummaryMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.PortfolioSummaryMenuItem.Text = "Portfolio Summary"
        '
        'SettingsMenuItem
        '
        Me.SettingsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PatternMenuItem, Me.ToolbarSeparatorThirteen, Me.AddressBookMenuItem, Me.ToolbarSeparatorSeven, Me.CalculatorMenuItem, Me.TradeCalculatorMenuItem, Me.DividendCalculatorMenuItem, Me.mnPosition, Me.ToolbarSeparatorNine, Me.IpoMenuItem, Me.ToolbarSeparatorEight, Me.MaintainMenuItem, Me.FutureValueMenuItem, Me.SpareMenuItemOne, Me.ToolbarSeparatorOne, Me.PasswordMenuItem})
        Me.SettingsMenuItem.Name = "SettingsMenuItem"
        Me.SettingsMenuItem.Size = New System.Drawing.Size(44, 21)
        Me.SettingsMenuItem.Text = "&Tools"
        '
        'PatternMenuItem
        '
        Me.PatternMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PatternMenuItem.Name = "PatternMenuItem"
        Me.PatternMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.PatternMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.PatternMenuItem.Text = "Pattern"
        '
        'ToolbarSeparatorThirteen
        '
        Me.ToolbarSeparatorThirteen.Name = "ToolbarSeparatorThirteen"
        Me.ToolbarSeparatorThirteen.Size = New System.Drawing.Size(235, 6)
        '
        'AddressBookMenuItem
        '
        Me.AddressBookMenuItem.Name = "AddressBookMenuItem"
        Me.AddressBookMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.AddressBookMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.AddressBookMenuItem.Text = "Address Book"
        '
        'ToolbarSeparatorSeven
        '
        Me.ToolbarSeparatorSeven.Name = "ToolbarSeparatorSeven"
        Me.ToolbarSeparatorSeven.Size = New System.Drawing.Size(235, 6)
        '
        'CalculatorMenuItem
        '
        Me.CalculatorMenuItem.Name = "CalculatorMenuItem"
        Me.CalculatorMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.CalculatorMenuItem.Text = "Calculator"
        '
        'TradeCalculatorMenuItem
        '
        Me.TradeCalculatorMenuItem.Name = "TradeCalculatorMenuItem"
        Me.TradeCalculatorMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.TradeCalculatorMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.TradeCalculatorMenuItem.Text = "Trade Calculator"
        '
        'DividendCalculatorMenuItem
        '
        Me.DividendCalculatorMenuItem.Name = "DividendCalculatorMenuItem"
        Me.DividendCalculatorMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.DividendCalculatorMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.DividendCalculatorMenuItem.Text = "Dividend Calculator"
        '
        'mnPosition
        '
        Me.mnPosition.ForeColor = System.Drawing.Color.Black
        Me.mnPosition.Name = "mnPosition"
        Me.mnPosition.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnPosition.Size = New System.Drawing.Size(238, 22)
        Me.mnPosition.Text = "Position"
        '
        'ToolbarSeparatorNine
        '
        Me.ToolbarSeparatorNine.Name = "ToolbarSeparatorNine"
        Me.ToolbarSeparatorNine.Size = New System.Drawing.Size(235, 6)
        '
        'IpoMenuItem
        '
        Me.IpoMenuItem.Name = "IpoMenuItem"
        Me.IpoMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.IpoMenuItem.Text = "IPO"
        '
        'ToolbarSeparatorEight
        '
        Me.ToolbarSeparatorEight.Name = "ToolbarSeparatorEight"
        Me.ToolbarSeparatorEight.Size = New System.Drawing.Size(235, 6)
        '
        'MaintainMenuItem
        '
        Me.MaintainMenuItem.Name = "MaintainMenuItem"
        Me.MaintainMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.MaintainMenuItem.Text = "Log &out"
        '
        'FutureValueMenuItem
        '
        Me.FutureValueMenuItem.Name = "FutureValueMenuItem"
        Me.FutureValueMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.FutureValueMenuItem.Text = "Future Value"
        '
        'SpareMenuItemOne
        '
        Me.SpareMenuItemOne.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SpareMenuItemOne.Name = "SpareMenuItemOne"
        Me.SpareMenuItemOne.Size = New System.Drawing.Size(238, 22)
        Me.SpareMenuItemOne.Text = "Bonus"
        '
        'ToolbarSeparatorOne
        '
        Me.ToolbarSeparatorOne.Name = "ToolbarSeparatorOne"
        Me.ToolbarSeparatorOne.Size = New System.Drawing.Size(235, 6)
        '
        'PasswordMenuItem
        '
        Me.PasswordMenuItem.Name = "PasswordMenuItem"
        Me.PasswordMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.PasswordMenuItem.Text = "Password"
        '
        'SpareMenuItemTwelve
        '
        Me.SpareMenuItemTwelve.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BonusMenuItem, Me.PositionMenuItem, Me.MobileMenuItem, Me.IntradayMenuItem, Me.OfferMenuItem, Me.MinuteMenuItem, Me.ToolStripSeparator16, Me.TickerMenuItem, Me.OrderMenuItem, Me.mnSMS, Me.ToolStripSeparator17, Me.OmoMenuItem})
        Me.SpareMenuItemTwelve.ForeColor = System.Drawing.Color.Blue
        Me.SpareMenuItemTwelve.Name = "SpareMenuItemTwelve"
        Me.SpareMenuItemTwelve.Size = New System.Drawing.Size(86, 21)
        Me.SpareMenuItemTwelve.Text = "&Online"
        '
        'BonusMenuItem
        '
        Me.BonusMenuItem.Name = "BonusMenuItem"
        Me.BonusMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.BonusMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.BonusMenuItem.Text = "Intraday Data"
        '
        'PositionMenuItem
        '
        Me.PositionMenuItem.Name = "PositionMenuItem"
        Me.PositionMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.PositionMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.PositionMenuItem.Text = "Offer Info"
        '
        'IntradayMenuItem
        '
        Me.IntradayMenuItem.Name = "IntradayMenuItem"
        Me.IntradayMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.IntradayMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.IntradayMenuItem.Text = "Real Time Chart"
        '
        'OfferMenuItem
        '
        Me.OfferMenuItem.Name = "OfferMenuItem"
        Me.OfferMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.OfferMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.OfferMenuItem.Text = "Syreren Ticker"
        '
        'MinuteMenuItem
        '
        Me.MinuteMenuItem.Name = "MinuteMenuItem"
        Me.MinuteMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.MinuteMenuItem.Text = "Public info"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(179, 6)
        '
        'TickerMenuItem
        '
        Me.TickerMenuItem.Name = "TickerMenuItem"
        Me.TickerMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.TickerMenuItem.Text = "Alarm Setting"
        '
        'OrderMenuItem
        '
        Me.OrderMenuItem.Name = "OrderMenuItem"
        Me.OrderMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.OrderMenuItem.Text = "Order Watch"
        '
        'mnSMS
        '
        Me.mnSMS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.mnSMS.Name = "mnSMS"
        Me.mnSMS.Size = New System.Drawing.Size(182, 22)
        Me.mnSMS.Text = "SMS-Telephone Alert"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(179, 6)
        '
        'OmoMenuItem
        '
        Me.OmoMenuItem.Name = "OmoMenuItem"
        Me.OmoMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.OmoMenuItem.Text = "OHLC Analysis"
        '
        'WindowMenuItem
        '
        Me.WindowMenuItem.Name = "WindowMenuItem"
        Me.WindowMenuItem.Size = New System.Drawing.Size(57, 21)
        Me.WindowMenuItem.Text = "&Window"
        Me.WindowMenuItem.ToolTipText = "Open windows"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ForumMenuItem, Me.ToolStripSeparator9, Me.mnFeature, Me.mnForum, Me.mnLHome, Me.mnTATut, Me.mnArchive, Me.mnVideo, Me.PictureMenuItem, Me.RemoteMenuItem, Me.ToolbarSeparatorFive, Me.TechAnalysisOneMenuItem, Me.ToolStripSeparator10, Me.HomeOneMenuItem, Me.HomeTwoMenuItem, Me.ToolStripSeparator11, Me.mnPay})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 21)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'ForumMenuItem
        '
        Me.ForumMenuItem.ForeColor = System.Drawing.Color.Blue
        Me.ForumMenuItem.Name = "ForumMenuItem"
        Me.ForumMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.ForumMenuItem.Text = "Register"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(230, 6)
        '
        'mnFeature
        '
        Me.mnFeature.Name = "mnFeature"
        Me.mnFeature.Size = New System.Drawing.Size(233, 22)
        Me.mnFeature.Text = "Features"
        '
        'mnForum
        '
        Me.mnForum.ForeColor = System.Drawing.Color.Blue
        Me.mnForum.Name = "mnForum"
        Me.mnForum.Size = New System.Drawing.Size(233, 22)
        Me.mnForum.Text = "Community"
        '
        'mnLHome
        '
        Me.mnLHome.Name = "mnLHome"
        Me.mnLHome.Size = New System.Drawing.Size(233, 22)
        Me.mnLHome.Text = "Home"
        '
        'mnTATut
        '
        Me.mnTATut.Name = "mnTATut"
        Me.mnTATut.Size = New System.Drawing.Size(233, 22)
        Me.mnTATut.Text = "TA Tutorial"
        '
        'mnArchive
        '
        Me.mnArchive.Name = "mnArchive"
        Me.mnArchive.Size = New System.Drawing.Size(233, 22)
        Me.mnArchive.Text = "Archive"
        '
        'mnVideo
        '
        Me.mnVideo.Name = "mnVideo"
        Me.mnVideo.Size = New System.Drawing.Size(233, 22)
        Me.mnVideo.Text = "Video"
        '
        'PictureMenuItem
        '
        Me.PictureMenuItem.Name = "PictureMenuItem"
        Me.PictureMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.PictureMenuItem.Text = "Pictures"
        '
        'RemoteMenuItem
        '
        Me.RemoteMenuItem.Name = "RemoteMenuItem"
        Me.RemoteMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.RemoteMenuItem.Text = "Remote Help"
        '
        'ToolbarSeparatorFive
        '
        Me.ToolbarSeparatorFive.Name = "ToolbarSeparatorFive"
        Me.ToolbarSeparatorFive.Size = New System.Drawing.Size(230, 6)
        '
        'TechAnalysisOneMenuItem
        '
        Me.TechAnalysisOneMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolbarSeparatorTen, Me.TechAnalysisTwoMenuItem, Me.mnTA3, Me.TechAnalysisFourMenuItem})
        Me.TechAnalysisOneMenuItem.Name = "TechAnalysisOneMenuItem"
        Me.TechAnalysisOneMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.TechAnalysisOneMenuItem.Text = "Technical Analysis"
        '
        'ToolbarSeparatorTen
        '
        Me.ToolbarSeparatorTen.Name = "ToolbarSeparatorTen"
        Me.ToolbarSeparatorTen.Size = New System.Drawing.Size(191, 22)
        Me.ToolbarSeparatorTen.Text = "Lesson 1"
        '
        'TechAnalysisTwoMenuItem
        '
        Me.TechAnalysisTwoMenuItem.Name = "TechAnalysisTwoMenuItem"
        Me.TechAnalysisTwoMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.TechAnalysisTwoMenuItem.Text = "Lesson 2"
        '
        'mnTA3
        '
        Me.mnTA3.Name = "mnTA3"
        Me.mnTA3.Size = New System.Drawing.Size(191, 22)
        Me.mnTA3.Text = "Lesson 3"
        '
        'TechAnalysisFourMenuItem
        '
        Me.TechAnalysisFourMenuItem.Name = "TechAnalysisFourMenuItem"
        Me.TechAnalysisFourMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.TechAnalysisFourMenuItem.Text = "Lesson 4"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(230, 6)
        '
        'HomeOneMenuItem
        '
        Me.HomeOneMenuItem.Name = "HomeOneMenuItem"
        Me.HomeOneMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.HomeOneMenuItem.Text = "Home Page"
        '
        'HomeTwoMenuItem
        '
        Me.HomeTwoMenuItem.Name = "HomeTwoMenuItem"
        Me.HomeTwoMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.HomeTwoMenuItem.Text = "Home Page (Mirror)"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(230, 6)
        '
        'mnPay
        '
        Me.mnPay.Name = "mnPay"
        Me.mnPay.Size = New System.Drawing.Size(233, 22)
        Me.mnPay.Text = "Mobile Ticker"
        '
        'mnDataSrc
        '
        Me.mnDataSrc.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.mnDataSrc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.mnDataSrc.AutoSize = False
        Me.mnDataSrc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.mnDataSrc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnDataSrc.ForeColor = System.Drawing.Color.Blue
        Me.mnDataSrc.Items.AddRange(New Object() {"Offline", "Online"})
        Me.mnDataSrc.Name = "mnDataSrc"
        Me.mnDataSrc.Size = New System.Drawing.Size(115, 21)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripMargin = New System.Windows.Forms.Padding(4)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbIData, Me.tbOffer, Me.tbMChart, Me.tbTicker, Me.tbINews, Me.tbAlarm, Me.tbISEP1, Me.tbISEP2, Me.UpdateToolButton, Me.AnalysisToolButton, Me.tlbSector, Me.NewsToolButton, Me.ToolbarSeparatorThree, Me.PortfolioEntryToolButton, Me.PortfolioToolButton, Me.ToolbarSeparatorFour, Me.PatternToolButton, Me.TradeCalcToolButton, Me.tbSMS, Me.tbInbox, Me.ToolStripSeparator2})
        Me.ToolStrip1.Location = New System.Drawing.Point(609, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(414, 25)
        Me.ToolStrip1.TabIndex = 44
        Me.ToolStrip1.Text = "Toolbar"
        '
        'tbIData
        '
        Me.tbIData.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbIData.Image = CType(ImageResources.IData, System.Drawing.Image)
        Me.tbIData.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbIData.Name = "tbIData"
        Me.tbIData.Size = New System.Drawing.Size(23, 22)
        Me.tbIData.Text = "Intraday"
        '
        'tbOffer
        '
        Me.tbOffer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbOffer.Image = CType(ImageResources.Offer, System.Drawing.Image)
        Me.tbOffer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbOffer.Name = "tbOffer"
        Me.tbOffer.Size = New System.Drawing.Size(23, 22)
        Me.tbOffer.Text = "Offer"
        '
        'tbMChart
        '
        Me.tbMChart.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbMChart.Image = CType(ImageResources.MinuteChart, System.Drawing.Image)
        Me.tbMChart.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbMChart.Name = "tbMChart"
        Me.tbMChart.Size = New System.Drawing.Size(23, 22)
        Me.tbMChart.Text = "Real Time Chart"
        '
        'tbTicker
        '
        Me.tbTicker.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbTicker.Image = CType(ImageResources.Ticker, System.Drawing.Image)
        Me.tbTicker.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbTicker.Name = "tbTicker"
        Me.tbTicker.Size = New System.Drawing.Size(23, 22)
        Me.tbTicker.Text = "Syreren Ticker"
        '
        'tbINews
        '
        Me.tbINews.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbINews.Image = CType(ImageResources.INews, System.Drawing.Image)
        Me.tbINews.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbINews.Name = "tbINews"
        Me.tbINews.Size = New System.Drawing.Size(23, 22)
        Me.tbINews.Text = "Info"
        '
        'tbAlarm
        '
        Me.tbAlarm.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbAlarm.Image = CType(ImageResources.Alarm, System.Drawing.Image)
        Me.tbAlarm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbAlarm.Name = "tbAlarm"
        Me.tbAlarm.Size = New System.Drawing.Size(23, 22)
        Me.tbAlarm.Text = "Alarm Setting"
        '
        'tbISEP1
        '
        Me.tbISEP1.Name = "tbISEP1"
        Me.tbISEP1.Size = New System.Drawing.Size(6, 25)
        '
        'tbISEP2
        '
        Me.tbISEP2.Name = "tbISEP2"
        Me.tbISEP2.Size = New System.Drawing.Size(6, 25)
        '
        'UpdateToolButton
        '
        Me.UpdateToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.UpdateToolButton.Image = CType(resources.GetObject("tlbUpdate.Image"), System.Drawing.Image)
        Me.UpdateToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.UpdateToolButton.Name = "UpdateToolButton"
        Me.UpdateToolButton.Size = New System.Drawing.Size(23, 22)
        Me.UpdateToolButton.Text = "ToolStripButton1"
        Me.UpdateToolButton.ToolTipText = "Update"
        '
        'AnalysisToolButton
        '
        Me.AnalysisToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AnalysisToolButton.Image = CType(resources.GetObject("tlbAnalysis.Image"), System.Drawing.Image)
        Me.AnalysisToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AnalysisToolButton.Name = "AnalysisToolButton"
        Me.AnalysisToolButton.Size = New System.Drawing.Size(23, 22)
        Me.AnalysisToolButton.Text = "ToolStripButton2"
        Me.AnalysisToolButton.ToolTipText = "Stock Analysis"
        '
        'tlbSector
        '
        Me.tlbSector.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tlbSector.Image = CType(resources.GetObject("tlbSector.Image"), System.Drawing.Image)
        Me.tlbSector.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlbSector.Name = "tlbSector"
        Me.tlbSector.Size = New System.Drawing.Size(23, 22)
        Me.tlbSector.Text = "Sector Analysis"
        '
        'NewsToolButton
        '
        Me.NewsToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewsToolButton.Image = CType(resources.GetObject("tlbNews.Image"), System.Drawing.Image)
        Me.NewsToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewsToolButton.Name = "NewsToolButton"
        Me.NewsToolButton.Size = New System.Drawing.Size(23, 22)
        Me.NewsToolButton.Text = "ToolStripButton3"
        Me.NewsToolButton.ToolTipText = "News"
        '
        'ToolbarSeparatorThree
        '
        Me.ToolbarSeparatorThree.Name = "ToolbarSeparatorThree"
        Me.ToolbarSeparatorThree.Size = New System.Drawing.Size(6, 25)
        '
        'PortfolioEntryToolButton
        '
        Me.PortfolioEntryToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PortfolioEntryToolButton.Image = CType(resources.GetObject("tlbPFEntry.Image"), System.Drawing.Image)
        Me.PortfolioEntryToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PortfolioEntryToolButton.Name = "PortfolioEntryToolButton"
        Me.PortfolioEntryToolButton.Size = New System.Drawing.Size(23, 22)
        Me.PortfolioEntryToolButton.Text = "ToolStripButton4"
        Me.PortfolioEntryToolButton.ToolTipText = "Portfolio Entry"
        '
        'PortfolioToolButton
        '
        Me.PortfolioToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PortfolioToolButton.Image = CType(resources.GetObject("tlbPF.Image"), System.Drawing.Image)
        Me.PortfolioToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PortfolioToolButton.Name = "PortfolioToolButton"
        Me.PortfolioToolButton.Size = New System.Drawing.Size(23, 22)
        Me.PortfolioToolButton.Text = "ToolStripButton5"
        Me.PortfolioToolButton.ToolTipText = "Portfolio"
        '
        'ToolbarSeparatorFour
        '
        Me.ToolbarSeparatorFour.Name = "ToolbarSeparatorFour"
        Me.ToolbarSeparatorFour.Size = New System.Drawing.Size(6, 25)
        '
        'PatternToolButton
        '
        Me.PatternToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PatternToolButton.Image = CType(resources.GetObject("tlbPattern.Image"), System.Drawing.Image)
        Me.PatternToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PatternToolButton.Name = "PatternToolButton"
        Me.PatternToolButton.Size = New System.Drawing.Size(23, 22)
        Me.PatternToolButton.Text = "ToolStripButton6"
        Me.PatternToolButton.ToolTipText = "Pattern"
        '
        'TradeCalcToolButton
        '
        Me.TradeCalcToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TradeCalcToolButton.Image = CType(resources.GetObject("tlbTCalc.Image"), System.Drawing.Image)
        Me.TradeCalcToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TradeCalcToolButton.Name = "TradeCalcToolButton"
        Me.TradeCalcToolButton.Size = New System.Drawing.Size(23, 22)
        Me.TradeCalcToolButton.Text = "ToolStripButton7"
        Me.TradeCalcToolButton.ToolTipText = "Trade Calculator"
        '
        'tbSMS
        '
        Me.tbSMS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbSMS.Image = CType(ImageResources.Sms, System.Drawing.Image)
        Me.tbSMS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbSMS.Name = "tbSMS"
        Me.tbSMS.Size = New System.Drawing.Size(23, 22)
        Me.tbSMS.Text = "SMS"
        '
        'tbInbox
        '
        Me.tbInbox.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbInbox.Image = CType(ImageResources.Inbox, System.Drawing.Image)
        Me.tbInbox.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbInbox.Name = "tbInbox"
        Me.tbInbox.Size = New System.Drawing.Size(23, 22)
        Me.tbInbox.Text = "Inbox"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ForwardToolButton, Me.BackToolButton, Me.tlbFor})
        Me.ToolStrip2.Location = New System.Drawing.Point(499, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(72, 25)
        Me.ToolStrip2.TabIndex = 46
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ForwardToolButton
        '
        Me.ForwardToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ForwardToolButton.Image = CType(ImageResources.Back, System.Drawing.Image)
        Me.ForwardToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ForwardToolButton.Name = "ForwardToolButton"
        Me.ForwardToolButton.Size = New System.Drawing.Size(23, 22)
        Me.ForwardToolButton.Text = "Back"
        '
        'BackToolButton
        '
        Me.BackToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BackToolButton.Image = CType(ImageResources.Last, System.Drawing.Image)
        Me.BackToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BackToolButton.Name = "BackToolButton"
        Me.BackToolButton.Size = New System.Drawing.Size(23, 22)
        Me.BackToolButton.Text = "Last"
        Me.BackToolButton.ToolTipText = "Last"
        '
        'tlbFor
        '
        Me.tlbFor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tlbFor.Image = CType(ImageResources.Forward, System.Drawing.Image)
        Me.tlbFor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlbFor.Name = "tlbFor"
        Me.tlbFor.Size = New System.Drawing.Size(23, 22)
        Me.tlbFor.Text = "Forward"
        '
        'MobileMenuItem
        '
        Me.MobileMenuItem.Name = "MobileMenuItem"
        Me.MobileMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.MobileMenuItem.Text = "Mobile"
        '
        'frmMDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1024, 449)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MainMenuStrip)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        MyBase.MainMenuStrip = Me.MainMenuStrip
        Me.Name = "frmMDI"
        Me.Text = "Syreren"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainMenuStrip.ResumeLayout(False)
        Me.MainMenuStrip.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HintToolTip As System.Windows.Forms.ToolTip
    Friend Shadows WithEvents MainMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents MainMenuRoot As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnNews As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PortfolioMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnPFEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PortfolioMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnPFSet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PortfolioSummaryMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasswordMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalculatorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TradeCalculatorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DividendCalculatorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddressBookMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PatternMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents UpdateToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents AnalysisToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewsToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PortfolioEntryToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PortfolioToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PatternToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TradeCalcToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolbarSeparatorThree As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolbarSeparatorFour As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnFeature As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnVideo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolbarSeparatorFive As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolbarSeparatorSix As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FutureValueMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MaintainMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolbarSeparatorSeven As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolbarSeparatorEight As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolbarSeparatorOne As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TechAnalysisOneMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolbarSeparatorTen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TechAnalysisTwoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnTA3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TechAnalysisFourMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HomeOneMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HomeTwoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InboxMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CombinedMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbInbox As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnPay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSector As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IpoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolbarSeparatorNine As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnDataSrc As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents SpareMenuItemTwelve As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolbarSeparatorFifteen As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolbarSeparatorThirteen As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tlbSector As System.Windows.Forms.ToolStripButton
    Friend WithEvents SpareMenuItemOne As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnPosition As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BonusMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PositionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntradayMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OfferMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MinuteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TickerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSMS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OmoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbIData As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnForum As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnArchive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnTATut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ForumMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbISEP1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbISEP2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbOffer As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbMChart As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbTicker As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbINews As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbAlarm As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbSMS As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ForwardToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlbFor As System.Windows.Forms.ToolStripButton
    Friend WithEvents BackToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnLHome As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MobileMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
