' Declares the child controls and the public events of a sealed user control. The controls are
' text boxes, check boxes, combo boxes, radio buttons, buttons, a date picker, two panels and a
' status label. Each is held as a Friend WithEvents field, so procedures declared with Handles
' clauses can bind to its events, and code anywhere in the assembly can reach it. The two events
' take their signatures from the RefreshCallback and ScanResults delegate types.
Partial Public NotInheritable Class ConfigurationPanel
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Because the field is declared WithEvents, assigning a different control instance to it moves
    ''' every Handles-bound handler to the new instance. Assigning Nothing detaches those handlers.
    ''' </summary>
    Friend WithEvents _chaikinCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _adxTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _adxCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _ema3TextBox As System.Windows.Forms.TextBox
    Friend WithEvents _ema1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents _searchButton As System.Windows.Forms.Button
    Friend WithEvents _emaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _filterButtonAlt As System.Windows.Forms.Button
    Friend WithEvents _adjustRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents _ema2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents _actualRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents _fiboRTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _datePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents _findPanel As System.Windows.Forms.Panel
    Friend WithEvents _fiboETextBox As System.Windows.Forms.TextBox
    Friend WithEvents _stoRsiTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _fiboRCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _stoRsiCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _sStochCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _ss2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents _ssTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _statusLabel As System.Windows.Forms.Label
    Friend WithEvents _filterPanel As System.Windows.Forms.Panel
    Friend WithEvents _cmfCritComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _maCritComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _filterButton As System.Windows.Forms.Button
    Friend WithEvents _candleCritComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _wilCritComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _clearButton As System.Windows.Forms.Button
    Friend WithEvents _cmfDirComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _mfiCritComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _stoDirComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _cciCritComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _stoCritComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _cciDirComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _rsiCritComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _maDirComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _rsiDirComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _sectorComboBox As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Both events are raised through RaiseEvent with arguments that match their delegate types. If
    ''' no handler is attached, RaiseEvent does nothing, so raising code needs no null check first.
    ''' </summary>
    Public Event SelectionChanged As RefreshCallback
    Public Event ValueChanged As ScanResults

End Class
