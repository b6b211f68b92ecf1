<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrder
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
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrder))
        Me.OrderDatePicker = New System.Windows.Forms.DateTimePicker
        Me.BsLabel = New System.Windows.Forms.Label
        Me.BsComboBox = New System.Windows.Forms.ComboBox
        Me.cmbScrip2 = New System.Windows.Forms.ComboBox
        Me.OrderPriceTextBox = New System.Windows.Forms.TextBox
        Me.OrderGrid = New System.Windows.Forms.DataGridView
        Me.CustomerNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BsColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PriceColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QuantityColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StatusColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QuantityTextBox = New System.Windows.Forms.TextBox
        Me.CancelButton = New System.Windows.Forms.Button
        Me.SubmitButton = New System.Windows.Forms.Button
        Me.FirstLabel = New System.Windows.Forms.Label
        Me.SecondLabel = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.FourthLabel = New System.Windows.Forms.Label
        Me.ExitButton = New System.Windows.Forms.Button
        Me.OrderTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.OrderGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OrderDatePicker
        '
        Me.OrderDatePicker.CustomFormat = "dd/MM/yyyy"
        Me.OrderDatePicker.Location = New System.Drawing.Point(106, 12)
        Me.OrderDatePicker.Name = "dtpOrder"
        Me.OrderDatePicker.Size = New System.Drawing.Size(199, 20)
        Me.OrderDatePicker.TabIndex = 198
        '
        'BsLabel
        '
        Me.BsLabel.AutoSize = True
        Me.BsLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BsLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BsLabel.Location = New System.Drawing.Point(24, 14)
        Me.BsLabel.Name = "Label6"
        Me.BsLabel.Size = New System.Drawing.Size(88, 16)
        Me.BsLabel.TabIndex = 197
        Me.BsLabel.Text = "Order Date :"
        '
        'BsComboBox
        '
        Me.BsComboBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.BsComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.BsComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BsComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BsComboBox.FormattingEnabled = True
        Me.BsComboBox.Items.AddRange(New Object() {"BUY", "SELL"})
        Me.BsComboBox.Location = New System.Drawing.Point(116, 63)
        Me.BsComboBox.Name = "cmbBS"
        Me.BsComboBox.Size = New System.Drawing.Size(80, 21)
        Me.BsComboBox.TabIndex = 191
        '
        'cmbScrip2
        '
        Me.cmbScrip2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbScrip2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbScrip2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbScrip2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbScrip2.FormattingEnabled = True
        Me.cmbScrip2.Location = New System.Drawing.Point(24, 63)
        Me.cmbScrip2.Name = "cmbScrip2"
        Me.cmbScrip2.Size = New System.Drawing.Size(91, 21)
        Me.cmbScrip2.TabIndex = 190
        '
        'OrderPriceTextBox
        '
        Me.OrderPriceTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrderPriceTextBox.Location = New System.Drawing.Point(277, 63)
        Me.OrderPriceTextBox.MaxLength = 10
        Me.OrderPriceTextBox.Name = "txtOPrice"
        Me.OrderPriceTextBox.Size = New System.Drawing.Size(79, 22)
        Me.OrderPriceTextBox.TabIndex = 193
        Me.OrderPriceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OrderGrid
        '
        Me.OrderGrid.AllowUserToAddRows = False
        Me.OrderGrid.AllowUserToDeleteRows = False
        Me.OrderGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.White
        Me.OrderGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle22
        Me.OrderGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.OrderGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.SlateGray
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.OrderGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.OrderGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.OrderGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CustomerNameColumn, Me.BsColumn, Me.PriceColumn, Me.QuantityColumn, Me.StatusColumn})
        DataGridViewCellStyle1 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.PapayaWhip
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.OrderGrid.DefaultCellStyle = DataGridViewCellStyle1
        Me.OrderGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.OrderGrid.EnableHeadersVisualStyles = False
        Me.OrderGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OrderGrid.Location = New System.Drawing.Point(24, 90)
        Me.OrderGrid.MultiSelect = False
        Me.OrderGrid.Name = "dgvOrder"
        Me.OrderGrid.RowHeadersVisible = False
        Me.OrderGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OrderGrid.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.OrderGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.OrderGrid.ShowCellToolTips = False
        Me.OrderGrid.Size = New System.Drawing.Size(604, 323)
        Me.OrderGrid.TabIndex = 196
        '
        'CustomerNameColumn
        '
        Me.CustomerNameColumn.DataPropertyName = "ScripName"
        Me.CustomerNameColumn.HeaderText = "Scrip Name"
        Me.CustomerNameColumn.Name = "clmnOCNam"
        Me.CustomerNameColumn.Width = 90
        '
        'BsColumn
        '
        Me.BsColumn.DataPropertyName = "BS"
        DataGridViewCellStyle3 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BsColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.BsColumn.HeaderText = "BS"
        Me.BsColumn.Name = "clmnBS"
        Me.BsColumn.Width = 80
        '
        'PriceColumn
        '
        Me.PriceColumn.DataPropertyName = "Price"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Format = ""
        DataGridViewCellStyle25.NullValue = Nothing
        Me.PriceColumn.DefaultCellStyle = DataGridViewCellStyle25
        Me.PriceColumn.HeaderText = "Price"
        Me.PriceColumn.Name = "DataGridViewTextBoxColumn9"
        Me.PriceColumn.Width = 80
        '
        'QuantityColumn
        '
        Me.QuantityColumn.DataPropertyName = "Qty"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Format = ""
        DataGridViewCellStyle26.NullValue = Nothing
        Me.QuantityColumn.DefaultCellStyle = DataGridViewCellStyle26
        Me.QuantityColumn.HeaderText = "Qty"
        Me.QuantityColumn.Name = "DataGridViewTextBoxColumn10"
        Me.QuantityColumn.Width = 80
        '
        'StatusColumn
        '
        Me.StatusColumn.DataPropertyName = "Status"
        Me.StatusColumn.HeaderText = "Trade Informations"
        Me.StatusColumn.Name = "clmnStatus"
        Me.StatusColumn.Width = 250
        '
        'QuantityTextBox
        '
        Me.QuantityTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuantityTextBox.Location = New System.Drawing.Point(197, 63)
        Me.QuantityTextBox.MaxLength = 10
        Me.QuantityTextBox.Name = "txtOQt"
        Me.QuantityTextBox.Size = New System.Drawing.Size(79, 22)
        Me.QuantityTextBox.TabIndex = 192
        Me.QuantityTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CancelButton
        '
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.CancelButton.Location = New System.Drawing.Point(490, 61)
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Size = New System.Drawing.Size(69, 24)
        Me.CancelButton.TabIndex = 195
        Me.CancelButton.Text = "Delete"
        Me.CancelButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CancelButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'SubmitButton
        '
        Me.SubmitButton.Image = CType(resources.GetObject("btnSubmit.Image"), System.Drawing.Image)
        Me.SubmitButton.Location = New System.Drawing.Point(421, 61)
        Me.SubmitButton.Name = "btnSubmit"
        Me.SubmitButton.Size = New System.Drawing.Size(69, 24)
        Me.SubmitButton.TabIndex = 194
        Me.SubmitButton.Text = "Order"
        Me.SubmitButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SubmitButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.SubmitButton.UseVisualStyleBackColor = True
        '
        'FirstLabel
        '
        Me.FirstLabel.AutoSize = True
        Me.FirstLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FirstLabel.Location = New System.Drawing.Point(24, 46)
        Me.FirstLabel.Name = "Label1"
        Me.FirstLabel.Size = New System.Drawing.Size(88, 16)
        Me.FirstLabel.TabIndex = 199
        Me.FirstLabel.Text = "Scrip Name"
        '
        'SecondLabel
        '
        Me.SecondLabel.AutoSize = True
        Me.SecondLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SecondLabel.Location = New System.Drawing.Point(113, 46)
        Me.SecondLabel.Name = "Label2"
        Me.SecondLabel.Size = New System.Drawing.Size(72, 16)
        Me.SecondLabel.TabIndex = 200
        Me.SecondLabel.Text = "Buy/Sell"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(194, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 201
        Me.Label3.Text = "Quantity"
        '
        'FourthLabel
        '
        Me.FourthLabel.AutoSize = True
        Me.FourthLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FourthLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FourthLabel.Location = New System.Drawing.Point(274, 46)
        Me.FourthLabel.Name = "Label4"
        Me.FourthLabel.Size = New System.Drawing.Size(48, 16)
        Me.FourthLabel.TabIndex = 202
        Me.FourthLabel.Text = "Price"
        '
        'ExitButton
        '
        Me.ExitButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExitButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ExitButton.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.ExitButton.Location = New System.Drawing.Point(559, 61)
        Me.ExitButton.Name = "btnExit"
        Me.ExitButton.Size = New System.Drawing.Size(69, 24)
        Me.ExitButton.TabIndex = 203
        Me.ExitButton.Text = "Close"
        Me.ExitButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExitButton.UseVisualStyleBackColor = True
        '
        'OrderTimer
        '
        Me.OrderTimer.Interval = 180000
        '
        'frmOrder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(654, 425)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.FourthLabel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.SecondLabel)
        Me.Controls.Add(Me.FirstLabel)
        Me.Controls.Add(Me.OrderDatePicker)
        Me.Controls.Add(Me.BsLabel)
        Me.Controls.Add(Me.BsComboBox)
        Me.Controls.Add(Me.cmbScrip2)
        Me.Controls.Add(Me.OrderPriceTextBox)
        Me.Controls.Add(Me.OrderGrid)
        Me.Controls.Add(Me.QuantityTextBox)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.SubmitButton)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOrder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Order Watch"
        CType(Me.OrderGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OrderDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents BsLabel As System.Windows.Forms.Label
    Friend WithEvents BsComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents cmbScrip2 As System.Windows.Forms.ComboBox
    Friend WithEvents OrderPriceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OrderGrid As System.Windows.Forms.DataGridView
    Friend WithEvents QuantityTextBox As System.Windows.Forms.TextBox
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents SubmitButton As System.Windows.Forms.Button
    Friend WithEvents FirstLabel As System.Windows.Forms.Label
    Friend WithEvents SecondLabel As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FourthLabel As System.Windows.Forms.Label
    Friend WithEvents CustomerNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BsColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents OrderTimer As System.Windows.Forms.Timer
End Class
