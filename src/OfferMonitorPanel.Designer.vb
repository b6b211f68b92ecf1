<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OfferMonitorPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OfferMonitorPanel))
        Me.DOfferGrid = New System.Windows.Forms.DataGridView
        Me.FirstValueColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SecondValueColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ThirdValueColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FourthValueColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UpdateLabel = New System.Windows.Forms.Label
        Me.ScripComboBox = New System.Windows.Forms.ComboBox
        Me.DataWorker = New System.ComponentModel.BackgroundWorker
        Me.BWC = New System.ComponentModel.BackgroundWorker
        Me.AutoCheck = New System.Windows.Forms.CheckBox
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ShowButton = New System.Windows.Forms.Button
        Me.DurationComboBox = New System.Windows.Forms.ComboBox
        Me.ExchangeComboBox = New System.Windows.Forms.ComboBox
        Me.TipLabel = New System.Windows.Forms.Label
        Me.LabelOne = New System.Windows.Forms.Label
        Me.OpenLabel = New System.Windows.Forms.Label
        Me.LabelThree = New System.Windows.Forms.Label
        Me.HighLabel = New System.Windows.Forms.Label
        Me.LtpLabel = New System.Windows.Forms.Label
        Me.LabelSix = New System.Windows.Forms.Label
        Me.lblLow = New System.Windows.Forms.Label
        Me.LabelNine = New System.Windows.Forms.Label
        Me.TradeLabel = New System.Windows.Forms.Label
        Me.LabelEleven = New System.Windows.Forms.Label
        Me.VolumeLabel = New System.Windows.Forms.Label
        CType(Me.DOfferGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DOfferGrid
        '
        Me.DOfferGrid.AllowUserToAddRows = False
        Me.DOfferGrid.AllowUserToDeleteRows = False
        Me.DOfferGrid.AllowUserToResizeColumns = False
        Me.DOfferGrid.AllowUserToResizeRows = False
        Me.DOfferGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DOfferGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.OliveDrab
        DataGridViewCellStyle1.Font = New System.Drawing.Font(StringTable.om(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DOfferGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DOfferGrid.ColumnHeadersHeight = 20
        Me.DOfferGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DOfferGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FirstValueColumn, Me.SecondValueColumn, Me.ThirdValueColumn, Me.FourthValueColumn})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font(StringTable.om(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DOfferGrid.DefaultCellStyle = DataGridViewCellStyle2
        Me.DOfferGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DOfferGrid.EnableHeadersVisualStyles = False
        Me.DOfferGrid.GridColor = System.Drawing.Color.Black
        Me.DOfferGrid.Location = New System.Drawing.Point(0, 44)
        Me.DOfferGrid.MultiSelect = False
        Me.DOfferGrid.Name = StringTable.om(-339651116)
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font(StringTable.om(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DOfferGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DOfferGrid.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Blue
        Me.DOfferGrid.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DOfferGrid.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DOfferGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DOfferGrid.Size = New System.Drawing.Size(202, 131)
        Me.DOfferGrid.TabIndex = 5
        '
        'FirstValueColumn
        '
        Me.FirstValueColumn.DataPropertyName = StringTable.om(-339651292)
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.FirstValueColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.FirstValueColumn.HeaderText = StringTable.om(-339651278)
        Me.FirstValueColumn.Name = StringTable.om(-339734779)
        Me.FirstValueColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FirstValueColumn.ToolTipText = StringTable.om(-339651266)
        Me.FirstValueColumn.Width = 48
        '
        'SecondValueColumn
        '
        Me.SecondValueColumn.DataPropertyName = StringTable.om(-339651309)
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = StringTable.om(-339737272)
        Me.SecondValueColumn.DefaultCellStyle = DataGridViewCellStyle6
        Me.SecondValueColumn.HeaderText = StringTable.om(-339651298)
        Me.SecondValueColumn.Name = StringTable.om(-339734671)
        Me.SecondValueColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SecondValueColumn.ToolTipText = StringTable.om(-339691681)
        Me.SecondValueColumn.Width = 52
        '
        'ThirdValueColumn
        '
        Me.ThirdValueColumn.DataPropertyName = StringTable.om(-339651223)
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.NullValue = Nothing
        Me.ThirdValueColumn.DefaultCellStyle = DataGridViewCellStyle7
        Me.ThirdValueColumn.HeaderText = StringTable.om(-339651209)
        Me.ThirdValueColumn.Name = StringTable.om(-339735377)
        Me.ThirdValueColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ThirdValueColumn.ToolTipText = StringTable.om(-339651261)
        Me.ThirdValueColumn.Width = 48
        '
        'FourthValueColumn
        '
        Me.FourthValueColumn.DataPropertyName = StringTable.om(-339651241)
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = StringTable.om(-339737272)
        Me.FourthValueColumn.DefaultCellStyle = DataGridViewCellStyle8
        Me.FourthValueColumn.HeaderText = StringTable.om(-339649886)
        Me.FourthValueColumn.Name = StringTable.om(-339713930)
        Me.FourthValueColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FourthValueColumn.ToolTipText = StringTable.om(-339649875)
        Me.FourthValueColumn.Width = 52
        '
        'UpdateLabel
        '
        Me.UpdateLabel.BackColor = System.Drawing.Color.White
        Me.UpdateLabel.Font = New System.Drawing.Font(StringTable.om(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpdateLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.UpdateLabel.Location = New System.Drawing.Point(50, 25)
        Me.UpdateLabel.Name = StringTable.om(-339649860)
        Me.UpdateLabel.Size = New System.Drawing.Size(200, 13)
        Me.UpdateLabel.TabIndex = 215
        Me.UpdateLabel.Text = StringTable.om(-339649908)
        '
        'ScripComboBox
        '
        Me.ScripComboBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ScripComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ScripComboBox.BackColor = System.Drawing.Color.White
        Me.ScripComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ScripComboBox.DropDownWidth = 97
        Me.ScripComboBox.Font = New System.Drawing.Font(StringTable.om(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScripComboBox.ForeColor = System.Drawing.Color.Black
        Me.ScripComboBox.FormattingEnabled = True
        Me.ScripComboBox.Location = New System.Drawing.Point(1, 1)
        Me.ScripComboBox.Name = StringTable.om(-339737284)
        Me.ScripComboBox.Size = New System.Drawing.Size(87, 21)
        Me.ScripComboBox.TabIndex = 0
        '
        'DataWorker
        '
        Me.DataWorker.WorkerReportsProgress = True
        '
        'BWC
        '
        Me.BWC.WorkerReportsProgress = True
        '
        'AutoCheck
        '
        Me.AutoCheck.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AutoCheck.Location = New System.Drawing.Point(132, 3)
        Me.AutoCheck.Name = StringTable.om(-339694406)
        Me.AutoCheck.Size = New System.Drawing.Size(77, 17)
        Me.AutoCheck.TabIndex = 2
        Me.AutoCheck.Text = StringTable.om(-339649824)
        Me.AutoCheck.UseVisualStyleBackColor = True
        '
        'ShowButton
        '
        Me.ShowButton.Location = New System.Drawing.Point(88, 0)
        Me.ShowButton.Name = StringTable.om(-339712294)
        Me.ShowButton.Size = New System.Drawing.Size(42, 23)
        Me.ShowButton.TabIndex = 1
        Me.ShowButton.Text = StringTable.om(-339712476)
        Me.ShowButton.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ShowButton.UseVisualStyleBackColor = True
        '
        'DurationComboBox
        '
        Me.DurationComboBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.DurationComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.DurationComboBox.BackColor = System.Drawing.Color.White
        Me.DurationComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DurationComboBox.Font = New System.Drawing.Font(StringTable.om(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DurationComboBox.ForeColor = System.Drawing.Color.Black
        Me.DurationComboBox.FormattingEnabled = True
        Me.DurationComboBox.Items.AddRange(New Object() {StringTable.om(-339649808), StringTable.om(-339649796), StringTable.om(-339649848), StringTable.om(-339649836), StringTable.om(-339650016)})
        Me.DurationComboBox.Location = New System.Drawing.Point(201, 1)
        Me.DurationComboBox.Name = StringTable.om(-339650004)
        Me.DurationComboBox.Size = New System.Drawing.Size(50, 21)
        Me.DurationComboBox.TabIndex = 3
        '
        'ExchangeComboBox
        '
        Me.ExchangeComboBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ExchangeComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ExchangeComboBox.BackColor = System.Drawing.Color.White
        Me.ExchangeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ExchangeComboBox.Font = New System.Drawing.Font(StringTable.om(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExchangeComboBox.ForeColor = System.Drawing.Color.Black
        Me.ExchangeComboBox.FormattingEnabled = True
        Me.ExchangeComboBox.Items.AddRange(New Object() {StringTable.om(-339693565), StringTable.om(-339693464)})
        Me.ExchangeComboBox.Location = New System.Drawing.Point(1, 23)
        Me.ExchangeComboBox.Name = StringTable.om(-339674716)
        Me.ExchangeComboBox.Size = New System.Drawing.Size(51, 21)
        Me.ExchangeComboBox.TabIndex = 4
        '
        'TipLabel
        '
        Me.TipLabel.BackColor = System.Drawing.Color.Black
        Me.TipLabel.ForeColor = System.Drawing.Color.White
        Me.TipLabel.Location = New System.Drawing.Point(29, 40)
        Me.TipLabel.Name = StringTable.om(-339649985)
        Me.TipLabel.Size = New System.Drawing.Size(222, 83)
        Me.TipLabel.TabIndex = 216
        Me.TipLabel.Text = resources.GetString(StringTable.om(-339650038))
        Me.TipLabel.Visible = False
        '
        'LabelOne
        '
        Me.LabelOne.BackColor = System.Drawing.Color.White
        Me.LabelOne.Font = New System.Drawing.Font(StringTable.om(-339735501), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelOne.ForeColor = System.Drawing.Color.Black
        Me.LabelOne.Location = New System.Drawing.Point(204, 37)
        Me.LabelOne.Name = StringTable.om(-339736424)
        Me.LabelOne.Size = New System.Drawing.Size(46, 14)
        Me.LabelOne.TabIndex = 217
        Me.LabelOne.Text = StringTable.om(-339650024)
        '
        'OpenLabel
        '
        Me.OpenLabel.BackColor = System.Drawing.Color.White
        Me.OpenLabel.Font = New System.Drawing.Font(StringTable.om(-339738457), 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpenLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.OpenLabel.Location = New System.Drawing.Point(202, 50)
        Me.OpenLabel.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.OpenLabel.Name = StringTable.om(-339649947)
        Me.OpenLabel.Size = New System.Drawing.Size(52, 14)
        Me.OpenLabel.TabIndex = 218
        Me.OpenLabel.Text = StringTable.om(-339649936)
        Me.OpenLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelThree
        '
        Me.LabelThree.BackColor = System.Drawing.Color.White
        Me.LabelThree.Font = New System.Drawing.Font(StringTable.om(-339735501), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelThree.ForeColor = System.Drawing.Color.Black
        Me.LabelThree.Location = New System.Drawing.Point(204, 63)
        Me.LabelThree.Name = StringTable.om(-339737654)
        Me.LabelThree.Size = New System.Drawing.Size(49, 14)
        Me.LabelThree.TabIndex = 219
        Me.LabelThree.Text = StringTable.om(-339709504)
        '
        'HighLabel
        '
        Me.HighLabel.BackColor = System.Drawing.Color.White
        Me.HighLabel.Font = New System.Drawing.Font(StringTable.om(-339738457), 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HighLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HighLabel.Location = New System.Drawing.Point(202, 76)
        Me.HighLabel.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.HighLabel.Name = StringTable.om(-339649981)
        Me.HighLabel.Size = New System.Drawing.Size(52, 14)
        Me.HighLabel.TabIndex = 220
        Me.HighLabel.Text = StringTable.om(-339649971)
        Me.HighLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LtpLabel
        '
        Me.LtpLabel.BackColor = System.Drawing.Color.White
        Me.LtpLabel.Font = New System.Drawing.Font(StringTable.om(-339738457), 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LtpLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LtpLabel.Location = New System.Drawing.Point(202, 114)
        Me.LtpLabel.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.LtpLabel.Name = StringTable.om(-339649960)
        Me.LtpLabel.Size = New System.Drawing.Size(52, 14)
        Me.LtpLabel.TabIndex = 224
        Me.LtpLabel.Text = StringTable.om(-339649621)
        Me.LtpLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelSix
        '
        Me.LabelSix.BackColor = System.Drawing.Color.White
        Me.LabelSix.Font = New System.Drawing.Font(StringTable.om(-339735501), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSix.ForeColor = System.Drawing.Color.Black
        Me.LabelSix.Location = New System.Drawing.Point(204, 101)
        Me.LabelSix.Name = StringTable.om(-339736273)
        Me.LabelSix.Size = New System.Drawing.Size(47, 14)
        Me.LabelSix.TabIndex = 223
        Me.LabelSix.Text = StringTable.om(-339711554)
        '
        'lblLow
        '
        Me.lblLow.BackColor = System.Drawing.Color.White
        Me.lblLow.Font = New System.Drawing.Font(StringTable.om(-339738457), 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblLow.Location = New System.Drawing.Point(202, 89)
        Me.lblLow.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblLow.Name = StringTable.om(-339649610)
        Me.lblLow.Size = New System.Drawing.Size(52, 14)
        Me.lblLow.TabIndex = 221
        Me.lblLow.Text = StringTable.om(-339649663)
        Me.lblLow.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelNine
        '
        Me.LabelNine.BackColor = System.Drawing.Color.White
        Me.LabelNine.Font = New System.Drawing.Font(StringTable.om(-339735501), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNine.ForeColor = System.Drawing.Color.Black
        Me.LabelNine.Location = New System.Drawing.Point(204, 151)
        Me.LabelNine.Name = StringTable.om(-339736562)
        Me.LabelNine.Size = New System.Drawing.Size(56, 14)
        Me.LabelNine.TabIndex = 227
        Me.LabelNine.Text = StringTable.om(-339731631)
        '
        'TradeLabel
        '
        Me.TradeLabel.BackColor = System.Drawing.Color.White
        Me.TradeLabel.Font = New System.Drawing.Font(StringTable.om(-339738457), 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TradeLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TradeLabel.Location = New System.Drawing.Point(202, 139)
        Me.TradeLabel.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.TradeLabel.Name = StringTable.om(-339649652)
        Me.TradeLabel.Size = New System.Drawing.Size(52, 14)
        Me.TradeLabel.TabIndex = 226
        Me.TradeLabel.Text = StringTable.om(-339649635)
        Me.TradeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelEleven
        '
        Me.LabelEleven.BackColor = System.Drawing.Color.White
        Me.LabelEleven.Font = New System.Drawing.Font(StringTable.om(-339735501), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEleven.ForeColor = System.Drawing.Color.Black
        Me.LabelEleven.Location = New System.Drawing.Point(204, 126)
        Me.LabelEleven.Name = StringTable.om(-339734879)
        Me.LabelEleven.Size = New System.Drawing.Size(48, 14)
        Me.LabelEleven.TabIndex = 225
        Me.LabelEleven.Text = StringTable.om(-339732295)
        '
        'VolumeLabel
        '
        Me.VolumeLabel.BackColor = System.Drawing.Color.White
        Me.VolumeLabel.Font = New System.Drawing.Font(StringTable.om(-339738457), 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VolumeLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.VolumeLabel.Location = New System.Drawing.Point(203, 163)
        Me.VolumeLabel.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.VolumeLabel.Name = StringTable.om(-339649557)
        Me.VolumeLabel.Size = New System.Drawing.Size(52, 14)
        Me.VolumeLabel.TabIndex = 228
        Me.VolumeLabel.Text = StringTable.om(-339649546)
        Me.VolumeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'OfferMonitorPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.TipLabel)
        Me.Controls.Add(Me.DOfferGrid)
        Me.Controls.Add(Me.VolumeLabel)
        Me.Controls.Add(Me.LabelNine)
        Me.Controls.Add(Me.TradeLabel)
        Me.Controls.Add(Me.LabelEleven)
        Me.Controls.Add(Me.LtpLabel)
        Me.Controls.Add(Me.LabelSix)
        Me.Controls.Add(Me.lblLow)
        Me.Controls.Add(Me.HighLabel)
        Me.Controls.Add(Me.LabelThree)
        Me.Controls.Add(Me.OpenLabel)
        Me.Controls.Add(Me.LabelOne)
        Me.Controls.Add(Me.ExchangeComboBox)
        Me.Controls.Add(Me.DurationComboBox)
        Me.Controls.Add(Me.ShowButton)
        Me.Controls.Add(Me.AutoCheck)
        Me.Controls.Add(Me.ScripComboBox)
        Me.Controls.Add(Me.UpdateLabel)
        Me.MaximumSize = New System.Drawing.Size(253, 179)
        Me.MinimumSize = New System.Drawing.Size(253, 179)
        Me.Name = StringTable.om(-339649600)
        Me.Size = New System.Drawing.Size(251, 177)
        CType(Me.DOfferGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DOfferGrid As System.Windows.Forms.DataGridView
    Friend WithEvents UpdateLabel As System.Windows.Forms.Label
    Friend WithEvents ScripComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents DataWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWC As System.ComponentModel.BackgroundWorker
    Friend WithEvents AutoCheck As System.Windows.Forms.CheckBox
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents ShowButton As System.Windows.Forms.Button
    Friend WithEvents DurationComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ExchangeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TipLabel As System.Windows.Forms.Label
    Friend WithEvents LabelOne As System.Windows.Forms.Label
    Friend WithEvents OpenLabel As System.Windows.Forms.Label
    Friend WithEvents LabelThree As System.Windows.Forms.Label
    Friend WithEvents HighLabel As System.Windows.Forms.Label
    Friend WithEvents LtpLabel As System.Windows.Forms.Label
    Friend WithEvents LabelSix As System.Windows.Forms.Label
    Friend WithEvents lblLow As System.Windows.Forms.Label
    Friend WithEvents LabelNine As System.Windows.Forms.Label
    Friend WithEvents TradeLabel As System.Windows.Forms.Label
    Friend WithEvents LabelEleven As System.Windows.Forms.Label
    Friend WithEvents VolumeLabel As System.Windows.Forms.Label
    Friend WithEvents FirstValueColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SecondValueColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ThirdValueColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FourthValueColumn As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
