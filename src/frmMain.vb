Imports ChartDirector
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An IContainer disposes every component added to it when the container itself is disposed.
    ''' This field stays Nothing until code assigns it, so disposing through it needs a Nothing
    ''' check first.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls. Assigning a new instance to any of
    ''' these fields moves the attached handlers to it. Setting a field to Nothing detaches them, so
    ''' the handlers silently stop firing.
    ''' </summary>
    Friend WithEvents DGA As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' A TabControl creates window handles for the controls on a tab page lazily, so controls on a
    ''' page that has never been selected may not have a handle yet. SelectedIndexChanged fires when
    ''' code sets SelectedIndex or SelectedTab, as well as when the user clicks a tab.
    ''' </summary>
    Friend WithEvents tbcTrend As System.Windows.Forms.TabControl
    ''' <summary>
    ''' For this grid and every other DataGridView here, an empty grid has a Rows.Count of 0 and a
    ''' CurrentRow of Nothing. When AllowUserToAddRows is True, the blank new row at the end is
    ''' counted, so a grid with two data rows reports 3.
    ''' </summary>
    Friend WithEvents DGP As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' A LinkLabel opens nothing by itself when clicked. It only raises LinkClicked, and the
    ''' visited colour appears only after code sets LinkVisited to True.
    ''' </summary>
    Friend WithEvents lnkNews As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkDiv As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkEPS As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' The Text of a TextBox is never Nothing. Converting text that is not a number with CDbl or
    ''' CInt throws InvalidCastException, while Double.TryParse returns False and leaves 0, so
    ''' parsing this box or the other text boxes needs one of these two paths.
    ''' </summary>
    Friend WithEvents txtResult As System.Windows.Forms.TextBox
    ''' <summary>
    ''' When AutoSize is True, a Label grows to fit its Text and long text can overlap neighbouring
    ''' controls. When AutoSize is False, the text is clipped to the fixed size.
    ''' </summary>
    Friend WithEvents lblSector As System.Windows.Forms.Label
    Friend WithEvents txtLTP As System.Windows.Forms.TextBox
    ''' <summary>
    ''' For this and every other combo box, SelectedIndex is -1 and SelectedItem is Nothing while no
    ''' entry is chosen. SelectedIndexChanged fires when code changes the selection as well as when
    ''' the user does.
    ''' </summary>
    Friend WithEvents cmbBCat As System.Windows.Forms.ComboBox
    Friend WithEvents txtInv As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    ''' <summary>
    ''' With DropDownStyle set to DropDown, the user can type text that matches no item, which
    ''' leaves SelectedIndex at -1 while Text is not empty. Only DropDownList forces a choice from
    ''' Items.
    ''' </summary>
    Friend WithEvents cmbTrade As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAGM As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCat As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblSText As System.Windows.Forms.Label
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox
    Friend WithEvents cmbRange As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Setting DataSource replaces the rows, and it can generate columns when AutoGenerateColumns
    ''' is True. While a DataSource is set, calling Rows.Add throws InvalidOperationException, so
    ''' bound and manually filled grids must be handled differently.
    ''' </summary>
    Friend WithEvents dgvDet As System.Windows.Forms.DataGridView
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    ''' <summary>
    ''' A TabPage is shown only while it is in the TabControl's TabPages collection. Removing it
    ''' hides it without disposing it, so the same page can be inserted again later.
    ''' </summary>
    Friend WithEvents tbFin As System.Windows.Forms.TabPage
    Friend WithEvents movAvg2 As System.Windows.Forms.TextBox
    Friend WithEvents movAvg1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Items holds objects. SelectedItem returns the stored object, and the list shows each
    ''' object's ToString, so comparing SelectedItem with a string matches only when the items were
    ''' added as strings.
    ''' </summary>
    Friend WithEvents cmbAvg As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBand As System.Windows.Forms.ComboBox
    Friend WithEvents cmbChartType As System.Windows.Forms.ComboBox
    Friend WithEvents indicatorLabel As System.Windows.Forms.Label
    Friend WithEvents movAvgLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting Checked from code raises CheckedChanged just as a click does, whenever the value
    ''' actually changes.
    ''' </summary>
    Friend WithEvents chkWeek As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' RadioButtons that share a parent container clear each other while AutoCheck is True.
    ''' Switching from one button to another raises CheckedChanged twice: once on the button being
    ''' cleared and once on the button being set. A handler should therefore test Checked before it
    ''' acts.
    ''' </summary>
    Friend WithEvents optTA As System.Windows.Forms.RadioButton
    Friend WithEvents optSector As System.Windows.Forms.RadioButton
    Friend WithEvents optIndex As System.Windows.Forms.RadioButton
    Friend WithEvents tbWeb As System.Windows.Forms.TabPage
    Friend WithEvents cmbView As System.Windows.Forms.ComboBox
    Friend WithEvents cmbComp3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPer As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbVPer As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbComp2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCap As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMLot As System.Windows.Forms.ComboBox
    Friend WithEvents optPrice As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Click also fires from PerformClick, and from Enter or Esc when the button is the form's
    ''' AcceptButton or CancelButton. A disabled button raises no Click.
    ''' </summary>
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lnkQuart As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' WinChartViewer displays the chart object assigned to its Chart property. Changing the price
    ''' and volume arrays below does not redraw it; a new chart has to be built and assigned.
    ''' </summary>
    Friend WithEvents chrtFin As ChartDirector.WinChartViewer
    ''' <summary>
    ''' Hiding or disabling a Panel hides or disables every control inside it. A child's Location is
    ''' measured from the panel's corner, not the form's.
    ''' </summary>
    Friend WithEvents panMain As System.Windows.Forms.Panel
    Friend WithEvents DGVFin As System.Windows.Forms.DataGridView
    Friend WithEvents DGVInt As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' A column object keeps its identity when the user drags columns around. DisplayIndex changes
    ''' but Index does not, so reaching cells through these column fields does not depend on the
    ''' order shown on screen.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lnkRight As System.Windows.Forms.LinkLabel
    Friend WithEvents movAvg3 As System.Windows.Forms.TextBox
    Friend WithEvents panCCrit As System.Windows.Forms.Panel
    Friend WithEvents optPV As System.Windows.Forms.RadioButton
    Friend WithEvents cmbSector As System.Windows.Forms.ComboBox
    Friend WithEvents txtInd4 As System.Windows.Forms.TextBox
    Friend WithEvents txtInd3 As System.Windows.Forms.TextBox
    Friend WithEvents txtInd2 As System.Windows.Forms.TextBox
    Friend WithEvents txtInd1 As System.Windows.Forms.TextBox
    Friend WithEvents btnBrw1 As System.Windows.Forms.Button
    Friend WithEvents btnBrw2 As System.Windows.Forms.Button
    Friend WithEvents btnBrw4 As System.Windows.Forms.Button
    Friend WithEvents btnBrw3 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents txtInd5 As System.Windows.Forms.TextBox
    Friend WithEvents btnBrw5 As System.Windows.Forms.Button
    Friend WithEvents cmbDraw As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnNoteSv As System.Windows.Forms.Button
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents txtPrice2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPrice1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ThreeState is False unless it is set, so CheckState is only Checked or Unchecked and the
    ''' Checked property alone describes the box.
    ''' </summary>
    Friend WithEvents chkPercent As System.Windows.Forms.CheckBox
    Friend WithEvents chkPara As System.Windows.Forms.CheckBox
    Friend WithEvents cmbFav As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbVCap As System.Windows.Forms.ComboBox
    Friend WithEvents btnC21 As System.Windows.Forms.Button
    Friend WithEvents btnC11 As System.Windows.Forms.Button
    Friend WithEvents btnC10 As System.Windows.Forms.Button
    Friend WithEvents btnC9 As System.Windows.Forms.Button
    Friend WithEvents btnC8 As System.Windows.Forms.Button
    Friend WithEvents btnC5 As System.Windows.Forms.Button
    Friend WithEvents btnC4 As System.Windows.Forms.Button
    Friend WithEvents btnC1 As System.Windows.Forms.Button
    Friend WithEvents btnC25 As System.Windows.Forms.Button
    Friend WithEvents btnC24 As System.Windows.Forms.Button
    Friend WithEvents btnC23 As System.Windows.Forms.Button
    Friend WithEvents btnC16 As System.Windows.Forms.Button
    Friend WithEvents btnC3 As System.Windows.Forms.Button
    Friend WithEvents btnOption As System.Windows.Forms.Button
    ''' <summary>
    ''' A ContextMenuStrip appears only when it is assigned to a control's ContextMenuStrip property
    ''' or opened with Show. Setting Cancel to True in its Opening event suppresses the menu for
    ''' that opening.
    ''' </summary>
    Friend WithEvents cmn1 As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' CheckOnClick is False by default, so a menu item's check mark changes only when code sets
    ''' Checked. Sibling items never clear each other automatically.
    ''' </summary>
    Friend WithEvents cmnNormal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnGrid As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnChart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmnColSeq As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmnFontMain As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmnPrint As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK only when the user confirms. On Cancel, the Font property
    ''' keeps its earlier value, so the result must be checked before Font is applied anywhere.
    ''' </summary>
    Friend WithEvents dlgFont As System.Windows.Forms.FontDialog
    Friend WithEvents cmnFDefault As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnSmall As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnFont As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolTip stores one text per control, set through SetToolTip. Calling it again for the same
    ''' control replaces the earlier text.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tsmiSort As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnTGPrice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnTGVol As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnTLPrice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnTLVol As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClickOnColumnHeaderToSortToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMore As System.Windows.Forms.Button
    Friend WithEvents optSScrip As System.Windows.Forms.RadioButton
    Friend WithEvents lclCNam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lclDt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lclDLTP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lclDHigh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lclDLow As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lclDVol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lclDTrade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lclCVol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lclCTrade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lclTotVol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lclTotTrade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents optIntra As System.Windows.Forms.RadioButton
    Friend WithEvents cmbTick As System.Windows.Forms.ComboBox
    Friend WithEvents btnC0 As System.Windows.Forms.Button
    Friend WithEvents btnC12 As System.Windows.Forms.Button
    Friend WithEvents btnC7 As System.Windows.Forms.Button
    Friend WithEvents btnC6 As System.Windows.Forms.Button
    Friend WithEvents btnC26 As System.Windows.Forms.Button
    Friend WithEvents btnA5 As System.Windows.Forms.Button
    Friend WithEvents btnA4 As System.Windows.Forms.Button
    Friend WithEvents btnA3 As System.Windows.Forms.Button
    Friend WithEvents btnA2 As System.Windows.Forms.Button
    Friend WithEvents btnA1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Windows Forms timers tick on the UI thread, so the handler may touch controls directly. A
    ''' slow handler freezes the form, and a new tick cannot start until the handler returns unless
    ''' it pumps messages.
    ''' </summary>
    Friend WithEvents tmrIRef As System.Windows.Forms.Timer
    Friend WithEvents lblDText As System.Windows.Forms.Label
    ''' <summary>
    ''' By dragging or clicking, a user can only reach Maximum minus LargeChange plus one. With
    ''' Maximum 100 and LargeChange 10 the highest Value a user can reach is 91, while code may
    ''' still set 100.
    ''' </summary>
    Friend WithEvents scrlH As System.Windows.Forms.HScrollBar
    Friend WithEvents lblchErr As System.Windows.Forms.Label
    ''' <summary>
    ''' Rows.Count includes rows whose Visible is False. To count only the rows on screen, use
    ''' Rows.GetRowCount(DataGridViewElementStates.Visible).
    ''' </summary>
    Friend WithEvents DGVPrint As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnNews As System.Windows.Forms.Button
    Friend WithEvents btnFund As System.Windows.Forms.Button
    Friend WithEvents panFund As System.Windows.Forms.Panel
    Friend WithEvents panFind As System.Windows.Forms.Panel
    Friend WithEvents cmnIntraRef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnC2 As System.Windows.Forms.Button
    Friend WithEvents panNews As System.Windows.Forms.Panel
    Friend WithEvents dgvNews As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PostDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lnkRecord As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkAGM As System.Windows.Forms.LinkLabel
    Friend WithEvents btnFav As System.Windows.Forms.Button
    Friend WithEvents panFav As System.Windows.Forms.Panel
    Friend WithEvents TV As System.Windows.Forms.TreeView
    Friend WithEvents btnSync As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnRem As System.Windows.Forms.Button
    Friend WithEvents lblGroup As System.Windows.Forms.Label
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnHide As System.Windows.Forms.Button
    Friend WithEvents btnPort As System.Windows.Forms.Button
    Friend WithEvents btnC18 As System.Windows.Forms.Button
    Friend WithEvents btnC17 As System.Windows.Forms.Button
    Friend WithEvents btnC19 As System.Windows.Forms.Button
    Friend WithEvents panTool As System.Windows.Forms.Panel
    Friend WithEvents panAdjust As System.Windows.Forms.Panel
    Friend WithEvents optAdjust As System.Windows.Forms.RadioButton
    Friend WithEvents optActual As System.Windows.Forms.RadioButton
    Friend WithEvents panEOD As System.Windows.Forms.Panel
    Friend WithEvents optEOD As System.Windows.Forms.RadioButton
    Friend WithEvents chkOpen As System.Windows.Forms.CheckBox
    Friend WithEvents lblScripName As System.Windows.Forms.Label
    Friend WithEvents btnA6 As System.Windows.Forms.Button
    Friend WithEvents lnkWeb As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' Columns(name) looks up a column by its Name property, not by the field name declared here.
    ''' It returns Nothing when no column has that Name.
    ''' </summary>
    Friend WithEvents CNam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DLTP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnrDChng As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DChng As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DRange As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clVolChng As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clDTrade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CSEID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CLTP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnrCChng As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnCChng As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CRange As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CVol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clCTrade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clhPE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnyPE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotSec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents xPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PPS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LastDiv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DivDt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnDIVRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AGM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NAV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnNPR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnYEnd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clDir As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clGov As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clInst As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clFor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clPub As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clPvalue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnDVal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnPaidUp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnEPS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnYEPS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnClFilter As System.Windows.Forms.Button
    Friend WithEvents btnC27 As System.Windows.Forms.Button
    Friend WithEvents btnC13 As System.Windows.Forms.Button
    Friend WithEvents chkAB As System.Windows.Forms.CheckBox
    Friend WithEvents UsrAB As AbControl
    Friend WithEvents UsrWB1 As ProgressTracker
    Friend WithEvents chkNews As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The same UI-thread rules as tmrIRef apply to this timer.
    ''' </summary>
    Friend WithEvents tmrTip As System.Windows.Forms.Timer
    Friend WithEvents btnC29 As System.Windows.Forms.Button
    Friend WithEvents btnC28 As System.Windows.Forms.Button
    ''' <summary>
    ''' Clearing or refilling Items resets SelectedIndex to -1, which can raise
    ''' SelectedIndexChanged. A handler can therefore run partway through a refill while nothing is
    ''' selected.
    ''' </summary>
    Friend WithEvents cmbYEnd As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnHist As System.Windows.Forms.Button
    Friend WithEvents panHist As ChartDashboard
    Friend WithEvents lblSVPer As System.Windows.Forms.Label
    Friend WithEvents cmbDivDt As System.Windows.Forms.ComboBox
    Friend WithEvents cmbVPE As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPE As System.Windows.Forms.ComboBox
    Friend WithEvents cmbComp4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbFvCNam As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' DateTime is a value type, so until assigned both hold DateTime.MinValue rather than Nothing.
    ''' In Visual Basic, comparing one of them to Nothing tests for MinValue.
    ''' </summary>
    Private _startDate As DateTime
    ''' <summary>
    ''' Subtracting _startDate from _endDate gives a TimeSpan. With neither field assigned it is
    ''' zero, and with only _endDate assigned it reaches all the way back to the year 1.
    ''' </summary>
    Private _endDate As DateTime
    ''' <summary>
    ''' A String field starts as Nothing. String.IsNullOrEmpty and Len both treat Nothing as empty,
    ''' but calling a member such as Length on it throws NullReferenceException.
    ''' </summary>
    Private ReportName As String
    ''' <summary>
    ''' This field starts at 0. With an Integer divisor of 0, the \ operator throws
    ''' DivideByZeroException, while / converts to Double, so 500 / _lotSize gives Infinity and 500
    ''' \ _lotSize throws.
    ''' </summary>
    Private _lotSize As Integer
    ''' <summary>
    ''' Both filter strings follow the same Nothing rules as ReportName. The = operator on strings
    ''' follows Option Compare, which is Binary unless the project sets Text, so by default "ABC"
    ''' and "abc" are not equal.
    ''' </summary>
    Private _filterFrom As String
    Private _filterSecondary As String
    ''' <summary>
    ''' Single holds about seven significant digits, so 1234567.8 is stored as 1234567.75. It widens
    ''' to Double when combined with the Double fields below, but the precision already lost is not
    ''' recovered.
    ''' </summary>
    Private _rateFactor As Single
    ''' <summary>
    ''' Both start at 0. Converting a Double into either one with CInt rounds a tie to the nearest
    ''' even number, so 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Private _chartWidth As Integer
    Private _chartHeight As Integer
    ''' <summary>
    ''' These arrays start as Nothing, so reading Length or indexing them before assignment throws.
    ''' </summary>
    Private _dates() As DateTime
    ''' <summary>
    ''' Each array is separate, and nothing in the declarations keeps their lengths equal. Code that
    ''' reads several of them with one index depends on all of them being filled to the same size.
    ''' An array declared with upper bound n holds n + 1 elements, so ReDim _volumes(9) gives
    ''' indices 0 to 9.
    ''' </summary>
    Private _volumes() As Double
    Private _highValues() As Double
    Private _highPrices() As Double
    Private _closeValues() As Double
    Private _closePrices() As Double
    Private _mainChartHeight As Integer
    Private _paneHeight As Integer
    ''' <summary>
    ''' Double division never throws: 5 / 0.0 gives Infinity and 0 / 0.0 gives NaN. NaN is unequal
    ''' to every value, itself included, so a span such as _maxPrice - _minClose that comes out as 0
    ''' produces Infinity or NaN as a divisor instead of an error.
    ''' </summary>
    Private _maxPrice As Double
    Private _maxValue As Double
    Private _avgValue As Double
    Private _minClose As Double
    Private _bandUpper As Double
    Private _bandLower As Double
    Private _barWidth As Double
    Private _isDrawing As Boolean
    ''' <summary>
    ''' All three start at 0, so until they are assigned, position 0 cannot be told apart from a
    ''' position that was never set.
    ''' </summary>
    Private _chartOffset As Integer
    Private _lastVisibleIndex As Integer
    Private _pointCount As Integer

    ''' <summary>
    ''' PowerPacks shapes are drawn only while they sit in a ShapeContainer's Shapes collection. A
    ''' shape that is created but never added does not appear.
    ''' </summary>
    Friend WithEvents Canvas As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    ''' <summary>
    ''' Point is a structure, so assigning it copies X and Y, and changing the copy leaves the field
    ''' as it was. Its default value is (0, 0), which is also a valid position.
    ''' </summary>
    Private _dragStart As Point
    Private _boundsMin As Point
    Private _boundsMax As Point
    Private _drawingGroup As String
    ''' <summary>
    ''' Mouse coordinates in MouseEventArgs are measured from the control that raised the event.
    ''' Positions taken from different controls must pass through PointToScreen or PointToClient
    ''' before they can be compared.
    ''' </summary>
    Private _pressX As Integer
    Private _pressY As Integer
    ''' <summary>
    ''' Point is copied on assignment, so endpoints stored here stay fixed even when the values they
    ''' were copied from change later.
    ''' </summary>
    Private _lineStartAtPress As Point
    Private _lineEndAtPress As Point
    ''' <summary>
    ''' These lines are not declared WithEvents, so Handles clauses cannot bind to their events and
    ''' AddHandler is needed instead. A LineShape is placed by X1, Y1, X2 and Y2 in its container's
    ''' coordinates: a horizontal line at y = 120 across a 400-pixel-wide area has Y1 = Y2 = 120, X1
    ''' = 0 and X2 = 400.
    ''' </summary>
    Private _crosshairHorizontal As Microsoft.VisualBasic.PowerPacks.LineShape
    Private _crosshairVertical As Microsoft.VisualBasic.PowerPacks.LineShape
    ''' <summary>
    ''' An OvalShape is placed by its bounding box, not by its centre. A dot 6 pixels wide and high,
    ''' centred on (100, 50), needs Left = 97 and Top = 47.
    ''' </summary>
    Private _startDot As Microsoft.VisualBasic.PowerPacks.OvalShape
    Private _endDot As Microsoft.VisualBasic.PowerPacks.OvalShape
    ''' <summary>
    ''' Like the other String fields, this starts as Nothing until it is assigned.
    ''' </summary>
    Private _cursorValueText As String

End Class
