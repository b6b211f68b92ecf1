<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class ConfigurationPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents txtWil As System.Windows.Forms.TextBox
    Friend WithEvents txtmP1 As System.Windows.Forms.TextBox
    Friend WithEvents txtRSI As System.Windows.Forms.TextBox
    Friend WithEvents chkCandle As System.Windows.Forms.CheckBox
    Friend WithEvents chkMACD As System.Windows.Forms.CheckBox
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents cmbPrice As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCat As System.Windows.Forms.ComboBox
    Friend WithEvents txtmP2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DGA As System.Windows.Forms.DataGridView
    Friend WithEvents CNam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clDLTP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clpRSI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clcRSI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clcWil As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clMFI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clBBP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clcPPS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnpMA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnMACD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnDiv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnCandle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnpStoch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnStoch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnDStoch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnpCMF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmncCMF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnpCCI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmncCCI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnStoRSI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnF0 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnF382 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnF50 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnF618 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnF100 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnpEMA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnEMA1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnpEMA2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnEMA2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnEMA3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnEMADiff1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnEMADiff2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnpDI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnmDI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnADX As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtmP3 As System.Windows.Forms.TextBox
    Friend WithEvents chkRSI As System.Windows.Forms.CheckBox
    Friend WithEvents chkMFI As System.Windows.Forms.CheckBox
    Friend WithEvents txtMFI As System.Windows.Forms.TextBox
    Friend WithEvents txtCCI As System.Windows.Forms.TextBox
    Friend WithEvents chkWillium As System.Windows.Forms.CheckBox
    Friend WithEvents chkCCI As System.Windows.Forms.CheckBox
    Friend WithEvents chkBB As System.Windows.Forms.CheckBox
    Friend WithEvents txtChaikin As System.Windows.Forms.TextBox
    Friend WithEvents txtBB As System.Windows.Forms.TextBox
    Friend WithEvents chkChaikin As System.Windows.Forms.CheckBox
    Friend WithEvents txtADX As System.Windows.Forms.TextBox
    Friend WithEvents chkADX As System.Windows.Forms.CheckBox
    Friend WithEvents txtEMA3 As System.Windows.Forms.TextBox
    Friend WithEvents txtEMA1 As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents chkEMA As System.Windows.Forms.CheckBox
    Friend WithEvents btnFilt As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents optAdjust As System.Windows.Forms.RadioButton
    Friend WithEvents txtEMA2 As System.Windows.Forms.TextBox
    Friend WithEvents optActual As System.Windows.Forms.RadioButton
    Friend WithEvents txtFiboR As System.Windows.Forms.TextBox
    Friend WithEvents DTP As System.Windows.Forms.DateTimePicker
    Friend WithEvents panFind As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtFiboE As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtStoRSI As System.Windows.Forms.TextBox
    Friend WithEvents chkFiboR As System.Windows.Forms.CheckBox
    Friend WithEvents chkStoRSI As System.Windows.Forms.CheckBox
    Friend WithEvents chkSStoch As System.Windows.Forms.CheckBox
    Friend WithEvents txtSS2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSS As System.Windows.Forms.TextBox
    Friend WithEvents lblstat As System.Windows.Forms.Label
    Friend WithEvents panFilter As System.Windows.Forms.Panel
    Friend WithEvents cmbCMFCrit As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMACrit As System.Windows.Forms.ComboBox
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents cmbCandleCrit As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbWilCrit As System.Windows.Forms.ComboBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents cmbCMFDir As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMFICrit As System.Windows.Forms.ComboBox
    Friend WithEvents cmbStoDir As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCCICrit As System.Windows.Forms.ComboBox
    Friend WithEvents cmbStoCrit As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbCCIDir As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbRSICrit As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbMADir As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbRSIDir As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSector As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

    Private PreviousRsi As Single = 0F
    Private CurrentRsi As Single = 0F
    Private Baseline As Single = 0F
    Private Momentum As Single = 0F
    Private Deviation As Single = 0F
    Private Momentum4 As Single = 0F
    Private Ratio1 As Single = 0F
    Private Ratio2 As Single = 0F
    Private SignalLabel As String = String.Empty
    Private Score1 As Single = 0F
    Private Score2 As Single = 0F
    Private Score3 As Single = 0F
    Private Score4 As Single = 0F
    Private Delta1 As Single = 0F
    Private Delta2 As Single = 0F
    Private Spread1 As Single = 0F
    Private Change1 As Single = 0F
    Private Change2 As Single = 0F
    Private StochasticValue As Single = 0F
    Private TrendStrength As Single = 0F
    Private Volatility As Single = 0F
    Private Momentum5 As Single = 0F
    Private Ratio3 As Single = 0F
    Private Ratio4 As Single = 0F
    Private Percentage1 As Single = 0F
    Private Percentage2 As Single = 0F
    Private Percentage3 As Single = 0F
    Private Deviation1 As Single = 0F
    Private Deviation2 As Single = 0F
    Private Deviation3 As Single = 0F
    Private Deviation4 As Single = 0F
    Private Deviation5 As Single = 0F
    Private Deviation6 As Single = 0F
    Private Deviation7 As Single = 0F
    Private SecondaryFilter As String = String.Empty
    Private _isFiltering As Boolean
    Private _isSearching As Boolean
    Private SeriesStart As Integer = 0
    Private LastIndex As Integer = 0
    Private Period As Integer
    Private MediumPeriod As Integer
    Private LongPeriod As Integer
    Private _currentRow As System.Data.DataRow
    Private _previousRow As System.Data.DataRow
    Private _currentRow2 As System.Data.DataRow
    Private HistoryRows As System.Data.DataRow()
    Private HistoryAdapter As System.Data.OleDb.OleDbDataAdapter
    Private HistoryTable As System.Data.DataTable = New System.Data.DataTable()
    Private ResultTable As System.Data.DataTable = New System.Data.DataTable()
    Private OriginalLeft As Integer = -400
    Private _completedCallback As RefreshCallback
    Private _results As ScanResults
    Public SelectedValue As String = String.Empty

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
