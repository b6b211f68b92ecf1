' Declares the designer half of a Windows Forms window: data grids, combo boxes, date pickers,
' text boxes, buttons, labels and two tab pages, plus the private state the rest of the partial
' class works with. Every control is a Friend WithEvents field, so handlers elsewhere in the class
' can attach through Handles clauses. The form also keeps a commission rate, a start and end date,
' a string of row ids, an initialization flag and a dictionary of values keyed by date. The
' constructor only calls InitializeComponent, and Dispose releases the components container before
' handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPF
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a different control to one moves any
    ''' Handles-bound handlers to the new instance. Being Friend, they can also be reached from
    ''' other code in the same assembly.
    ''' </summary>
    Friend WithEvents dgvHoldings As System.Windows.Forms.DataGridView
    Friend WithEvents label9 As System.Windows.Forms.Label
    Friend WithEvents lblCredit As System.Windows.Forms.Label
    Friend WithEvents lblGrandTotal As System.Windows.Forms.Label
    Friend WithEvents lblTotalPurchase As System.Windows.Forms.Label
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents label13 As System.Windows.Forms.Label
    Friend WithEvents cmbShow As System.Windows.Forms.ComboBox
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents lblCommissionR As System.Windows.Forms.Label
    Friend WithEvents cmbAccount As System.Windows.Forms.ComboBox
    Friend WithEvents label14 As System.Windows.Forms.Label
    Friend WithEvents btnPrint2 As System.Windows.Forms.Button
    Friend WithEvents dgvCart As System.Windows.Forms.DataGridView
    Friend WithEvents txtTotalBuy As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalCurrentValue As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalRealised As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalUnrealised As System.Windows.Forms.TextBox
    Friend WithEvents txtTotResult As System.Windows.Forms.TextBox
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents txtTrail As System.Windows.Forms.TextBox
    Friend WithEvents label6 As System.Windows.Forms.Label
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents txtPTarget As System.Windows.Forms.TextBox
    Friend WithEvents label17 As System.Windows.Forms.Label
    Friend WithEvents label19 As System.Windows.Forms.Label
    Friend WithEvents cmbScrip As System.Windows.Forms.ComboBox
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents txtSyreRenmount As System.Windows.Forms.TextBox
    Friend WithEvents cmbStep As System.Windows.Forms.ComboBox
    Friend WithEvents btnTradeCheck As System.Windows.Forms.Button
    Friend WithEvents btnUpload As System.Windows.Forms.Button
    Friend WithEvents label8 As System.Windows.Forms.Label
    Friend WithEvents lblInvested As System.Windows.Forms.Label
    Friend WithEvents label11 As System.Windows.Forms.Label
    Friend WithEvents lblAsStop As System.Windows.Forms.Label
    Friend WithEvents tabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents tabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents dgvMain2 As System.Windows.Forms.DataGridView
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents label12 As System.Windows.Forms.Label
    Friend WithEvents dgvYearly As System.Windows.Forms.DataGridView
    Friend WithEvents btnExportHtml As System.Windows.Forms.Button
    Friend WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lnkReset As System.Windows.Forms.LinkLabel
    Friend WithEvents toolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnSms As System.Windows.Forms.Button
    Friend WithEvents txtTotalQuantity As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each grid column has its own typed field, so code can refer to a column object directly.
    ''' colCompanyName is the only link column declared; every other column field is a text box
    ''' column.
    ''' </summary>
    Friend WithEvents colTextBox2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTextBox14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTextBox8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTextBox15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTextBox5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTextBox11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTextBox12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTextBox13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmbPrint As System.Windows.Forms.ComboBox
    Friend WithEvents colCompanyName As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents colQuantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMaterial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents buyPriceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents breakEvenColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLtp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTextBox7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCurrentProfit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPositionBalance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents calcProfitColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotalProfit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStep As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTextBox3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCountN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents averagePriceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCurrentQuantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents breakEvenValueColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotalTk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProfit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents balanceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDetailStep As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDetailProfit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemark As System.Windows.Forms.DataGridViewTextBoxColumn

#Region " DECLARATION "
    ''' <summary>
    ''' Single holds about seven significant digits, so multiplying large amounts by this rate and
    ''' mixing the result with Double values can show rounding differences in the last places.
    ''' </summary>
    Private _commissionRate As Single
    ''' <summary>
    ''' Boolean fields already default to False, so this initializer only makes the starting state
    ''' explicit.
    ''' </summary>
    Private _isInitialized As Boolean = False
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string operations on it before any
    ''' assignment do not raise a null reference.
    ''' </summary>
    Private _rowIdList As String = String.Empty
    ''' <summary>
    ''' Until assigned, this field and _endDate hold DateTime.MinValue, the default value of the
    ''' structure.
    ''' </summary>
    Private _periodStart As DateTime
    Private _endDate As DateTime

    ''' <summary>
    ''' Keys are full DateTime values, so two entries on the same calendar day but with different
    ''' times are separate keys. Add with an existing key throws, while assigning through the
    ''' indexer overwrites the old value.
    ''' </summary>
    Private _dailyValues As New Dictionary(Of DateTime, Double)
#End Region

    ''' <summary>
    ''' The control fields have no initializers and stay Nothing until assigned, so any setup that
    ''' touches controls belongs after the InitializeComponent call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, not during finalization, so the
        ' managed container is released only on that path. The Nothing check skips the call when
        ' the container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call sits outside the If, so the base form's cleanup runs on both the explicit
        ' and the finalizer path.
        MyBase.Dispose(disposing)
    End Sub

End Class
