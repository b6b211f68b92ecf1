<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProductSearchControl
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle
        Me.SearchButton = New System.Windows.Forms.Button
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.FindPanel = New System.Windows.Forms.Panel
        Me.FindButton = New System.Windows.Forms.Button
        Me.FilterCombo2 = New System.Windows.Forms.ComboBox
        Me.FilterCombo1 = New System.Windows.Forms.ComboBox
        Me.Filter1Label = New System.Windows.Forms.Label
        Me.CategoryCombo1 = New System.Windows.Forms.ComboBox
        Me.CategoryCombo3 = New System.Windows.Forms.ComboBox
        Me.Filter3Label = New System.Windows.Forms.Label
        Me.FilterCombo3 = New System.Windows.Forms.ComboBox
        Me.CategoryCombo2 = New System.Windows.Forms.ComboBox
        Me.Category3Label = New System.Windows.Forms.Label
        Me.StatusLabel = New System.Windows.Forms.Label
        Me.ResultsGrid = New System.Windows.Forms.DataGridView
        Me.NameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LowPriceColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HighPriceColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MetricDColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MetricFColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MetricGColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MetricIColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MetricPColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Header1Label = New System.Windows.Forms.Label
        Me.Header3Label = New System.Windows.Forms.Label
        Me.FindPanel.SuspendLayout()
        CType(Me.ResultsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SearchButton
        '
        Me.SearchButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SearchButton.BackColor = System.Drawing.Color.DarkSlateBlue
        Me.SearchButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.SearchButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchButton.ForeColor = System.Drawing.Color.White
        Me.SearchButton.Location = New System.Drawing.Point(-1, 232)
        Me.SearchButton.Margin = New System.Windows.Forms.Padding(1)
        Me.SearchButton.Name = "SearchButton"
        Me.SearchButton.Size = New System.Drawing.Size(75, 22)
        Me.SearchButton.TabIndex = 0
        Me.SearchButton.Text = "Search"
        Me.SearchButton.UseVisualStyleBackColor = False
        '
        'ToolTip
        '
        Me.ToolTip.AutoPopDelay = 6000
        Me.ToolTip.InitialDelay = 500
        Me.ToolTip.IsBalloon = True
        Me.ToolTip.ReshowDelay = 100
        Me.ToolTip.ShowAlways = True
        '
        'FindPanel
        '
        Me.FindPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FindPanel.BackColor = System.Drawing.Color.PapayaWhip
        Me.FindPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FindPanel.Controls.Add(Me.Header3Label)
        Me.FindPanel.Controls.Add(Me.Header1Label)
        Me.FindPanel.Controls.Add(Me.FindButton)
        Me.FindPanel.Controls.Add(Me.FilterCombo2)
        Me.FindPanel.Controls.Add(Me.FilterCombo1)
        Me.FindPanel.Controls.Add(Me.Filter1Label)
        Me.FindPanel.Controls.Add(Me.CategoryCombo1)
        Me.FindPanel.Controls.Add(Me.CategoryCombo3)
        Me.FindPanel.Controls.Add(Me.Filter3Label)
        Me.FindPanel.Controls.Add(Me.FilterCombo3)
        Me.FindPanel.Controls.Add(Me.CategoryCombo2)
        Me.FindPanel.Controls.Add(Me.Category3Label)
        Me.FindPanel.Location = New System.Drawing.Point(0, 0)
        Me.FindPanel.Name = "FindPanel"
        Me.FindPanel.Size = New System.Drawing.Size(246, 232)
        Me.FindPanel.TabIndex = 186
        '
        'FindButton
        '
        Me.FindButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.FindButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FindButton.Image = CType(ImageResources.FindHS, System.Drawing.Image)
        Me.FindButton.Location = New System.Drawing.Point(101, 152)
        Me.FindButton.Name = "FindButton"
        Me.FindButton.Size = New System.Drawing.Size(72, 24)
        Me.FindButton.TabIndex = 181
        Me.FindButton.Text = "Match"
        Me.FindButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.FindButton.UseVisualStyleBackColor = True
        '
        'FilterCombo2
        '
        Me.FilterCombo2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.FilterCombo2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.FilterCombo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FilterCombo2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterCombo2.FormattingEnabled = True
        Me.FilterCombo2.Items.AddRange(New Object() {"Check Number", "Invoice Number", "Reference Number", "Convenience Fee", "Convenience Fee Split", "Advertising-Not Refunded", "Direct Deposit-Not Refunded", "Service Fee"})
        Me.FilterCombo2.Location = New System.Drawing.Point(68, 81)
        Me.FilterCombo2.Name = "FilterCombo2"
        Me.FilterCombo2.Size = New System.Drawing.Size(85, 21)
        Me.FilterCombo2.TabIndex = 174
        '
        'FilterCombo1
        '
        Me.FilterCombo1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.FilterCombo1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.FilterCombo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FilterCombo1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterCombo1.FormattingEnabled = True
        Me.FilterCombo1.Items.AddRange(New Object() {"Check Number", "Invoice Number", "Reference Number", "Convenience Fee", "Convenience Fee Split", "Advertising-Not Refunded", "Direct Deposit-Not Refunded", "Service Fee"})
        Me.FilterCombo1.Location = New System.Drawing.Point(68, 54)
        Me.FilterCombo1.Name = "FilterCombo1"
        Me.FilterCombo1.Size = New System.Drawing.Size(85, 21)
        Me.FilterCombo1.TabIndex = 172
        '
        'Filter1Label
        '
        Me.Filter1Label.AutoSize = True
        Me.Filter1Label.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Filter1Label.ForeColor = System.Drawing.Color.Black
        Me.Filter1Label.Location = New System.Drawing.Point(20, 58)
        Me.Filter1Label.Name = "Filter1Label"
        Me.Filter1Label.Size = New System.Drawing.Size(46, 13)
        Me.Filter1Label.TabIndex = 178
        Me.Filter1Label.Text = "Field #1"
        '
        'CategoryCombo1
        '
        Me.CategoryCombo1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CategoryCombo1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CategoryCombo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CategoryCombo1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryCombo1.FormattingEnabled = True
        Me.CategoryCombo1.Items.AddRange(New Object() {">", "<"})
        Me.CategoryCombo1.Location = New System.Drawing.Point(153, 54)
        Me.CategoryCombo1.Name = "CategoryCombo1"
        Me.CategoryCombo1.Size = New System.Drawing.Size(60, 21)
        Me.CategoryCombo1.TabIndex = 173
        '
        'CategoryCombo3
        '
        Me.CategoryCombo3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CategoryCombo3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CategoryCombo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CategoryCombo3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryCombo3.FormattingEnabled = True
        Me.CategoryCombo3.Items.AddRange(New Object() {">", "<"})
        Me.CategoryCombo3.Location = New System.Drawing.Point(153, 108)
        Me.CategoryCombo3.Name = "CategoryCombo3"
        Me.CategoryCombo3.Size = New System.Drawing.Size(60, 21)
        Me.CategoryCombo3.TabIndex = 177
        '
        'Filter3Label
        '
        Me.Filter3Label.AutoSize = True
        Me.Filter3Label.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Filter3Label.ForeColor = System.Drawing.Color.Black
        Me.Filter3Label.Location = New System.Drawing.Point(20, 85)
        Me.Filter3Label.Name = "Filter3Label"
        Me.Filter3Label.Size = New System.Drawing.Size(46, 13)
        Me.Filter3Label.TabIndex = 179
        Me.Filter3Label.Text = "Field #2"
        '
        'FilterCombo3
        '
        Me.FilterCombo3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.FilterCombo3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.FilterCombo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FilterCombo3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterCombo3.FormattingEnabled = True
        Me.FilterCombo3.Items.AddRange(New Object() {"Check Number", "Invoice Number", "Reference Number", "Convenience Fee", "Convenience Fee Split", "Advertising-Not Refunded", "Direct Deposit-Not Refunded", "Service Fee"})
        Me.FilterCombo3.Location = New System.Drawing.Point(68, 108)
        Me.FilterCombo3.Name = "FilterCombo3"
        Me.FilterCombo3.Size = New System.Drawing.Size(85, 21)
        Me.FilterCombo3.TabIndex = 176
        '
        'CategoryCombo2
        '
        Me.CategoryCombo2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CategoryCombo2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CategoryCombo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CategoryCombo2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryCombo2.FormattingEnabled = True
        Me.CategoryCombo2.Items.AddRange(New Object() {">", "<"})
        Me.CategoryCombo2.Location = New System.Drawing.Point(153, 81)
        Me.CategoryCombo2.Name = "CategoryCombo2"
        Me.CategoryCombo2.Size = New System.Drawing.Size(60, 21)
        Me.CategoryCombo2.TabIndex = 175
        '
        'Category3Label
        '
        Me.Category3Label.AutoSize = True
        Me.Category3Label.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Category3Label.ForeColor = System.Drawing.Color.Black
        Me.Category3Label.Location = New System.Drawing.Point(20, 112)
        Me.Category3Label.Name = "Category3Label"
        Me.Category3Label.Size = New System.Drawing.Size(46, 13)
        Me.Category3Label.TabIndex = 180
        Me.Category3Label.Text = "Field #3"
        '
        'StatusLabel
        '
        Me.StatusLabel.BackColor = System.Drawing.Color.PapayaWhip
        Me.StatusLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.Maroon
        Me.StatusLabel.Location = New System.Drawing.Point(0, 233)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(434, 21)
        Me.StatusLabel.TabIndex = 1
        Me.StatusLabel.Text = "Count:"
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ResultsGrid
        '
        Me.ResultsGrid.AllowUserToAddRows = False
        Me.ResultsGrid.AllowUserToDeleteRows = False
        Me.ResultsGrid.AllowUserToOrderColumns = True
        Me.ResultsGrid.AllowUserToResizeColumns = False
        Me.ResultsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        Me.ResultsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.ResultsGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResultsGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.ResultsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.IndianRed
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ResultsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.ResultsGrid.ColumnHeadersHeight = 22
        Me.ResultsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.ResultsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NameColumn, Me.DateColumn, Me.LowPriceColumn, Me.HighPriceColumn, Me.MetricDColumn, Me.MetricFColumn, Me.MetricGColumn, Me.MetricIColumn, Me.MetricPColumn})
        Me.ResultsGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.ResultsGrid.EnableHeadersVisualStyles = False
        Me.ResultsGrid.GridColor = System.Drawing.Color.Black
        Me.ResultsGrid.Location = New System.Drawing.Point(-74, 4)
        Me.ResultsGrid.MultiSelect = False
        Me.ResultsGrid.Name = "ResultsGrid"
        Me.ResultsGrid.RowHeadersVisible = False
        Me.ResultsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ResultsGrid.ShowCellToolTips = False
        Me.ResultsGrid.Size = New System.Drawing.Size(505, 223)
        Me.ResultsGrid.TabIndex = 184
        '
        'NameColumn
        '
        Me.NameColumn.DataPropertyName = "CNam"
        Me.NameColumn.Frozen = True
        Me.NameColumn.HeaderText = "CNam"
        Me.NameColumn.Name = "NameColumn"
        Me.NameColumn.Width = 60
        '
        'DateColumn
        '
        Me.DateColumn.DataPropertyName = "DLTP"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N0"
        Me.DateColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.DateColumn.HeaderText = "DLTP"
        Me.DateColumn.Name = "DateColumn"
        Me.DateColumn.Width = 59
        '
        'LowPriceColumn
        '
        Me.LowPriceColumn.DataPropertyName = "LPE"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.LowPriceColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.LowPriceColumn.HeaderText = "LPE"
        Me.LowPriceColumn.Name = "LowPriceColumn"
        Me.LowPriceColumn.Width = 51
        '
        'HighPriceColumn
        '
        Me.HighPriceColumn.DataPropertyName = "YPE"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        Me.HighPriceColumn.DefaultCellStyle = DataGridViewCellStyle6
        Me.HighPriceColumn.HeaderText = "YPE"
        Me.HighPriceColumn.Name = "HighPriceColumn"
        Me.HighPriceColumn.Width = 52
        '
        'MetricDColumn
        '
        Me.MetricDColumn.DataPropertyName = "F2011"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        Me.MetricDColumn.DefaultCellStyle = DataGridViewCellStyle7
        Me.MetricDColumn.HeaderText = "F11"
        Me.MetricDColumn.Name = "MetricDColumn"
        Me.MetricDColumn.Width = 47
        '
        'MetricFColumn
        '
        Me.MetricFColumn.DataPropertyName = "F2012"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        Me.MetricFColumn.DefaultCellStyle = DataGridViewCellStyle8
        Me.MetricFColumn.HeaderText = "F12"
        Me.MetricFColumn.Name = "MetricFColumn"
        Me.MetricFColumn.Width = 45
        '
        'MetricGColumn
        '
        Me.MetricGColumn.DataPropertyName = "F2013"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        Me.MetricGColumn.DefaultCellStyle = DataGridViewCellStyle9
        Me.MetricGColumn.HeaderText = "F13"
        Me.MetricGColumn.Name = "MetricGColumn"
        Me.MetricGColumn.Width = 47
        '
        'MetricIColumn
        '
        Me.MetricIColumn.DataPropertyName = "F2014"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        Me.MetricIColumn.DefaultCellStyle = DataGridViewCellStyle10
        Me.MetricIColumn.HeaderText = "F14"
        Me.MetricIColumn.Name = "MetricIColumn"
        Me.MetricIColumn.Width = 42
        '
        'MetricPColumn
        '
        Me.MetricPColumn.DataPropertyName = "F15"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.MetricPColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.MetricPColumn.HeaderText = "CUSID"
        Me.MetricPColumn.Name = "MetricPColumn"
        Me.MetricPColumn.Width = 46
        '
        'Header1Label
        '
        Me.Header1Label.AutoSize = True
        Me.Header1Label.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header1Label.ForeColor = System.Drawing.Color.Black
        Me.Header1Label.Location = New System.Drawing.Point(80, 38)
        Me.Header1Label.Name = "Header1Label"
        Me.Header1Label.Size = New System.Drawing.Size(47, 13)
        Me.Header1Label.TabIndex = 182
        Me.Header1Label.Text = "Search"
        '
        'Header3Label
        '
        Me.Header3Label.AutoSize = True
        Me.Header3Label.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header3Label.ForeColor = System.Drawing.Color.Black
        Me.Header3Label.Location = New System.Drawing.Point(152, 38)
        Me.Header3Label.Name = "Header3Label"
        Me.Header3Label.Size = New System.Drawing.Size(58, 13)
        Me.Header3Label.TabIndex = 183
        Me.Header3Label.Text = "Condition"
        '
        'ProductSearchControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SearchButton)
        Me.Controls.Add(Me.FindPanel)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.ResultsGrid)
        Me.Name = "ProductSearchControl"
        Me.Size = New System.Drawing.Size(434, 254)
        Me.FindPanel.ResumeLayout(False)
        Me.FindPanel.PerformLayout()
        CType(Me.ResultsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents SearchButton As System.Windows.Forms.Button
    Friend WithEvents FindPanel As System.Windows.Forms.Panel
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents ResultsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents FindButton As System.Windows.Forms.Button
    Friend WithEvents FilterCombo2 As System.Windows.Forms.ComboBox
    Friend WithEvents FilterCombo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Filter1Label As System.Windows.Forms.Label
    Friend WithEvents CategoryCombo1 As System.Windows.Forms.ComboBox
    Friend WithEvents CategoryCombo3 As System.Windows.Forms.ComboBox
    Friend WithEvents Filter3Label As System.Windows.Forms.Label
    Friend WithEvents FilterCombo3 As System.Windows.Forms.ComboBox
    Friend WithEvents CategoryCombo2 As System.Windows.Forms.ComboBox
    Friend WithEvents Category3Label As System.Windows.Forms.Label
    Friend WithEvents NameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LowPriceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HighPriceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MetricDColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MetricFColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MetricGColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MetricIColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MetricPColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Header3Label As System.Windows.Forms.Label
    Friend WithEvents Header1Label As System.Windows.Forms.Label

End Class
