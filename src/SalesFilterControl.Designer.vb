<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SalesFilterControl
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
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.PmCombo = New System.Windows.Forms.ComboBox
        Me.MonthCombo = New System.Windows.Forms.ComboBox
        Me.Gain4Combo = New System.Windows.Forms.ComboBox
        Me.Comp4Combo = New System.Windows.Forms.ComboBox
        Me.Gain3Combo = New System.Windows.Forms.ComboBox
        Me.Comp3Combo = New System.Windows.Forms.ComboBox
        Me.Gain2Combo = New System.Windows.Forms.ComboBox
        Me.Comp2Combo = New System.Windows.Forms.ComboBox
        Me.Gain1Combo = New System.Windows.Forms.ComboBox
        Me.Comp1Combo = New System.Windows.Forms.ComboBox
        Me.PriceCombo = New System.Windows.Forms.ComboBox
        Me.Caption5Label = New System.Windows.Forms.Label
        Me.CategoryCombo = New System.Windows.Forms.ComboBox
        Me.Caption4Label = New System.Windows.Forms.Label
        Me.StatusLabel = New System.Windows.Forms.Label
        Me.Caption2Label = New System.Windows.Forms.Label
        Me.Caption1Label = New System.Windows.Forms.Label
        Me.Caption3Label = New System.Windows.Forms.Label
        Me.FindButton = New System.Windows.Forms.Button
        Me.ResultsGrid = New System.Windows.Forms.DataGridView
        Me.NameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Period1Column = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Period2Column = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Period3Column = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AverageColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Caption8Label = New System.Windows.Forms.Label
        Me.Caption6Label = New System.Windows.Forms.Label
        Me.Caption7Label = New System.Windows.Forms.Label
        Me.Caption9Label = New System.Windows.Forms.Label
        CType(Me.ResultsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PmCombo
        '
        Me.PmCombo.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PmCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PmCombo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PmCombo.FormattingEnabled = True
        Me.PmCombo.Items.AddRange(New Object() {"AM", "PM"})
        Me.PmCombo.Location = New System.Drawing.Point(375, 225)
        Me.PmCombo.Name = "cmbPM"
        Me.PmCombo.Size = New System.Drawing.Size(43, 21)
        Me.PmCombo.TabIndex = 9
        '
        'MonthCombo
        '
        Me.MonthCombo.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.MonthCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MonthCombo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MonthCombo.FormattingEnabled = True
        Me.MonthCombo.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.MonthCombo.Location = New System.Drawing.Point(196, 225)
        Me.MonthCombo.Name = "cmbMonth"
        Me.MonthCombo.Size = New System.Drawing.Size(92, 21)
        Me.MonthCombo.TabIndex = 8
        '
        'Gain4Combo
        '
        Me.Gain4Combo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Gain4Combo.BackColor = System.Drawing.Color.Honeydew
        Me.Gain4Combo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gain4Combo.FormattingEnabled = True
        Me.Gain4Combo.Items.AddRange(New Object() {"-70", "-60", "-50", "-40", "-30", "-20", "-10", "0", "+10", "+20", "+30"})
        Me.Gain4Combo.Location = New System.Drawing.Point(433, 188)
        Me.Gain4Combo.Name = "cmbGain4"
        Me.Gain4Combo.Size = New System.Drawing.Size(45, 21)
        Me.Gain4Combo.TabIndex = 7
        '
        'Comp4Combo
        '
        Me.Comp4Combo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Comp4Combo.BackColor = System.Drawing.Color.Honeydew
        Me.Comp4Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Comp4Combo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comp4Combo.FormattingEnabled = True
        Me.Comp4Combo.Items.AddRange(New Object() {"<>", "<", ">"})
        Me.Comp4Combo.Location = New System.Drawing.Point(390, 188)
        Me.Comp4Combo.Name = "cmbComp4"
        Me.Comp4Combo.Size = New System.Drawing.Size(42, 21)
        Me.Comp4Combo.TabIndex = 6
        '
        'Gain3Combo
        '
        Me.Gain3Combo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Gain3Combo.BackColor = System.Drawing.Color.LavenderBlush
        Me.Gain3Combo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gain3Combo.FormattingEnabled = True
        Me.Gain3Combo.Items.AddRange(New Object() {"-70", "-60", "-50", "-40", "-30", "-20", "-10", "0", "+10", "+20", "+30"})
        Me.Gain3Combo.Location = New System.Drawing.Point(333, 188)
        Me.Gain3Combo.Name = "cmbGain3"
        Me.Gain3Combo.Size = New System.Drawing.Size(45, 21)
        Me.Gain3Combo.TabIndex = 5
        '
        'Comp3Combo
        '
        Me.Comp3Combo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Comp3Combo.BackColor = System.Drawing.Color.LavenderBlush
        Me.Comp3Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Comp3Combo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comp3Combo.FormattingEnabled = True
        Me.Comp3Combo.Items.AddRange(New Object() {"<>", "<", ">"})
        Me.Comp3Combo.Location = New System.Drawing.Point(290, 188)
        Me.Comp3Combo.Name = "cmbComp3"
        Me.Comp3Combo.Size = New System.Drawing.Size(42, 21)
        Me.Comp3Combo.TabIndex = 4
        '
        'Gain2Combo
        '
        Me.Gain2Combo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Gain2Combo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Gain2Combo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gain2Combo.FormattingEnabled = True
        Me.Gain2Combo.Items.AddRange(New Object() {"-70", "-60", "-50", "-40", "-30", "-20", "-10", "0", "+10", "+20", "+30"})
        Me.Gain2Combo.Location = New System.Drawing.Point(231, 188)
        Me.Gain2Combo.Name = "cmbGain2"
        Me.Gain2Combo.Size = New System.Drawing.Size(45, 21)
        Me.Gain2Combo.TabIndex = 3
        '
        'Comp2Combo
        '
        Me.Comp2Combo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Comp2Combo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Comp2Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Comp2Combo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comp2Combo.FormattingEnabled = True
        Me.Comp2Combo.Items.AddRange(New Object() {"<>", "<", ">"})
        Me.Comp2Combo.Location = New System.Drawing.Point(188, 188)
        Me.Comp2Combo.Name = "cmbComp2"
        Me.Comp2Combo.Size = New System.Drawing.Size(42, 21)
        Me.Comp2Combo.TabIndex = 2
        '
        'Gain1Combo
        '
        Me.Gain1Combo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Gain1Combo.BackColor = System.Drawing.Color.Cornsilk
        Me.Gain1Combo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gain1Combo.FormattingEnabled = True
        Me.Gain1Combo.Items.AddRange(New Object() {"-70", "-60", "-50", "-40", "-30", "-20", "-10", "0", "+10", "+20", "+30"})
        Me.Gain1Combo.Location = New System.Drawing.Point(130, 188)
        Me.Gain1Combo.Name = "cmbGain1"
        Me.Gain1Combo.Size = New System.Drawing.Size(45, 21)
        Me.Gain1Combo.TabIndex = 1
        '
        'Comp1Combo
        '
        Me.Comp1Combo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Comp1Combo.BackColor = System.Drawing.Color.Cornsilk
        Me.Comp1Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Comp1Combo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comp1Combo.FormattingEnabled = True
        Me.Comp1Combo.Items.AddRange(New Object() {"<>", "<", ">"})
        Me.Comp1Combo.Location = New System.Drawing.Point(87, 188)
        Me.Comp1Combo.Name = "cmbComp1"
        Me.Comp1Combo.Size = New System.Drawing.Size(42, 21)
        Me.Comp1Combo.TabIndex = 0
        '
        'PriceCombo
        '
        Me.PriceCombo.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PriceCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PriceCombo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PriceCombo.FormattingEnabled = True
        Me.PriceCombo.Items.AddRange(New Object() {"<>", "Location", "Size", "Event Type", "Actors", "Director", "Background", "Format Ratio"})
        Me.PriceCombo.Location = New System.Drawing.Point(151, 254)
        Me.PriceCombo.Name = "cmbPrice"
        Me.PriceCombo.Size = New System.Drawing.Size(83, 21)
        Me.PriceCombo.TabIndex = 10
        '
        'Caption5Label
        '
        Me.Caption5Label.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Caption5Label.AutoSize = True
        Me.Caption5Label.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Caption5Label.ForeColor = System.Drawing.Color.Black
        Me.Caption5Label.Location = New System.Drawing.Point(115, 257)
        Me.Caption5Label.Name = "Label5"
        Me.Caption5Label.Size = New System.Drawing.Size(36, 13)
        Me.Caption5Label.TabIndex = 183
        Me.Caption5Label.Text = "Price"
        '
        'CategoryCombo
        '
        Me.CategoryCombo.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.CategoryCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CategoryCombo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryCombo.FormattingEnabled = True
        Me.CategoryCombo.Items.AddRange(New Object() {"<>", "<", ">", ">=", "<=", "="})
        Me.CategoryCombo.Location = New System.Drawing.Point(271, 254)
        Me.CategoryCombo.Name = "cmbCat"
        Me.CategoryCombo.Size = New System.Drawing.Size(51, 21)
        Me.CategoryCombo.TabIndex = 11
        '
        'Caption4Label
        '
        Me.Caption4Label.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Caption4Label.AutoSize = True
        Me.Caption4Label.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Caption4Label.ForeColor = System.Drawing.Color.Black
        Me.Caption4Label.Location = New System.Drawing.Point(246, 257)
        Me.Caption4Label.Name = "Label4"
        Me.Caption4Label.Size = New System.Drawing.Size(26, 13)
        Me.Caption4Label.TabIndex = 180
        Me.Caption4Label.Text = "The"
        '
        'StatusLabel
        '
        Me.StatusLabel.BackColor = System.Drawing.SystemColors.ControlText
        Me.StatusLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusLabel.ForeColor = System.Drawing.Color.White
        Me.StatusLabel.Location = New System.Drawing.Point(0, 280)
        Me.StatusLabel.Name = "lblstat"
        Me.StatusLabel.Size = New System.Drawing.Size(517, 17)
        Me.StatusLabel.TabIndex = 179
        '
        'Caption2Label
        '
        Me.Caption2Label.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Caption2Label.AutoSize = True
        Me.Caption2Label.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Caption2Label.ForeColor = System.Drawing.Color.Blue
        Me.Caption2Label.Location = New System.Drawing.Point(421, 229)
        Me.Caption2Label.Name = "Label2"
        Me.Caption2Label.Size = New System.Drawing.Size(55, 13)
        Me.Caption2Label.TabIndex = 178
        Me.Caption2Label.Text = "o'clock."
        '
        'Caption1Label
        '
        Me.Caption1Label.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Caption1Label.AutoSize = True
        Me.Caption1Label.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Caption1Label.ForeColor = System.Drawing.Color.Blue
        Me.Caption1Label.Location = New System.Drawing.Point(291, 229)
        Me.Caption1Label.Name = "Label1"
        Me.Caption1Label.Size = New System.Drawing.Size(83, 13)
        Me.Caption1Label.TabIndex = 177
        Me.Caption1Label.Text = "At this time or after"
        '
        'Caption3Label
        '
        Me.Caption3Label.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Caption3Label.AutoSize = True
        Me.Caption3Label.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Caption3Label.ForeColor = System.Drawing.Color.Blue
        Me.Caption3Label.Location = New System.Drawing.Point(41, 229)
        Me.Caption3Label.Name = "Label3"
        Me.Caption3Label.Size = New System.Drawing.Size(156, 13)
        Me.Caption3Label.TabIndex = 176
        Me.Caption3Label.Text = "Find a sales record dated in"
        '
        'FindButton
        '
        Me.FindButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.FindButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FindButton.Image = CType(ImageResources.find, System.Drawing.Image)
        Me.FindButton.Location = New System.Drawing.Point(335, 253)
        Me.FindButton.Name = "btnFind"
        Me.FindButton.Size = New System.Drawing.Size(67, 24)
        Me.FindButton.TabIndex = 12
        Me.FindButton.Text = "Find    "
        Me.FindButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FindButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.FindButton.UseVisualStyleBackColor = True
        '
        'ResultsGrid
        '
        Me.ResultsGrid.AllowUserToAddRows = False
        Me.ResultsGrid.AllowUserToDeleteRows = False
        Me.ResultsGrid.AllowUserToOrderColumns = True
        Me.ResultsGrid.AllowUserToResizeColumns = False
        Me.ResultsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.White
        Me.ResultsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle23
        Me.ResultsGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResultsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.IndianRed
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ResultsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.ResultsGrid.ColumnHeadersHeight = 22
        Me.ResultsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.ResultsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NameColumn, Me.Period1Column, Me.Period2Column, Me.Period3Column, Me.AverageColumn})
        Me.ResultsGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.ResultsGrid.EnableHeadersVisualStyles = False
        Me.ResultsGrid.GridColor = System.Drawing.Color.Black
        Me.ResultsGrid.Location = New System.Drawing.Point(3, 3)
        Me.ResultsGrid.MultiSelect = False
        Me.ResultsGrid.Name = "DGA"
        Me.ResultsGrid.RowHeadersVisible = False
        Me.ResultsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ResultsGrid.ShowCellToolTips = False
        Me.ResultsGrid.Size = New System.Drawing.Size(511, 183)
        Me.ResultsGrid.TabIndex = 13
        '
        'NameColumn
        '
        Me.NameColumn.DataPropertyName = "Name"
        Me.NameColumn.Frozen = True
        Me.NameColumn.HeaderText = "Description"
        Me.NameColumn.Name = "Name"
        Me.NameColumn.Width = 85
        '
        'Period1Column
        '
        Me.Period1Column.DataPropertyName = "FP1"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Format = "#,##0"
        DataGridViewCellStyle25.NullValue = Nothing
        Me.Period1Column.DefaultCellStyle = DataGridViewCellStyle25
        Me.Period1Column.HeaderText = "Amount of FP 1"
        Me.Period1Column.Name = "clFP1"
        '
        'Period2Column
        '
        Me.Period2Column.DataPropertyName = "FP2"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Format = "#,##0"
        Me.Period2Column.DefaultCellStyle = DataGridViewCellStyle26
        Me.Period2Column.HeaderText = "Amount of FP 2"
        Me.Period2Column.Name = "clFP2"
        '
        'Period3Column
        '
        Me.Period3Column.DataPropertyName = "FP3"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = "#,##0"
        Me.Period3Column.DefaultCellStyle = DataGridViewCellStyle27
        Me.Period3Column.HeaderText = "Amount of FP 3"
        Me.Period3Column.Name = "clFP3"
        '
        'AverageColumn
        '
        Me.AverageColumn.DataPropertyName = "Score"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Format = "#,##0"
        Me.AverageColumn.DefaultCellStyle = DataGridViewCellStyle28
        Me.AverageColumn.HeaderText = "Amount of FP 4"
        Me.AverageColumn.Name = "clFP4"
        '
        'Caption8Label
        '
        Me.Caption8Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Caption8Label.AutoSize = True
        Me.Caption8Label.BackColor = System.Drawing.Color.LavenderBlush
        Me.Caption8Label.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Caption8Label.ForeColor = System.Drawing.Color.Blue
        Me.Caption8Label.Location = New System.Drawing.Point(374, 191)
        Me.Caption8Label.Name = "Label8"
        Me.Caption8Label.Size = New System.Drawing.Size(16, 13)
        Me.Caption8Label.TabIndex = 186
        Me.Caption8Label.Text = "kg."
        '
        'Caption6Label
        '
        Me.Caption6Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Caption6Label.AutoSize = True
        Me.Caption6Label.BackColor = System.Drawing.Color.Cornsilk
        Me.Caption6Label.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Caption6Label.ForeColor = System.Drawing.Color.Blue
        Me.Caption6Label.Location = New System.Drawing.Point(171, 192)
        Me.Caption6Label.Name = "Label6"
        Me.Caption6Label.Size = New System.Drawing.Size(16, 13)
        Me.Caption6Label.TabIndex = 184
        Me.Caption6Label.Text = "kg."
        '
        'Caption7Label
        '
        Me.Caption7Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Caption7Label.AutoSize = True
        Me.Caption7Label.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Caption7Label.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Caption7Label.ForeColor = System.Drawing.Color.Blue
        Me.Caption7Label.Location = New System.Drawing.Point(272, 192)
        Me.Caption7Label.Name = "Label7"
        Me.Caption7Label.Size = New System.Drawing.Size(16, 13)
        Me.Caption7Label.TabIndex = 185
        Me.Caption7Label.Text = "kg."
        '
        'Caption9Label
        '
        Me.Caption9Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Caption9Label.AutoSize = True
        Me.Caption9Label.BackColor = System.Drawing.Color.Honeydew
        Me.Caption9Label.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Caption9Label.ForeColor = System.Drawing.Color.Blue
        Me.Caption9Label.Location = New System.Drawing.Point(480, 192)
        Me.Caption9Label.Name = "Label9"
        Me.Caption9Label.Size = New System.Drawing.Size(16, 13)
        Me.Caption9Label.TabIndex = 187
        Me.Caption9Label.Text = "kg."
        '
        'SalesFilterControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PmCombo)
        Me.Controls.Add(Me.MonthCombo)
        Me.Controls.Add(Me.Gain4Combo)
        Me.Controls.Add(Me.Comp4Combo)
        Me.Controls.Add(Me.Gain3Combo)
        Me.Controls.Add(Me.Comp3Combo)
        Me.Controls.Add(Me.Gain2Combo)
        Me.Controls.Add(Me.Comp2Combo)
        Me.Controls.Add(Me.Gain1Combo)
        Me.Controls.Add(Me.Comp1Combo)
        Me.Controls.Add(Me.PriceCombo)
        Me.Controls.Add(Me.Caption5Label)
        Me.Controls.Add(Me.CategoryCombo)
        Me.Controls.Add(Me.Caption4Label)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.Caption2Label)
        Me.Controls.Add(Me.Caption1Label)
        Me.Controls.Add(Me.Caption3Label)
        Me.Controls.Add(Me.FindButton)
        Me.Controls.Add(Me.ResultsGrid)
        Me.Controls.Add(Me.Caption8Label)
        Me.Controls.Add(Me.Caption6Label)
        Me.Controls.Add(Me.Caption7Label)
        Me.Controls.Add(Me.Caption9Label)
        Me.Name = "SalesFilterControl"
        Me.Size = New System.Drawing.Size(517, 297)
        CType(Me.ResultsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PmCombo As System.Windows.Forms.ComboBox
    Friend WithEvents MonthCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Gain4Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Comp4Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Gain3Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Comp3Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Gain2Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Comp2Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Gain1Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Comp1Combo As System.Windows.Forms.ComboBox
    Friend WithEvents PriceCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Caption5Label As System.Windows.Forms.Label
    Friend WithEvents CategoryCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Caption4Label As System.Windows.Forms.Label
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents Caption2Label As System.Windows.Forms.Label
    Friend WithEvents Caption1Label As System.Windows.Forms.Label
    Friend WithEvents Caption3Label As System.Windows.Forms.Label
    Friend WithEvents FindButton As System.Windows.Forms.Button
    Friend WithEvents ResultsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents NameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Period1Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Period2Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Period3Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AverageColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Caption8Label As System.Windows.Forms.Label
    Friend WithEvents Caption6Label As System.Windows.Forms.Label
    Friend WithEvents Caption7Label As System.Windows.Forms.Label
    Friend WithEvents Caption9Label As System.Windows.Forms.Label

End Class
