' The controls frmMain's code uses that no file declares, and InitializeComponent, which creates
' the controls the code uses (the declared ones under the names the code reads) in a plain layout.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts at Left -700, its own width, so it sits wholly left of FirstTabPage; unchecking
    ''' openCheck sets Left to -600. ShowSettingsPanel moves findPanel in here and right-aligns it
    ''' by this panel's width.
    ''' </summary>
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Hover caption for a1Button to a6Button. ShowTipAboveControl centres it over the button just
    ''' above toolPanel, and HideTipLabel hides it again on MouseLeave.
    ''' </summary>
    Friend WithEvents GetPrimaryLabel As System.Windows.Forms.Label
    Friend WithEvents lblDaysL As System.Windows.Forms.Label
    Friend WithEvents GetShowDetailsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents cbxReversalLine As System.Windows.Forms.CheckBox
    Friend WithEvents HoverButton As System.Windows.Forms.Button
    Friend WithEvents GetFilterComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLastPrice As System.Windows.Forms.ComboBox
    Friend WithEvents cmbInputD As System.Windows.Forms.ComboBox
    Friend WithEvents cmbProcType As System.Windows.Forms.ComboBox
    Friend WithEvents comboBoxNumb As System.Windows.Forms.ComboBox
    Friend WithEvents PeriodBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents ConfirmButton As System.Windows.Forms.Button
    Friend WithEvents MapFormBrowser As MapFormBrowser
    Friend WithEvents SummaryView As SummaryView
    ''' <summary>
    ''' Opened by ShowDropDownMenu on moreButton's MouseDown, just below toolPanel.
    ''' </summary>
    Friend WithEvents GroupMenu As System.Windows.Forms.ContextMenuStrip

    ' The interval flags procIntraM marks after a refresh.
    Private chg1d, chg5d, chg20d, chg50d, chg100d As Boolean

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.GetPrimaryLabel = New System.Windows.Forms.Label()
        Me.toolPanel = New System.Windows.Forms.Panel()
        Me.a1Button = New System.Windows.Forms.Button()
        Me.a2Button = New System.Windows.Forms.Button()
        Me.a3Button = New System.Windows.Forms.Button()
        Me.a4Button = New System.Windows.Forms.Button()
        Me.a5Button = New System.Windows.Forms.Button()
        Me.a6Button = New System.Windows.Forms.Button()
        Me.moreButton = New System.Windows.Forms.Button()
        Me.c2Button = New System.Windows.Forms.Button()
        Me.c3Button = New System.Windows.Forms.Button()
        Me.c6Button = New System.Windows.Forms.Button()
        Me.c7Button = New System.Windows.Forms.Button()
        Me.btnC9 = New System.Windows.Forms.Button()
        Me.btnC10 = New System.Windows.Forms.Button()
        Me.btnC11 = New System.Windows.Forms.Button()
        Me.c12Button = New System.Windows.Forms.Button()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.c0Button = New System.Windows.Forms.Button()
        Me.c13Button = New System.Windows.Forms.Button()
        Me.c16Button = New System.Windows.Forms.Button()
        Me.c17Button = New System.Windows.Forms.Button()
        Me.c18Button = New System.Windows.Forms.Button()
        Me.c19Button = New System.Windows.Forms.Button()
        Me.btnC21 = New System.Windows.Forms.Button()
        Me.c23Button = New System.Windows.Forms.Button()
        Me.c24Button = New System.Windows.Forms.Button()
        Me.c25Button = New System.Windows.Forms.Button()
        Me.c26Button = New System.Windows.Forms.Button()
        Me.c27Button = New System.Windows.Forms.Button()
        Me.c28Button = New System.Windows.Forms.Button()
        Me.c29Button = New System.Windows.Forms.Button()
        Me.optionButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.ConfirmButton = New System.Windows.Forms.Button()
        Me.FourthInputBox = New System.Windows.Forms.TextBox()
        Me.clFilterButton = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.favButton = New System.Windows.Forms.Button()
        Me.webLink = New System.Windows.Forms.LinkLabel()
        Me.MainResultsGrid = New System.Windows.Forms.DataGridView()
        Me.EighthCaptionLabel = New System.Windows.Forms.Label()
        Me.panMain = New System.Windows.Forms.Panel()
        Me.favPanel = New System.Windows.Forms.Panel()
        Me.printGrid = New System.Windows.Forms.DataGridView()
        Me.favTree = New System.Windows.Forms.TreeView()
        Me.groupLabel = New System.Windows.Forms.Label()
        Me.SymbolBox = New System.Windows.Forms.ComboBox()
        Me.newButton = New System.Windows.Forms.Button()
        Me.addButton = New System.Windows.Forms.Button()
        Me.removeButton = New System.Windows.Forms.Button()
        Me.syncButton = New System.Windows.Forms.Button()
        Me.portButton = New System.Windows.Forms.Button()
        Me.applyButton = New System.Windows.Forms.Button()
        Me.hideButton = New System.Windows.Forms.Button()
        Me.MainTabs = New System.Windows.Forms.TabControl()
        Me.FirstTabPage = New System.Windows.Forms.TabPage()
        Me.SecondTabPage = New System.Windows.Forms.TabPage()
        Me.dTextLabel = New System.Windows.Forms.Label()
        Me.hScroll = New System.Windows.Forms.HScrollBar()
        Me.wb1Control = New ProgressTracker()
        Me.MapFormBrowser = New MapFormBrowser()
        Me.SummaryView = New SummaryView()
        Me.panCCrit = New System.Windows.Forms.Panel()
        Me.chrtFin = New ChartDirector.WinChartViewer()
        Me.SecondaryGrid = New System.Windows.Forms.DataGridView()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.scripOption = New System.Windows.Forms.RadioButton()
        Me.SecondRadioButton = New System.Windows.Forms.RadioButton()
        Me.ThirdRadioButton = New System.Windows.Forms.RadioButton()
        Me.FirstRadioButton = New System.Windows.Forms.RadioButton()
        Me.FourthRadioButton = New System.Windows.Forms.RadioButton()
        Me.optPV = New System.Windows.Forms.RadioButton()
        Me.eodPanel = New System.Windows.Forms.Panel()
        Me.eodOption = New System.Windows.Forms.RadioButton()
        Me.intraOption = New System.Windows.Forms.RadioButton()
        Me.adjustPanel = New System.Windows.Forms.Panel()
        Me.adjustOption = New System.Windows.Forms.RadioButton()
        Me.actualOption = New System.Windows.Forms.RadioButton()
        Me.cmbSector = New System.Windows.Forms.ComboBox()
        Me.tickBox = New System.Windows.Forms.ComboBox()
        Me.NinthSelectorBox = New System.Windows.Forms.ComboBox()
        Me.EighthSelectorBox = New System.Windows.Forms.ComboBox()
        Me.SeventhSelectorBox = New System.Windows.Forms.ComboBox()
        Me.SixthSelectorBox = New System.Windows.Forms.ComboBox()
        Me.SixthInputBox = New System.Windows.Forms.TextBox()
        Me.FifthInputBox = New System.Windows.Forms.TextBox()
        Me.movAvg3 = New System.Windows.Forms.TextBox()
        Me.txtInd1 = New System.Windows.Forms.TextBox()
        Me.btnBrw1 = New System.Windows.Forms.Button()
        Me.txtInd2 = New System.Windows.Forms.TextBox()
        Me.btnBrw2 = New System.Windows.Forms.Button()
        Me.txtInd3 = New System.Windows.Forms.TextBox()
        Me.btnBrw3 = New System.Windows.Forms.Button()
        Me.txtInd4 = New System.Windows.Forms.TextBox()
        Me.btnBrw4 = New System.Windows.Forms.Button()
        Me.txtInd5 = New System.Windows.Forms.TextBox()
        Me.btnBrw5 = New System.Windows.Forms.Button()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.cmbDraw = New System.Windows.Forms.ComboBox()
        Me.MainCheckBox = New System.Windows.Forms.CheckBox()
        Me.chkPercent = New System.Windows.Forms.CheckBox()
        Me.chkPara = New System.Windows.Forms.CheckBox()
        Me.GetShowDetailsCheckBox = New System.Windows.Forms.CheckBox()
        Me.newsCheck = New System.Windows.Forms.CheckBox()
        Me.openCheck = New System.Windows.Forms.CheckBox()
        Me.cbxReversalLine = New System.Windows.Forms.CheckBox()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.btnNoteSv = New System.Windows.Forms.Button()
        Me.fundButton = New System.Windows.Forms.Button()
        Me.RefreshButton2 = New System.Windows.Forms.Button()
        Me.searchButton = New System.Windows.Forms.Button()
        Me.newsButton = New System.Windows.Forms.Button()
        Me.HoverButton = New System.Windows.Forms.Button()
        Me.fundPanel = New System.Windows.Forms.Panel()
        Me.DetailPanel2 = New ChartDashboard()
        Me.findPanel = New System.Windows.Forms.Panel()
        Me.newsPanel = New System.Windows.Forms.Panel()
        Me.ThirdGrid = New System.Windows.Forms.DataGridView()
        Me.DGVFin = New System.Windows.Forms.DataGridView()
        Me.DGVInt = New System.Windows.Forms.DataGridView()
        Me.ThirdInputBox = New System.Windows.Forms.TextBox()
        Me.SecondInputBox = New System.Windows.Forms.TextBox()
        Me.FirstInputBox = New System.Windows.Forms.TextBox()
        Me.newsGrid = New System.Windows.Forms.DataGridView()
        Me.FirstLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.SecondLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.ThirdLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.lnkQuart = New System.Windows.Forms.LinkLabel()
        Me.lnkRight = New System.Windows.Forms.LinkLabel()
        Me.recordLink = New System.Windows.Forms.LinkLabel()
        Me.agmLink = New System.Windows.Forms.LinkLabel()
        Me.FirstSelectorBox = New System.Windows.Forms.ComboBox()
        Me.SecondSelectorBox = New System.Windows.Forms.ComboBox()
        Me.FourthSelectorBox = New System.Windows.Forms.ComboBox()
        Me.FifthSelectorBox = New System.Windows.Forms.ComboBox()
        Me.GetFilterComboBox = New System.Windows.Forms.ComboBox()
        Me.cmbLastPrice = New System.Windows.Forms.ComboBox()
        Me.YearBox = New System.Windows.Forms.ComboBox()
        Me.comboBoxNumb = New System.Windows.Forms.ComboBox()
        Me.ThirteenthSelectorBox = New System.Windows.Forms.ComboBox()
        Me.FourteenthSelectorBox = New System.Windows.Forms.ComboBox()
        Me.cmbVCap = New System.Windows.Forms.ComboBox()
        Me.TenthSelectorBox = New System.Windows.Forms.ComboBox()
        Me.EleventhSelectorBox = New System.Windows.Forms.ComboBox()
        Me.TwelfthSelectorBox = New System.Windows.Forms.ComboBox()
        Me.MaxLotBox = New System.Windows.Forms.ComboBox()
        Me.cmbComp4 = New System.Windows.Forms.ComboBox()
        Me.QuarterBox = New System.Windows.Forms.ComboBox()
        Me.cmbVPE = New System.Windows.Forms.ComboBox()
        Me.cmbFav = New System.Windows.Forms.ComboBox()
        Me.cmbInputD = New System.Windows.Forms.ComboBox()
        Me.cmbProcType = New System.Windows.Forms.ComboBox()
        Me.PeriodBox2 = New System.Windows.Forms.ComboBox()
        Me.ReportBox = New System.Windows.Forms.ComboBox()
        Me.txtPrice1 = New System.Windows.Forms.TextBox()
        Me.txtPrice2 = New System.Windows.Forms.TextBox()
        Me.lblDaysL = New System.Windows.Forms.Label()
        Me.SecondButton = New System.Windows.Forms.Button()
        Me.ThirdButton = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.FirstButton = New System.Windows.Forms.Button()
        Me.cNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dLtpColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dChngRateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dChngColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dRangeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dVolColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.volChngColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dTradeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cseIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cLtpColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cChngRateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cChngColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cRangeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cVolColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cTradeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.peColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pyeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.totSecColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.xPriceColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nPriceColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ppsColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lastDivColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.divDateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.divRecColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.agmColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.navColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nprColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.yEndColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.categoryColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.directorColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.govColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.instColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.foreignColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.publicColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pValueColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dValColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.paidUpColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.epsColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.yEpsColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lclNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lclDateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lclLtpColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lclHighColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lclLowColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lclVolColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lclTradeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lclCVolColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lclCTradeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.contextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.GroupMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.normalMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.gridMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.chartMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.separator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.colSeqMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.separator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.fontMainMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.separator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.printMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sortMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.separator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.intraRefMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.fontDefaultMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.smallMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.fontMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tgPriceMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tgVolMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlPriceMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlVolMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.clickSortMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.fontDialog = New System.Windows.Forms.FontDialog()
        Me.toolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.irefTimer = New System.Windows.Forms.Timer(Me._components)
        Me.tipTimer = New System.Windows.Forms.Timer(Me._components)
        Me.SuspendLayout()
        '
        'GetPrimaryLabel
        '
        Me.GetPrimaryLabel.Location = New System.Drawing.Point(0, 0)
        Me.GetPrimaryLabel.Name = "GetPrimaryLabel"
        Me.GetPrimaryLabel.Size = New System.Drawing.Size(120, 20)
        Me.GetPrimaryLabel.Visible = False
        Me.Controls.Add(Me.GetPrimaryLabel)
        '
        'toolPanel
        '
        Me.toolPanel.Location = New System.Drawing.Point(0, 22)
        Me.toolPanel.Name = "toolPanel"
        Me.toolPanel.Size = New System.Drawing.Size(1000, 30)
        Me.Controls.Add(Me.toolPanel)
        '
        'a1Button
        '
        Me.a1Button.Location = New System.Drawing.Point(2, 2)
        Me.a1Button.Name = "a1Button"
        Me.a1Button.Size = New System.Drawing.Size(28, 26)
        Me.a1Button.Text = "1"
        Me.toolPanel.Controls.Add(Me.a1Button)
        '
        'a2Button
        '
        Me.a2Button.Location = New System.Drawing.Point(32, 2)
        Me.a2Button.Name = "a2Button"
        Me.a2Button.Size = New System.Drawing.Size(28, 26)
        Me.a2Button.Text = "2"
        Me.toolPanel.Controls.Add(Me.a2Button)
        '
        'a3Button
        '
        Me.a3Button.Location = New System.Drawing.Point(62, 2)
        Me.a3Button.Name = "a3Button"
        Me.a3Button.Size = New System.Drawing.Size(28, 26)
        Me.a3Button.Text = "3"
        Me.toolPanel.Controls.Add(Me.a3Button)
        '
        'a4Button
        '
        Me.a4Button.Location = New System.Drawing.Point(92, 2)
        Me.a4Button.Name = "a4Button"
        Me.a4Button.Size = New System.Drawing.Size(28, 26)
        Me.a4Button.Text = "4"
        Me.toolPanel.Controls.Add(Me.a4Button)
        '
        'a5Button
        '
        Me.a5Button.Location = New System.Drawing.Point(122, 2)
        Me.a5Button.Name = "a5Button"
        Me.a5Button.Size = New System.Drawing.Size(28, 26)
        Me.a5Button.Text = "5"
        Me.toolPanel.Controls.Add(Me.a5Button)
        '
        'a6Button
        '
        Me.a6Button.Location = New System.Drawing.Point(152, 2)
        Me.a6Button.Name = "a6Button"
        Me.a6Button.Size = New System.Drawing.Size(28, 26)
        Me.a6Button.Text = "6"
        Me.toolPanel.Controls.Add(Me.a6Button)
        '
        'moreButton
        '
        Me.moreButton.Location = New System.Drawing.Point(182, 2)
        Me.moreButton.Name = "moreButton"
        Me.moreButton.Size = New System.Drawing.Size(28, 26)
        Me.moreButton.Text = "v"
        Me.toolPanel.Controls.Add(Me.moreButton)
        '
        'c2Button
        '
        Me.c2Button.Location = New System.Drawing.Point(214, 2)
        Me.c2Button.Name = "c2Button"
        Me.c2Button.Size = New System.Drawing.Size(28, 26)
        Me.c2Button.Text = "Sec"
        Me.toolPanel.Controls.Add(Me.c2Button)
        '
        'c3Button
        '
        Me.c3Button.Location = New System.Drawing.Point(244, 2)
        Me.c3Button.Name = "c3Button"
        Me.c3Button.Size = New System.Drawing.Size(28, 26)
        Me.c3Button.Text = "Idx"
        Me.toolPanel.Controls.Add(Me.c3Button)
        '
        'c6Button
        '
        Me.c6Button.Location = New System.Drawing.Point(274, 2)
        Me.c6Button.Name = "c6Button"
        Me.c6Button.Size = New System.Drawing.Size(28, 26)
        Me.c6Button.Text = "Grd"
        Me.toolPanel.Controls.Add(Me.c6Button)
        '
        'c7Button
        '
        Me.c7Button.Location = New System.Drawing.Point(304, 2)
        Me.c7Button.Name = "c7Button"
        Me.c7Button.Size = New System.Drawing.Size(28, 26)
        Me.c7Button.Text = "TA"
        Me.toolPanel.Controls.Add(Me.c7Button)
        '
        'btnC9
        '
        Me.btnC9.Location = New System.Drawing.Point(334, 2)
        Me.btnC9.Name = "btnC9"
        Me.btnC9.Size = New System.Drawing.Size(28, 26)
        Me.btnC9.Text = "PV"
        Me.toolPanel.Controls.Add(Me.btnC9)
        '
        'btnC10
        '
        Me.btnC10.Location = New System.Drawing.Point(364, 2)
        Me.btnC10.Name = "btnC10"
        Me.btnC10.Size = New System.Drawing.Size(28, 26)
        Me.btnC10.Text = "%"
        Me.toolPanel.Controls.Add(Me.btnC10)
        '
        'btnC11
        '
        Me.btnC11.Location = New System.Drawing.Point(394, 2)
        Me.btnC11.Name = "btnC11"
        Me.btnC11.Size = New System.Drawing.Size(28, 26)
        Me.btnC11.Text = "SAR"
        Me.toolPanel.Controls.Add(Me.btnC11)
        '
        'c12Button
        '
        Me.c12Button.Location = New System.Drawing.Point(424, 2)
        Me.c12Button.Name = "c12Button"
        Me.c12Button.Size = New System.Drawing.Size(28, 26)
        Me.c12Button.Text = "Web"
        Me.toolPanel.Controls.Add(Me.c12Button)
        '
        'ExitButton
        '
        Me.ExitButton.Location = New System.Drawing.Point(454, 2)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(28, 26)
        Me.ExitButton.Text = "EOD"
        Me.toolPanel.Controls.Add(Me.ExitButton)
        '
        'c0Button
        '
        Me.c0Button.Location = New System.Drawing.Point(484, 2)
        Me.c0Button.Name = "c0Button"
        Me.c0Button.Size = New System.Drawing.Size(28, 26)
        Me.c0Button.Text = "Int"
        Me.toolPanel.Controls.Add(Me.c0Button)
        '
        'c13Button
        '
        Me.c13Button.Location = New System.Drawing.Point(514, 2)
        Me.c13Button.Name = "c13Button"
        Me.c13Button.Size = New System.Drawing.Size(28, 26)
        Me.c13Button.Text = "V1"
        Me.toolPanel.Controls.Add(Me.c13Button)
        '
        'c16Button
        '
        Me.c16Button.Location = New System.Drawing.Point(544, 2)
        Me.c16Button.Name = "c16Button"
        Me.c16Button.Size = New System.Drawing.Size(28, 26)
        Me.c16Button.Text = "V2"
        Me.toolPanel.Controls.Add(Me.c16Button)
        '
        'c17Button
        '
        Me.c17Button.Location = New System.Drawing.Point(574, 2)
        Me.c17Button.Name = "c17Button"
        Me.c17Button.Size = New System.Drawing.Size(28, 26)
        Me.c17Button.Text = "V3"
        Me.toolPanel.Controls.Add(Me.c17Button)
        '
        'c18Button
        '
        Me.c18Button.Location = New System.Drawing.Point(604, 2)
        Me.c18Button.Name = "c18Button"
        Me.c18Button.Size = New System.Drawing.Size(28, 26)
        Me.c18Button.Text = "V4"
        Me.toolPanel.Controls.Add(Me.c18Button)
        '
        'c19Button
        '
        Me.c19Button.Location = New System.Drawing.Point(634, 2)
        Me.c19Button.Name = "c19Button"
        Me.c19Button.Size = New System.Drawing.Size(28, 26)
        Me.c19Button.Text = "Del"
        Me.toolPanel.Controls.Add(Me.c19Button)
        '
        'btnC21
        '
        Me.btnC21.Location = New System.Drawing.Point(664, 2)
        Me.btnC21.Name = "btnC21"
        Me.btnC21.Size = New System.Drawing.Size(28, 26)
        Me.btnC21.Text = "TL"
        Me.toolPanel.Controls.Add(Me.btnC21)
        '
        'c23Button
        '
        Me.c23Button.Location = New System.Drawing.Point(694, 2)
        Me.c23Button.Name = "c23Button"
        Me.c23Button.Size = New System.Drawing.Size(28, 26)
        Me.c23Button.Text = "Rc"
        Me.toolPanel.Controls.Add(Me.c23Button)
        '
        'c24Button
        '
        Me.c24Button.Location = New System.Drawing.Point(724, 2)
        Me.c24Button.Name = "c24Button"
        Me.c24Button.Size = New System.Drawing.Size(28, 26)
        Me.c24Button.Text = "Rt"
        Me.toolPanel.Controls.Add(Me.c24Button)
        '
        'c25Button
        '
        Me.c25Button.Location = New System.Drawing.Point(754, 2)
        Me.c25Button.Name = "c25Button"
        Me.c25Button.Size = New System.Drawing.Size(28, 26)
        Me.c25Button.Text = "Fan"
        Me.toolPanel.Controls.Add(Me.c25Button)
        '
        'c26Button
        '
        Me.c26Button.Location = New System.Drawing.Point(784, 2)
        Me.c26Button.Name = "c26Button"
        Me.c26Button.Size = New System.Drawing.Size(28, 26)
        Me.c26Button.Text = "TZ"
        Me.toolPanel.Controls.Add(Me.c26Button)
        '
        'c27Button
        '
        Me.c27Button.Location = New System.Drawing.Point(814, 2)
        Me.c27Button.Name = "c27Button"
        Me.c27Button.Size = New System.Drawing.Size(28, 26)
        Me.c27Button.Text = "Adj"
        Me.toolPanel.Controls.Add(Me.c27Button)
        '
        'c28Button
        '
        Me.c28Button.Location = New System.Drawing.Point(844, 2)
        Me.c28Button.Name = "c28Button"
        Me.c28Button.Size = New System.Drawing.Size(28, 26)
        Me.c28Button.Text = "Cmt"
        Me.toolPanel.Controls.Add(Me.c28Button)
        '
        'c29Button
        '
        Me.c29Button.Location = New System.Drawing.Point(874, 2)
        Me.c29Button.Name = "c29Button"
        Me.c29Button.Size = New System.Drawing.Size(28, 26)
        Me.c29Button.Text = "Z+"
        Me.toolPanel.Controls.Add(Me.c29Button)
        '
        'optionButton
        '
        Me.optionButton.Location = New System.Drawing.Point(904, 2)
        Me.optionButton.Name = "optionButton"
        Me.optionButton.Size = New System.Drawing.Size(28, 26)
        Me.optionButton.Text = "Z-"
        Me.toolPanel.Controls.Add(Me.optionButton)
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(934, 2)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(28, 26)
        Me.CloseButton.Text = "?"
        Me.toolPanel.Controls.Add(Me.CloseButton)
        '
        'ConfirmButton
        '
        Me.ConfirmButton.Location = New System.Drawing.Point(964, 2)
        Me.ConfirmButton.Name = "ConfirmButton"
        Me.ConfirmButton.Size = New System.Drawing.Size(28, 26)
        Me.ConfirmButton.Text = "Z0"
        Me.toolPanel.Controls.Add(Me.ConfirmButton)
        '
        'FourthInputBox
        '
        Me.FourthInputBox.Location = New System.Drawing.Point(0, 54)
        Me.FourthInputBox.Name = "FourthInputBox"
        Me.FourthInputBox.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.FourthInputBox)
        '
        'clFilterButton
        '
        Me.clFilterButton.Location = New System.Drawing.Point(152, 53)
        Me.clFilterButton.Name = "clFilterButton"
        Me.clFilterButton.Size = New System.Drawing.Size(60, 22)
        Me.clFilterButton.Text = "Clear"
        Me.Controls.Add(Me.clFilterButton)
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(214, 53)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(60, 22)
        Me.btnPrint.Text = "Print"
        Me.Controls.Add(Me.btnPrint)
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(276, 53)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(60, 22)
        Me.btnExit.Text = "Exit"
        Me.Controls.Add(Me.btnExit)
        '
        'favButton
        '
        Me.favButton.Location = New System.Drawing.Point(338, 53)
        Me.favButton.Name = "favButton"
        Me.favButton.Size = New System.Drawing.Size(70, 22)
        Me.favButton.Text = "Groups"
        Me.Controls.Add(Me.favButton)
        '
        'webLink
        '
        Me.webLink.Location = New System.Drawing.Point(410, 56)
        Me.webLink.Name = "webLink"
        Me.webLink.Size = New System.Drawing.Size(120, 18)
        Me.webLink.Text = "Web"
        Me.Controls.Add(Me.webLink)
        '
        'MainResultsGrid
        '
        Me.MainResultsGrid.Location = New System.Drawing.Point(0, 78)
        Me.MainResultsGrid.Name = "MainResultsGrid"
        Me.MainResultsGrid.Size = New System.Drawing.Size(1000, 192)
        Me.MainResultsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cNameColumn, Me.dLtpColumn, Me.dChngRateColumn, Me.dChngColumn, Me.dRangeColumn, Me.dVolColumn, Me.volChngColumn, Me.dTradeColumn, Me.cseIdColumn, Me.cLtpColumn, Me.cChngRateColumn, Me.cChngColumn, Me.cRangeColumn, Me.cVolColumn, Me.cTradeColumn, Me.peColumn, Me.pyeColumn, Me.totSecColumn, Me.xPriceColumn, Me.nPriceColumn, Me.ppsColumn, Me.lastDivColumn, Me.divDateColumn, Me.divRecColumn, Me.agmColumn, Me.navColumn, Me.nprColumn, Me.yEndColumn, Me.categoryColumn, Me.directorColumn, Me.govColumn, Me.instColumn, Me.foreignColumn, Me.publicColumn, Me.pValueColumn, Me.dValColumn, Me.paidUpColumn, Me.epsColumn, Me.yEpsColumn})
        Me.MainResultsGrid.ContextMenuStrip = Me.contextMenu
        Me.MainResultsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.MainResultsGrid.AllowUserToAddRows = False
        Me.Controls.Add(Me.MainResultsGrid)
        '
        'EighthCaptionLabel
        '
        Me.EighthCaptionLabel.Location = New System.Drawing.Point(0, 272)
        Me.EighthCaptionLabel.Name = "EighthCaptionLabel"
        Me.EighthCaptionLabel.Size = New System.Drawing.Size(1000, 18)
        Me.Controls.Add(Me.EighthCaptionLabel)
        '
        'panMain
        '
        Me.panMain.Location = New System.Drawing.Point(0, 292)
        Me.panMain.Name = "panMain"
        Me.panMain.Size = New System.Drawing.Size(1000, 408)
        Me.Controls.Add(Me.panMain)
        '
        'favPanel
        '
        Me.favPanel.Location = New System.Drawing.Point(0, 52)
        Me.favPanel.Name = "favPanel"
        Me.favPanel.Size = New System.Drawing.Size(220, 330)
        Me.favPanel.Visible = False
        Me.Controls.Add(Me.favPanel)
        '
        'printGrid
        '
        Me.printGrid.Location = New System.Drawing.Point(0, 0)
        Me.printGrid.Name = "printGrid"
        Me.printGrid.Size = New System.Drawing.Size(300, 100)
        Me.printGrid.AllowUserToAddRows = False
        Me.printGrid.Visible = False
        Me.Controls.Add(Me.printGrid)
        '
        'favTree
        '
        Me.favTree.Location = New System.Drawing.Point(2, 2)
        Me.favTree.Name = "favTree"
        Me.favTree.Size = New System.Drawing.Size(216, 200)
        Me.favPanel.Controls.Add(Me.favTree)
        '
        'groupLabel
        '
        Me.groupLabel.Location = New System.Drawing.Point(2, 204)
        Me.groupLabel.Name = "groupLabel"
        Me.groupLabel.Size = New System.Drawing.Size(216, 18)
        Me.favPanel.Controls.Add(Me.groupLabel)
        '
        'SymbolBox
        '
        Me.SymbolBox.Location = New System.Drawing.Point(2, 224)
        Me.SymbolBox.Name = "SymbolBox"
        Me.SymbolBox.Size = New System.Drawing.Size(216, 21)
        Me.favPanel.Controls.Add(Me.SymbolBox)
        '
        'newButton
        '
        Me.newButton.Location = New System.Drawing.Point(2, 248)
        Me.newButton.Name = "newButton"
        Me.newButton.Size = New System.Drawing.Size(70, 24)
        Me.newButton.Text = "New"
        Me.favPanel.Controls.Add(Me.newButton)
        '
        'addButton
        '
        Me.addButton.Location = New System.Drawing.Point(74, 248)
        Me.addButton.Name = "addButton"
        Me.addButton.Size = New System.Drawing.Size(70, 24)
        Me.addButton.Text = "Add"
        Me.favPanel.Controls.Add(Me.addButton)
        '
        'removeButton
        '
        Me.removeButton.Location = New System.Drawing.Point(146, 248)
        Me.removeButton.Name = "removeButton"
        Me.removeButton.Size = New System.Drawing.Size(70, 24)
        Me.removeButton.Text = "Remove"
        Me.favPanel.Controls.Add(Me.removeButton)
        '
        'syncButton
        '
        Me.syncButton.Location = New System.Drawing.Point(2, 274)
        Me.syncButton.Name = "syncButton"
        Me.syncButton.Size = New System.Drawing.Size(70, 24)
        Me.syncButton.Text = "Merge"
        Me.favPanel.Controls.Add(Me.syncButton)
        '
        'portButton
        '
        Me.portButton.Location = New System.Drawing.Point(74, 274)
        Me.portButton.Name = "portButton"
        Me.portButton.Size = New System.Drawing.Size(70, 24)
        Me.portButton.Text = "Export"
        Me.favPanel.Controls.Add(Me.portButton)
        '
        'applyButton
        '
        Me.applyButton.Location = New System.Drawing.Point(146, 274)
        Me.applyButton.Name = "applyButton"
        Me.applyButton.Size = New System.Drawing.Size(70, 24)
        Me.applyButton.Text = "Apply"
        Me.favPanel.Controls.Add(Me.applyButton)
        '
        'hideButton
        '
        Me.hideButton.Location = New System.Drawing.Point(2, 300)
        Me.hideButton.Name = "hideButton"
        Me.hideButton.Size = New System.Drawing.Size(70, 24)
        Me.hideButton.Text = "Hide"
        Me.favPanel.Controls.Add(Me.hideButton)
        '
        'MainTabs
        '
        Me.MainTabs.Location = New System.Drawing.Point(0, 0)
        Me.MainTabs.Name = "MainTabs"
        Me.MainTabs.Size = New System.Drawing.Size(1000, 380)
        Me.panMain.Controls.Add(Me.MainTabs)
        '
        'FirstTabPage
        '
        Me.FirstTabPage.Name = "FirstTabPage"
        Me.FirstTabPage.Size = New System.Drawing.Size(992, 354)
        Me.FirstTabPage.Text = "Chart"
        Me.MainTabs.TabPages.Add(Me.FirstTabPage)
        '
        'SecondTabPage
        '
        Me.SecondTabPage.Name = "SecondTabPage"
        Me.SecondTabPage.Size = New System.Drawing.Size(992, 354)
        Me.SecondTabPage.Text = "Filter"
        Me.MainTabs.TabPages.Add(Me.SecondTabPage)
        '
        'dTextLabel
        '
        Me.dTextLabel.Location = New System.Drawing.Point(8, 384)
        Me.dTextLabel.Name = "dTextLabel"
        Me.dTextLabel.Size = New System.Drawing.Size(700, 18)
        Me.panMain.Controls.Add(Me.dTextLabel)
        '
        'hScroll
        '
        Me.hScroll.Location = New System.Drawing.Point(710, 384)
        Me.hScroll.Name = "hScroll"
        Me.hScroll.Size = New System.Drawing.Size(280, 17)
        Me.panMain.Controls.Add(Me.hScroll)
        '
        'wb1Control
        '
        Me.wb1Control.Location = New System.Drawing.Point(0, 0)
        Me.wb1Control.Name = "wb1Control"
        Me.wb1Control.Size = New System.Drawing.Size(400, 300)
        Me.wb1Control.Visible = False
        Me.panMain.Controls.Add(Me.wb1Control)
        '
        'MapFormBrowser
        '
        Me.MapFormBrowser.Location = New System.Drawing.Point(0, 0)
        Me.MapFormBrowser.Name = "MapFormBrowser"
        Me.MapFormBrowser.Size = New System.Drawing.Size(400, 300)
        Me.MapFormBrowser.Visible = False
        Me.panMain.Controls.Add(Me.MapFormBrowser)
        '
        'SummaryView
        '
        Me.SummaryView.Location = New System.Drawing.Point(0, 0)
        Me.SummaryView.Name = "SummaryView"
        Me.SummaryView.Size = New System.Drawing.Size(10, 10)
        Me.panMain.Controls.Add(Me.SummaryView)
        '
        'panCCrit
        '
        Me.panCCrit.Location = New System.Drawing.Point(0, 1)
        Me.panCCrit.Name = "panCCrit"
        Me.panCCrit.Size = New System.Drawing.Size(200, 350)
        Me.FirstTabPage.Controls.Add(Me.panCCrit)
        '
        'chrtFin
        '
        Me.chrtFin.Location = New System.Drawing.Point(202, 0)
        Me.chrtFin.Name = "chrtFin"
        Me.chrtFin.Size = New System.Drawing.Size(790, 350)
        Me.FirstTabPage.Controls.Add(Me.chrtFin)
        '
        'SecondaryGrid
        '
        Me.SecondaryGrid.Location = New System.Drawing.Point(202, 0)
        Me.SecondaryGrid.Name = "SecondaryGrid"
        Me.SecondaryGrid.Size = New System.Drawing.Size(790, 350)
        Me.SecondaryGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.lclNameColumn, Me.lclDateColumn, Me.lclLtpColumn, Me.lclHighColumn, Me.lclLowColumn, Me.lclVolColumn, Me.lclTradeColumn, Me.lclCVolColumn, Me.lclCTradeColumn})
        Me.SecondaryGrid.AllowUserToAddRows = False
        Me.SecondaryGrid.Visible = False
        Me.FirstTabPage.Controls.Add(Me.SecondaryGrid)
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(202, 150)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(790, 60)
        Me.TitleLabel.Visible = False
        Me.FirstTabPage.Controls.Add(Me.TitleLabel)
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(-700, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(700, 350)
        Me.FirstTabPage.Controls.Add(Me.Panel2)
        '
        'panel1
        '
        Me.panel1.Location = New System.Drawing.Point(0, 0)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(200, 22)
        Me.panCCrit.Controls.Add(Me.panel1)
        '
        'scripOption
        '
        Me.scripOption.Location = New System.Drawing.Point(0, 0)
        Me.scripOption.Name = "scripOption"
        Me.scripOption.Size = New System.Drawing.Size(60, 20)
        Me.scripOption.Text = "Scrip"
        Me.panel1.Controls.Add(Me.scripOption)
        '
        'SecondRadioButton
        '
        Me.SecondRadioButton.Location = New System.Drawing.Point(62, 0)
        Me.SecondRadioButton.Name = "SecondRadioButton"
        Me.SecondRadioButton.Size = New System.Drawing.Size(66, 20)
        Me.SecondRadioButton.Text = "Sector"
        Me.panel1.Controls.Add(Me.SecondRadioButton)
        '
        'ThirdRadioButton
        '
        Me.ThirdRadioButton.Location = New System.Drawing.Point(130, 0)
        Me.ThirdRadioButton.Name = "ThirdRadioButton"
        Me.ThirdRadioButton.Size = New System.Drawing.Size(66, 20)
        Me.ThirdRadioButton.Text = "Index"
        Me.panel1.Controls.Add(Me.ThirdRadioButton)
        '
        'FirstRadioButton
        '
        Me.FirstRadioButton.Location = New System.Drawing.Point(0, 22)
        Me.FirstRadioButton.Name = "FirstRadioButton"
        Me.FirstRadioButton.Size = New System.Drawing.Size(60, 20)
        Me.FirstRadioButton.Text = "TA"
        Me.panCCrit.Controls.Add(Me.FirstRadioButton)
        '
        'FourthRadioButton
        '
        Me.FourthRadioButton.Location = New System.Drawing.Point(62, 22)
        Me.FourthRadioButton.Name = "FourthRadioButton"
        Me.FourthRadioButton.Size = New System.Drawing.Size(66, 20)
        Me.FourthRadioButton.Text = "Grid"
        Me.panCCrit.Controls.Add(Me.FourthRadioButton)
        '
        'optPV
        '
        Me.optPV.Location = New System.Drawing.Point(130, 22)
        Me.optPV.Name = "optPV"
        Me.optPV.Size = New System.Drawing.Size(66, 20)
        Me.optPV.Text = "P/V"
        Me.panCCrit.Controls.Add(Me.optPV)
        '
        'eodPanel
        '
        Me.eodPanel.Location = New System.Drawing.Point(0, 44)
        Me.eodPanel.Name = "eodPanel"
        Me.eodPanel.Size = New System.Drawing.Size(200, 22)
        Me.panCCrit.Controls.Add(Me.eodPanel)
        '
        'eodOption
        '
        Me.eodOption.Location = New System.Drawing.Point(0, 0)
        Me.eodOption.Name = "eodOption"
        Me.eodOption.Size = New System.Drawing.Size(90, 20)
        Me.eodOption.Text = "EOD"
        Me.eodPanel.Controls.Add(Me.eodOption)
        '
        'intraOption
        '
        Me.intraOption.Location = New System.Drawing.Point(92, 0)
        Me.intraOption.Name = "intraOption"
        Me.intraOption.Size = New System.Drawing.Size(100, 20)
        Me.intraOption.Text = "Intraday"
        Me.eodPanel.Controls.Add(Me.intraOption)
        '
        'adjustPanel
        '
        Me.adjustPanel.Location = New System.Drawing.Point(0, 66)
        Me.adjustPanel.Name = "adjustPanel"
        Me.adjustPanel.Size = New System.Drawing.Size(200, 22)
        Me.panCCrit.Controls.Add(Me.adjustPanel)
        '
        'adjustOption
        '
        Me.adjustOption.Location = New System.Drawing.Point(0, 0)
        Me.adjustOption.Name = "adjustOption"
        Me.adjustOption.Size = New System.Drawing.Size(90, 20)
        Me.adjustOption.Text = "Adjusted"
        Me.adjustPanel.Controls.Add(Me.adjustOption)
        '
        'actualOption
        '
        Me.actualOption.Location = New System.Drawing.Point(92, 0)
        Me.actualOption.Name = "actualOption"
        Me.actualOption.Size = New System.Drawing.Size(100, 20)
        Me.actualOption.Text = "Actual"
        Me.adjustPanel.Controls.Add(Me.actualOption)
        '
        'cmbSector
        '
        Me.cmbSector.Location = New System.Drawing.Point(0, 90)
        Me.cmbSector.Name = "cmbSector"
        Me.cmbSector.Size = New System.Drawing.Size(200, 21)
        Me.panCCrit.Controls.Add(Me.cmbSector)
        '
        'tickBox
        '
        Me.tickBox.Location = New System.Drawing.Point(0, 113)
        Me.tickBox.Name = "tickBox"
        Me.tickBox.Size = New System.Drawing.Size(95, 21)
        Me.tickBox.Items.AddRange(New Object() {"1 Minute", "5 Minutes", "10 Minutes", "15 Minutes", "30 Minutes", "60 Minutes"})
        Me.panCCrit.Controls.Add(Me.tickBox)
        '
        'NinthSelectorBox
        '
        Me.NinthSelectorBox.Location = New System.Drawing.Point(97, 113)
        Me.NinthSelectorBox.Name = "NinthSelectorBox"
        Me.NinthSelectorBox.Size = New System.Drawing.Size(103, 21)
        Me.panCCrit.Controls.Add(Me.NinthSelectorBox)
        '
        'EighthSelectorBox
        '
        Me.EighthSelectorBox.Location = New System.Drawing.Point(0, 136)
        Me.EighthSelectorBox.Name = "EighthSelectorBox"
        Me.EighthSelectorBox.Size = New System.Drawing.Size(100, 21)
        Me.panCCrit.Controls.Add(Me.EighthSelectorBox)
        '
        'SeventhSelectorBox
        '
        Me.SeventhSelectorBox.Location = New System.Drawing.Point(102, 136)
        Me.SeventhSelectorBox.Name = "SeventhSelectorBox"
        Me.SeventhSelectorBox.Size = New System.Drawing.Size(98, 21)
        Me.panCCrit.Controls.Add(Me.SeventhSelectorBox)
        '
        'SixthSelectorBox
        '
        Me.SixthSelectorBox.Location = New System.Drawing.Point(0, 159)
        Me.SixthSelectorBox.Name = "SixthSelectorBox"
        Me.SixthSelectorBox.Size = New System.Drawing.Size(80, 21)
        Me.panCCrit.Controls.Add(Me.SixthSelectorBox)
        '
        'SixthInputBox
        '
        Me.SixthInputBox.Location = New System.Drawing.Point(82, 159)
        Me.SixthInputBox.Name = "SixthInputBox"
        Me.SixthInputBox.Size = New System.Drawing.Size(38, 20)
        Me.panCCrit.Controls.Add(Me.SixthInputBox)
        '
        'FifthInputBox
        '
        Me.FifthInputBox.Location = New System.Drawing.Point(122, 159)
        Me.FifthInputBox.Name = "FifthInputBox"
        Me.FifthInputBox.Size = New System.Drawing.Size(38, 20)
        Me.panCCrit.Controls.Add(Me.FifthInputBox)
        '
        'movAvg3
        '
        Me.movAvg3.Location = New System.Drawing.Point(162, 159)
        Me.movAvg3.Name = "movAvg3"
        Me.movAvg3.Size = New System.Drawing.Size(38, 20)
        Me.panCCrit.Controls.Add(Me.movAvg3)
        '
        'txtInd1
        '
        Me.txtInd1.Location = New System.Drawing.Point(0, 182)
        Me.txtInd1.Name = "txtInd1"
        Me.txtInd1.Size = New System.Drawing.Size(170, 20)
        Me.panCCrit.Controls.Add(Me.txtInd1)
        '
        'btnBrw1
        '
        Me.btnBrw1.Location = New System.Drawing.Point(172, 182)
        Me.btnBrw1.Name = "btnBrw1"
        Me.btnBrw1.Size = New System.Drawing.Size(28, 20)
        Me.btnBrw1.Text = "..."
        Me.panCCrit.Controls.Add(Me.btnBrw1)
        '
        'txtInd2
        '
        Me.txtInd2.Location = New System.Drawing.Point(0, 204)
        Me.txtInd2.Name = "txtInd2"
        Me.txtInd2.Size = New System.Drawing.Size(170, 20)
        Me.panCCrit.Controls.Add(Me.txtInd2)
        '
        'btnBrw2
        '
        Me.btnBrw2.Location = New System.Drawing.Point(172, 204)
        Me.btnBrw2.Name = "btnBrw2"
        Me.btnBrw2.Size = New System.Drawing.Size(28, 20)
        Me.btnBrw2.Text = "..."
        Me.panCCrit.Controls.Add(Me.btnBrw2)
        '
        'txtInd3
        '
        Me.txtInd3.Location = New System.Drawing.Point(0, 226)
        Me.txtInd3.Name = "txtInd3"
        Me.txtInd3.Size = New System.Drawing.Size(170, 20)
        Me.panCCrit.Controls.Add(Me.txtInd3)
        '
        'btnBrw3
        '
        Me.btnBrw3.Location = New System.Drawing.Point(172, 226)
        Me.btnBrw3.Name = "btnBrw3"
        Me.btnBrw3.Size = New System.Drawing.Size(28, 20)
        Me.btnBrw3.Text = "..."
        Me.panCCrit.Controls.Add(Me.btnBrw3)
        '
        'txtInd4
        '
        Me.txtInd4.Location = New System.Drawing.Point(0, 248)
        Me.txtInd4.Name = "txtInd4"
        Me.txtInd4.Size = New System.Drawing.Size(170, 20)
        Me.panCCrit.Controls.Add(Me.txtInd4)
        '
        'btnBrw4
        '
        Me.btnBrw4.Location = New System.Drawing.Point(172, 248)
        Me.btnBrw4.Name = "btnBrw4"
        Me.btnBrw4.Size = New System.Drawing.Size(28, 20)
        Me.btnBrw4.Text = "..."
        Me.panCCrit.Controls.Add(Me.btnBrw4)
        '
        'txtInd5
        '
        Me.txtInd5.Location = New System.Drawing.Point(0, 270)
        Me.txtInd5.Name = "txtInd5"
        Me.txtInd5.Size = New System.Drawing.Size(170, 20)
        Me.panCCrit.Controls.Add(Me.txtInd5)
        '
        'btnBrw5
        '
        Me.btnBrw5.Location = New System.Drawing.Point(172, 270)
        Me.btnBrw5.Name = "btnBrw5"
        Me.btnBrw5.Size = New System.Drawing.Size(28, 20)
        Me.btnBrw5.Text = "..."
        Me.panCCrit.Controls.Add(Me.btnBrw5)
        '
        'btnShow
        '
        Me.btnShow.Location = New System.Drawing.Point(0, 292)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(60, 22)
        Me.btnShow.Text = "Show"
        Me.panCCrit.Controls.Add(Me.btnShow)
        '
        'cmbDraw
        '
        Me.cmbDraw.Location = New System.Drawing.Point(62, 292)
        Me.cmbDraw.Name = "cmbDraw"
        Me.cmbDraw.Size = New System.Drawing.Size(138, 21)
        Me.cmbDraw.Items.AddRange(New Object() {"Crosshair", "Trend Line", "Rectangle", "Retracement", "Fibonacci Fan", "Time Zones"})
        Me.panCCrit.Controls.Add(Me.cmbDraw)
        '
        'MainCheckBox
        '
        Me.MainCheckBox.Location = New System.Drawing.Point(0, 316)
        Me.MainCheckBox.Name = "MainCheckBox"
        Me.MainCheckBox.Size = New System.Drawing.Size(66, 18)
        Me.MainCheckBox.Text = "Weekly"
        Me.panCCrit.Controls.Add(Me.MainCheckBox)
        '
        'chkPercent
        '
        Me.chkPercent.Location = New System.Drawing.Point(68, 316)
        Me.chkPercent.Name = "chkPercent"
        Me.chkPercent.Size = New System.Drawing.Size(40, 18)
        Me.chkPercent.Text = "%"
        Me.panCCrit.Controls.Add(Me.chkPercent)
        '
        'chkPara
        '
        Me.chkPara.Location = New System.Drawing.Point(110, 316)
        Me.chkPara.Name = "chkPara"
        Me.chkPara.Size = New System.Drawing.Size(50, 18)
        Me.chkPara.Text = "SAR"
        Me.panCCrit.Controls.Add(Me.chkPara)
        '
        'GetShowDetailsCheckBox
        '
        Me.GetShowDetailsCheckBox.Location = New System.Drawing.Point(0, 334)
        Me.GetShowDetailsCheckBox.Name = "GetShowDetailsCheckBox"
        Me.GetShowDetailsCheckBox.Size = New System.Drawing.Size(90, 16)
        Me.GetShowDetailsCheckBox.Text = "Comments"
        Me.panCCrit.Controls.Add(Me.GetShowDetailsCheckBox)
        '
        'newsCheck
        '
        Me.newsCheck.Location = New System.Drawing.Point(92, 334)
        Me.newsCheck.Name = "newsCheck"
        Me.newsCheck.Size = New System.Drawing.Size(54, 16)
        Me.newsCheck.Text = "Web"
        Me.panCCrit.Controls.Add(Me.newsCheck)
        '
        'openCheck
        '
        Me.openCheck.Location = New System.Drawing.Point(148, 334)
        Me.openCheck.Name = "openCheck"
        Me.openCheck.Size = New System.Drawing.Size(52, 16)
        Me.openCheck.Text = "Show"
        Me.panCCrit.Controls.Add(Me.openCheck)
        '
        'cbxReversalLine
        '
        Me.cbxReversalLine.Location = New System.Drawing.Point(148, 316)
        Me.cbxReversalLine.Name = "cbxReversalLine"
        Me.cbxReversalLine.Size = New System.Drawing.Size(52, 18)
        Me.cbxReversalLine.Text = "Rev"
        Me.panCCrit.Controls.Add(Me.cbxReversalLine)
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(0, 0)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(240, 300)
        Me.txtNote.Multiline = True
        Me.Panel2.Controls.Add(Me.txtNote)
        '
        'btnNoteSv
        '
        Me.btnNoteSv.Location = New System.Drawing.Point(0, 302)
        Me.btnNoteSv.Name = "btnNoteSv"
        Me.btnNoteSv.Size = New System.Drawing.Size(80, 24)
        Me.btnNoteSv.Text = "Save note"
        Me.Panel2.Controls.Add(Me.btnNoteSv)
        '
        'fundButton
        '
        Me.fundButton.Location = New System.Drawing.Point(242, 0)
        Me.fundButton.Name = "fundButton"
        Me.fundButton.Size = New System.Drawing.Size(90, 22)
        Me.fundButton.Text = "Fundamentals"
        Me.Panel2.Controls.Add(Me.fundButton)
        '
        'RefreshButton2
        '
        Me.RefreshButton2.Location = New System.Drawing.Point(242, 24)
        Me.RefreshButton2.Name = "RefreshButton2"
        Me.RefreshButton2.Size = New System.Drawing.Size(90, 22)
        Me.RefreshButton2.Text = "EPS"
        Me.Panel2.Controls.Add(Me.RefreshButton2)
        '
        'searchButton
        '
        Me.searchButton.Location = New System.Drawing.Point(242, 48)
        Me.searchButton.Name = "searchButton"
        Me.searchButton.Size = New System.Drawing.Size(90, 22)
        Me.searchButton.Text = "Lot size"
        Me.Panel2.Controls.Add(Me.searchButton)
        '
        'newsButton
        '
        Me.newsButton.Location = New System.Drawing.Point(242, 72)
        Me.newsButton.Name = "newsButton"
        Me.newsButton.Size = New System.Drawing.Size(90, 22)
        Me.newsButton.Text = "Setups"
        Me.Panel2.Controls.Add(Me.newsButton)
        '
        'HoverButton
        '
        Me.HoverButton.Location = New System.Drawing.Point(242, 96)
        Me.HoverButton.Name = "HoverButton"
        Me.HoverButton.Size = New System.Drawing.Size(90, 22)
        Me.HoverButton.Text = "Note"
        Me.Panel2.Controls.Add(Me.HoverButton)
        '
        'fundPanel
        '
        Me.fundPanel.Location = New System.Drawing.Point(340, 1)
        Me.fundPanel.Name = "fundPanel"
        Me.fundPanel.Size = New System.Drawing.Size(359, 348)
        Me.fundPanel.Visible = False
        Me.Panel2.Controls.Add(Me.fundPanel)
        '
        'DetailPanel2
        '
        Me.DetailPanel2.Location = New System.Drawing.Point(340, 1)
        Me.DetailPanel2.Name = "DetailPanel2"
        Me.DetailPanel2.Size = New System.Drawing.Size(359, 348)
        Me.DetailPanel2.Visible = False
        Me.Panel2.Controls.Add(Me.DetailPanel2)
        '
        'findPanel
        '
        Me.findPanel.Location = New System.Drawing.Point(340, 1)
        Me.findPanel.Name = "findPanel"
        Me.findPanel.Size = New System.Drawing.Size(359, 348)
        Me.findPanel.Visible = False
        Me.Panel2.Controls.Add(Me.findPanel)
        '
        'newsPanel
        '
        Me.newsPanel.Location = New System.Drawing.Point(340, 1)
        Me.newsPanel.Name = "newsPanel"
        Me.newsPanel.Size = New System.Drawing.Size(359, 348)
        Me.newsPanel.Visible = False
        Me.Panel2.Controls.Add(Me.newsPanel)
        '
        'ThirdGrid
        '
        Me.ThirdGrid.Location = New System.Drawing.Point(0, 0)
        Me.ThirdGrid.Name = "ThirdGrid"
        Me.ThirdGrid.Size = New System.Drawing.Size(359, 110)
        Me.ThirdGrid.AllowUserToAddRows = False
        Me.fundPanel.Controls.Add(Me.ThirdGrid)
        '
        'DGVFin
        '
        Me.DGVFin.Location = New System.Drawing.Point(0, 112)
        Me.DGVFin.Name = "DGVFin"
        Me.DGVFin.Size = New System.Drawing.Size(359, 110)
        Me.DGVFin.AllowUserToAddRows = False
        Me.fundPanel.Controls.Add(Me.DGVFin)
        '
        'DGVInt
        '
        Me.DGVInt.Location = New System.Drawing.Point(0, 224)
        Me.DGVInt.Name = "DGVInt"
        Me.DGVInt.Size = New System.Drawing.Size(359, 120)
        Me.DGVInt.AllowUserToAddRows = False
        Me.fundPanel.Controls.Add(Me.DGVInt)
        '
        'ThirdInputBox
        '
        Me.ThirdInputBox.Location = New System.Drawing.Point(0, 0)
        Me.ThirdInputBox.Name = "ThirdInputBox"
        Me.ThirdInputBox.Size = New System.Drawing.Size(120, 20)
        Me.findPanel.Controls.Add(Me.ThirdInputBox)
        '
        'SecondInputBox
        '
        Me.SecondInputBox.Location = New System.Drawing.Point(0, 22)
        Me.SecondInputBox.Name = "SecondInputBox"
        Me.SecondInputBox.Size = New System.Drawing.Size(120, 20)
        Me.findPanel.Controls.Add(Me.SecondInputBox)
        '
        'FirstInputBox
        '
        Me.FirstInputBox.Location = New System.Drawing.Point(0, 44)
        Me.FirstInputBox.Name = "FirstInputBox"
        Me.FirstInputBox.Size = New System.Drawing.Size(359, 100)
        Me.FirstInputBox.Multiline = True
        Me.findPanel.Controls.Add(Me.FirstInputBox)
        '
        'newsGrid
        '
        Me.newsGrid.Location = New System.Drawing.Point(0, 0)
        Me.newsGrid.Name = "newsGrid"
        Me.newsGrid.Size = New System.Drawing.Size(359, 280)
        Me.newsGrid.AllowUserToAddRows = False
        Me.newsPanel.Controls.Add(Me.newsGrid)
        '
        'FirstLinkLabel
        '
        Me.FirstLinkLabel.Location = New System.Drawing.Point(0, 284)
        Me.FirstLinkLabel.Name = "FirstLinkLabel"
        Me.FirstLinkLabel.Size = New System.Drawing.Size(86, 18)
        Me.FirstLinkLabel.Text = "All"
        Me.newsPanel.Controls.Add(Me.FirstLinkLabel)
        '
        'SecondLinkLabel
        '
        Me.SecondLinkLabel.Location = New System.Drawing.Point(88, 284)
        Me.SecondLinkLabel.Name = "SecondLinkLabel"
        Me.SecondLinkLabel.Size = New System.Drawing.Size(86, 18)
        Me.SecondLinkLabel.Text = "0"
        Me.newsPanel.Controls.Add(Me.SecondLinkLabel)
        '
        'ThirdLinkLabel
        '
        Me.ThirdLinkLabel.Location = New System.Drawing.Point(176, 284)
        Me.ThirdLinkLabel.Name = "ThirdLinkLabel"
        Me.ThirdLinkLabel.Size = New System.Drawing.Size(86, 18)
        Me.ThirdLinkLabel.Text = "2"
        Me.newsPanel.Controls.Add(Me.ThirdLinkLabel)
        '
        'lnkQuart
        '
        Me.lnkQuart.Location = New System.Drawing.Point(264, 284)
        Me.lnkQuart.Name = "lnkQuart"
        Me.lnkQuart.Size = New System.Drawing.Size(86, 18)
        Me.lnkQuart.Text = "Symbol"
        Me.newsPanel.Controls.Add(Me.lnkQuart)
        '
        'lnkRight
        '
        Me.lnkRight.Location = New System.Drawing.Point(0, 304)
        Me.lnkRight.Name = "lnkRight"
        Me.lnkRight.Size = New System.Drawing.Size(86, 18)
        Me.lnkRight.Text = "ROI"
        Me.newsPanel.Controls.Add(Me.lnkRight)
        '
        'recordLink
        '
        Me.recordLink.Location = New System.Drawing.Point(88, 304)
        Me.recordLink.Name = "recordLink"
        Me.recordLink.Size = New System.Drawing.Size(86, 18)
        Me.recordLink.Text = "Type"
        Me.newsPanel.Controls.Add(Me.recordLink)
        '
        'agmLink
        '
        Me.agmLink.Location = New System.Drawing.Point(176, 304)
        Me.agmLink.Name = "agmLink"
        Me.agmLink.Size = New System.Drawing.Size(86, 18)
        Me.agmLink.Text = "%Change"
        Me.newsPanel.Controls.Add(Me.agmLink)
        '
        'FirstSelectorBox
        '
        Me.FirstSelectorBox.Location = New System.Drawing.Point(0, 0)
        Me.FirstSelectorBox.Name = "FirstSelectorBox"
        Me.FirstSelectorBox.Size = New System.Drawing.Size(155, 21)
        Me.SecondTabPage.Controls.Add(Me.FirstSelectorBox)
        '
        'SecondSelectorBox
        '
        Me.SecondSelectorBox.Location = New System.Drawing.Point(160, 0)
        Me.SecondSelectorBox.Name = "SecondSelectorBox"
        Me.SecondSelectorBox.Size = New System.Drawing.Size(155, 21)
        Me.SecondTabPage.Controls.Add(Me.SecondSelectorBox)
        '
        'FourthSelectorBox
        '
        Me.FourthSelectorBox.Location = New System.Drawing.Point(320, 0)
        Me.FourthSelectorBox.Name = "FourthSelectorBox"
        Me.FourthSelectorBox.Size = New System.Drawing.Size(155, 21)
        Me.SecondTabPage.Controls.Add(Me.FourthSelectorBox)
        '
        'FifthSelectorBox
        '
        Me.FifthSelectorBox.Location = New System.Drawing.Point(480, 0)
        Me.FifthSelectorBox.Name = "FifthSelectorBox"
        Me.FifthSelectorBox.Size = New System.Drawing.Size(155, 21)
        Me.FifthSelectorBox.Items.AddRange(New Object() {"1 Month", "4 Months", "6 Months", "9 Months", "1 Year", "18 Months", "2 Years", "30 Months", "3 Years", "4 Years", "5 Years"})
        Me.SecondTabPage.Controls.Add(Me.FifthSelectorBox)
        '
        'GetFilterComboBox
        '
        Me.GetFilterComboBox.Location = New System.Drawing.Point(640, 0)
        Me.GetFilterComboBox.Name = "GetFilterComboBox"
        Me.GetFilterComboBox.Size = New System.Drawing.Size(155, 21)
        Me.SecondTabPage.Controls.Add(Me.GetFilterComboBox)
        '
        'cmbLastPrice
        '
        Me.cmbLastPrice.Location = New System.Drawing.Point(800, 0)
        Me.cmbLastPrice.Name = "cmbLastPrice"
        Me.cmbLastPrice.Size = New System.Drawing.Size(155, 21)
        Me.SecondTabPage.Controls.Add(Me.cmbLastPrice)
        '
        'YearBox
        '
        Me.YearBox.Location = New System.Drawing.Point(0, 26)
        Me.YearBox.Name = "YearBox"
        Me.YearBox.Size = New System.Drawing.Size(155, 21)
        Me.SecondTabPage.Controls.Add(Me.YearBox)
        '
        'comboBoxNumb
        '
        Me.comboBoxNumb.Location = New System.Drawing.Point(160, 26)
        Me.comboBoxNumb.Name = "comboBoxNumb"
        Me.comboBoxNumb.Size = New System.Drawing.Size(155, 21)
        Me.SecondTabPage.Controls.Add(Me.comboBoxNumb)
        '
        'ThirteenthSelectorBox
        '
        Me.ThirteenthSelectorBox.Location = New System.Drawing.Point(320, 26)
        Me.ThirteenthSelectorBox.Name = "ThirteenthSelectorBox"
        Me.ThirteenthSelectorBox.Size = New System.Drawing.Size(155, 21)
        Me.SecondTabPage.Controls.Add(Me.ThirteenthSelectorBox)
        '
        'FourteenthSelectorBox
        '
        Me.FourteenthSelectorBox.Location = New System.Drawing.Point(480, 26)
        Me.FourteenthSelectorBox.Name = "FourteenthSelectorBox"
        Me.FourteenthSelectorBox.Size = New System.Drawing.Size(155, 21)
        Me.SecondTabPage.Controls.Add(Me.FourteenthSelectorBox)
        '
        'cmbVCap
        '
        Me.cmbVCap.Location = New System.Drawing.Point(640, 26)
        Me.cmbVCap.Name = "cmbVCap"
        Me.cmbVCap.Size = New System.Drawing.Size(155, 21)
        Me.SecondTabPage.Controls.Add(Me.cmbVCap)
        '
        'TenthSelectorBox
        '
        Me.TenthSelectorBox.Location = New System.Drawing.Point(800, 26)
        Me.TenthSelectorBox.Name = "TenthSelectorBox"
        Me.TenthSelectorBox.Size = New System.Drawing.Size(155, 21)
        Me.SecondTabPage.Controls.Add(Me.TenthSelectorBox)
        '
        'EleventhSelectorBox
        '
        Me.EleventhSelectorBox.Location = New System.Drawing.Point(0, 52)
        Me.EleventhSelectorBox.Name = "EleventhSelectorBox"
        Me.EleventhSelectorBox.Size = New System.Drawing.Size(155, 21)
        Me.SecondTabPage.Controls.Add(Me.EleventhSelectorBox)
        '
        'TwelfthSelectorBox
        '
        Me.TwelfthSelectorBox.Location = New System.Drawing.Point(160, 52)
        Me.TwelfthSelectorBox.Name = "TwelfthSelectorBox"
        Me.TwelfthSelectorBox.Size = New System.Drawing.Size(155, 21)
        Me.SecondTabPage.Controls.Add(Me.TwelfthSelectorBox)
        '
        'MaxLotBox
        '
        Me.MaxLotBox.Location = New System.Drawing.Point(320, 52)
        Me.MaxLotBox.Name = "MaxLotBox"
        Me.MaxLotBox.Size = New System.Drawing.Size(155, 21)
        Me.SecondTabPage.Controls.Add(Me.MaxLotBox)
        '
        'cmbComp4
        '
        Me.cmbComp4.Location = New System.Drawing.Point(480, 52)
        Me.cmbComp4.Name = "cmbComp4"
        Me.cmbComp4.Size = New System.Drawing.Size(155, 21)
        Me.SecondTabPage.Controls.Add(Me.cmbComp4)
        '
        'QuarterBox
        '
        Me.QuarterBox.Location = New System.Drawing.Point(640, 52)
        Me.QuarterBox.Name = "QuarterBox"
        Me.QuarterBox.Size = New System.Drawing.Size(155, 21)
        Me.SecondTabPage.Controls.Add(Me.QuarterBox)
        '
        'cmbVPE
        '
        Me.cmbVPE.Location = New System.Drawing.Point(800, 52)
        Me.cmbVPE.Name = "cmbVPE"
        Me.cmbVPE.Size = New System.Drawing.Size(155, 21)
        Me.SecondTabPage.Controls.Add(Me.cmbVPE)
        '
        'cmbFav
        '
        Me.cmbFav.Location = New System.Drawing.Point(0, 78)
        Me.cmbFav.Name = "cmbFav"
        Me.cmbFav.Size = New System.Drawing.Size(155, 21)
        Me.SecondTabPage.Controls.Add(Me.cmbFav)
        '
        'cmbInputD
        '
        Me.cmbInputD.Location = New System.Drawing.Point(160, 78)
        Me.cmbInputD.Name = "cmbInputD"
        Me.cmbInputD.Size = New System.Drawing.Size(155, 21)
        Me.SecondTabPage.Controls.Add(Me.cmbInputD)
        '
        'cmbProcType
        '
        Me.cmbProcType.Location = New System.Drawing.Point(320, 78)
        Me.cmbProcType.Name = "cmbProcType"
        Me.cmbProcType.Size = New System.Drawing.Size(155, 21)
        Me.SecondTabPage.Controls.Add(Me.cmbProcType)
        '
        'PeriodBox2
        '
        Me.PeriodBox2.Location = New System.Drawing.Point(480, 78)
        Me.PeriodBox2.Name = "PeriodBox2"
        Me.PeriodBox2.Size = New System.Drawing.Size(155, 21)
        Me.SecondTabPage.Controls.Add(Me.PeriodBox2)
        '
        'ReportBox
        '
        Me.ReportBox.Location = New System.Drawing.Point(640, 78)
        Me.ReportBox.Name = "ReportBox"
        Me.ReportBox.Size = New System.Drawing.Size(155, 21)
        Me.SecondTabPage.Controls.Add(Me.ReportBox)
        '
        'txtPrice1
        '
        Me.txtPrice1.Location = New System.Drawing.Point(0, 110)
        Me.txtPrice1.Name = "txtPrice1"
        Me.txtPrice1.Size = New System.Drawing.Size(75, 20)
        Me.SecondTabPage.Controls.Add(Me.txtPrice1)
        '
        'txtPrice2
        '
        Me.txtPrice2.Location = New System.Drawing.Point(80, 110)
        Me.txtPrice2.Name = "txtPrice2"
        Me.txtPrice2.Size = New System.Drawing.Size(75, 20)
        Me.SecondTabPage.Controls.Add(Me.txtPrice2)
        '
        'lblDaysL
        '
        Me.lblDaysL.Location = New System.Drawing.Point(160, 110)
        Me.lblDaysL.Name = "lblDaysL"
        Me.lblDaysL.Size = New System.Drawing.Size(100, 20)
        Me.lblDaysL.Text = "Days"
        Me.SecondTabPage.Controls.Add(Me.lblDaysL)
        '
        'SecondButton
        '
        Me.SecondButton.Location = New System.Drawing.Point(0, 136)
        Me.SecondButton.Name = "SecondButton"
        Me.SecondButton.Size = New System.Drawing.Size(75, 24)
        Me.SecondButton.Text = "Find"
        Me.SecondTabPage.Controls.Add(Me.SecondButton)
        '
        'ThirdButton
        '
        Me.ThirdButton.Location = New System.Drawing.Point(80, 136)
        Me.ThirdButton.Name = "ThirdButton"
        Me.ThirdButton.Size = New System.Drawing.Size(75, 24)
        Me.ThirdButton.Text = "Reset"
        Me.SecondTabPage.Controls.Add(Me.ThirdButton)
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(160, 136)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 24)
        Me.btnClear.Text = "Clear"
        Me.SecondTabPage.Controls.Add(Me.btnClear)
        '
        'FirstButton
        '
        Me.FirstButton.Location = New System.Drawing.Point(240, 136)
        Me.FirstButton.Name = "FirstButton"
        Me.FirstButton.Size = New System.Drawing.Size(75, 24)
        Me.FirstButton.Text = "Grid"
        Me.SecondTabPage.Controls.Add(Me.FirstButton)
        Me.cNameColumn.Name = "cNameColumn"
        Me.cNameColumn.HeaderText = "0"
        Me.dLtpColumn.Name = "dLtpColumn"
        Me.dLtpColumn.HeaderText = "1"
        Me.dChngRateColumn.Name = "dChngRateColumn"
        Me.dChngRateColumn.HeaderText = "2"
        Me.dChngColumn.Name = "dChngColumn"
        Me.dChngColumn.HeaderText = "3"
        Me.dRangeColumn.Name = "dRangeColumn"
        Me.dRangeColumn.HeaderText = "4"
        Me.dVolColumn.Name = "dVolColumn"
        Me.dVolColumn.HeaderText = "5"
        Me.volChngColumn.Name = "volChngColumn"
        Me.volChngColumn.HeaderText = "6"
        Me.dTradeColumn.Name = "dTradeColumn"
        Me.dTradeColumn.HeaderText = "7"
        Me.cseIdColumn.Name = "cseIdColumn"
        Me.cseIdColumn.HeaderText = "8"
        Me.cLtpColumn.Name = "cLtpColumn"
        Me.cLtpColumn.HeaderText = "9"
        Me.cChngRateColumn.Name = "cChngRateColumn"
        Me.cChngRateColumn.HeaderText = "10"
        Me.cChngColumn.Name = "cChngColumn"
        Me.cChngColumn.HeaderText = "11"
        Me.cRangeColumn.Name = "cRangeColumn"
        Me.cRangeColumn.HeaderText = "12"
        Me.cVolColumn.Name = "cVolColumn"
        Me.cVolColumn.HeaderText = "13"
        Me.cTradeColumn.Name = "cTradeColumn"
        Me.cTradeColumn.HeaderText = "14"
        Me.peColumn.Name = "peColumn"
        Me.peColumn.HeaderText = "15"
        Me.pyeColumn.Name = "pyeColumn"
        Me.pyeColumn.HeaderText = "16"
        Me.totSecColumn.Name = "totSecColumn"
        Me.totSecColumn.HeaderText = "17"
        Me.xPriceColumn.Name = "xPriceColumn"
        Me.xPriceColumn.HeaderText = "18"
        Me.nPriceColumn.Name = "nPriceColumn"
        Me.nPriceColumn.HeaderText = "19"
        Me.ppsColumn.Name = "ppsColumn"
        Me.ppsColumn.HeaderText = "20"
        Me.lastDivColumn.Name = "lastDivColumn"
        Me.lastDivColumn.HeaderText = "21"
        Me.divDateColumn.Name = "divDateColumn"
        Me.divDateColumn.HeaderText = "22"
        Me.divRecColumn.Name = "divRecColumn"
        Me.divRecColumn.HeaderText = "23"
        Me.agmColumn.Name = "agmColumn"
        Me.agmColumn.HeaderText = "24"
        Me.navColumn.Name = "navColumn"
        Me.navColumn.HeaderText = "25"
        Me.nprColumn.Name = "nprColumn"
        Me.nprColumn.HeaderText = "26"
        Me.yEndColumn.Name = "yEndColumn"
        Me.yEndColumn.HeaderText = "27"
        Me.categoryColumn.Name = "categoryColumn"
        Me.categoryColumn.HeaderText = "28"
        Me.directorColumn.Name = "directorColumn"
        Me.directorColumn.HeaderText = "29"
        Me.govColumn.Name = "govColumn"
        Me.govColumn.HeaderText = "30"
        Me.instColumn.Name = "instColumn"
        Me.instColumn.HeaderText = "31"
        Me.foreignColumn.Name = "foreignColumn"
        Me.foreignColumn.HeaderText = "32"
        Me.publicColumn.Name = "publicColumn"
        Me.publicColumn.HeaderText = "33"
        Me.pValueColumn.Name = "pValueColumn"
        Me.pValueColumn.HeaderText = "34"
        Me.dValColumn.Name = "dValColumn"
        Me.dValColumn.HeaderText = "35"
        Me.paidUpColumn.Name = "paidUpColumn"
        Me.paidUpColumn.HeaderText = "36"
        Me.epsColumn.Name = "epsColumn"
        Me.epsColumn.HeaderText = "37"
        Me.yEpsColumn.Name = "yEpsColumn"
        Me.yEpsColumn.HeaderText = "38"
        Me.lclNameColumn.DataPropertyName = "pairString"
        Me.lclNameColumn.HeaderText = "pairString"
        Me.lclNameColumn.Name = "pairString"
        Me.lclDateColumn.DataPropertyName = "eventDate"
        Me.lclDateColumn.HeaderText = "eventDate"
        Me.lclDateColumn.Name = "eventDate"
        Me.lclLtpColumn.DataPropertyName = "profit"
        Me.lclLtpColumn.HeaderText = "profit"
        Me.lclLtpColumn.Name = "profit"
        Me.lclHighColumn.DataPropertyName = "type"
        Me.lclHighColumn.HeaderText = "type"
        Me.lclHighColumn.Name = "type"
        Me.lclLowColumn.DataPropertyName = "TotalCount"
        Me.lclLowColumn.HeaderText = "TotalCount"
        Me.lclLowColumn.Name = "TotalCount"
        Me.lclVolColumn.DataPropertyName = "openVal"
        Me.lclVolColumn.HeaderText = "openVal"
        Me.lclVolColumn.Name = "openVal"
        Me.lclTradeColumn.DataPropertyName = "Highvalue"
        Me.lclTradeColumn.HeaderText = "Highvalue"
        Me.lclTradeColumn.Name = "Highvalue"
        Me.lclCVolColumn.DataPropertyName = "LowValue"
        Me.lclCVolColumn.HeaderText = "LowValue"
        Me.lclCVolColumn.Name = "LowValue"
        Me.lclCTradeColumn.DataPropertyName = "closeDate"
        Me.lclCTradeColumn.HeaderText = "closeDate"
        Me.lclCTradeColumn.Name = "closeDate"
        '
        'contextMenu
        '
        Me.contextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.normalMenuItem, Me.gridMenuItem, Me.chartMenuItem, Me.separator2, Me.colSeqMenuItem, Me.separator3, Me.fontMainMenuItem, Me.separator4, Me.printMenuItem, Me.sortMenuItem, Me.separator5, Me.intraRefMenuItem})
        Me.fontMainMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.fontDefaultMenuItem, Me.smallMenuItem, Me.fontMenuItem})
        Me.sortMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tgPriceMenuItem, Me.tgVolMenuItem, Me.tlPriceMenuItem, Me.tlVolMenuItem, Me.clickSortMenuItem})
        Me.normalMenuItem.Name = "normalMenuItem"
        Me.normalMenuItem.Text = "Normal"
        Me.gridMenuItem.Name = "gridMenuItem"
        Me.gridMenuItem.Text = "Grid"
        Me.chartMenuItem.Name = "chartMenuItem"
        Me.chartMenuItem.Text = "Chart"
        Me.separator2.Name = "separator2"
        Me.colSeqMenuItem.Name = "colSeqMenuItem"
        Me.colSeqMenuItem.Text = "Column order"
        Me.separator3.Name = "separator3"
        Me.fontMainMenuItem.Name = "fontMainMenuItem"
        Me.fontMainMenuItem.Text = "Font"
        Me.separator4.Name = "separator4"
        Me.printMenuItem.Name = "printMenuItem"
        Me.printMenuItem.Text = "Print"
        Me.sortMenuItem.Name = "sortMenuItem"
        Me.sortMenuItem.Text = "Sort"
        Me.separator5.Name = "separator5"
        Me.intraRefMenuItem.Name = "intraRefMenuItem"
        Me.intraRefMenuItem.Text = "Intraday refresh"
        Me.fontDefaultMenuItem.Name = "fontDefaultMenuItem"
        Me.fontDefaultMenuItem.Text = "Default"
        Me.smallMenuItem.Name = "smallMenuItem"
        Me.smallMenuItem.Text = "Small"
        Me.fontMenuItem.Name = "fontMenuItem"
        Me.fontMenuItem.Text = "Choose..."
        Me.tgPriceMenuItem.Name = "tgPriceMenuItem"
        Me.tgPriceMenuItem.Text = "Top gainers by price"
        Me.tgVolMenuItem.Name = "tgVolMenuItem"
        Me.tgVolMenuItem.Text = "Top gainers by volume"
        Me.tlPriceMenuItem.Name = "tlPriceMenuItem"
        Me.tlPriceMenuItem.Text = "Top losers by price"
        Me.tlVolMenuItem.Name = "tlVolMenuItem"
        Me.tlVolMenuItem.Text = "Top losers by volume"
        Me.clickSortMenuItem.Name = "clickSortMenuItem"
        Me.clickSortMenuItem.Text = "Click a column header to sort"
        Me.contextMenu.Name = "contextMenu"
        Me.GroupMenu.Name = "GroupMenu"
        ' The options start as OnFormLoad sets them; their handlers wait, as they do there.
        _suppressEvents = True
        Me.eodOption.Checked = True
        Me.scripOption.Checked = True
        Me.FirstRadioButton.Checked = True
        Me.adjustOption.Checked = True
        _suppressEvents = False
        Me.irefTimer.Interval = 2000
        Me.tipTimer.Interval = 1000
        '
        'frmMain
        '
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.KeyPreview = True
        Me.Name = "frmMain"
        Me.Text = "Analysis"
        Me.ResumeLayout(False)
    End Sub

End Class
