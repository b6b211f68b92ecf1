<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PeriodSearchControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PeriodSearchControl))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.SetSelector = New System.Windows.Forms.ComboBox
        Me.SetCaption = New System.Windows.Forms.Label
        Me.PeriodToLabel = New System.Windows.Forms.Label
        Me.FindButton = New System.Windows.Forms.Button
        Me.PeriodGroup = New System.Windows.Forms.GroupBox
        Me.PeriodEndPicker = New System.Windows.Forms.DateTimePicker
        Me.PeriodStartPicker = New System.Windows.Forms.DateTimePicker
        Me.CompareToLabel = New System.Windows.Forms.Label
        Me.CompareEndPicker = New System.Windows.Forms.DateTimePicker
        Me.SearchCaption = New System.Windows.Forms.Label
        Me.CompareStartPicker = New System.Windows.Forms.DateTimePicker
        Me.DiffColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CompareGroup = New System.Windows.Forms.GroupBox
        Me.ChangeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PriceColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PriceChangeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VolumeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SummaryColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValueColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValueChangeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AuxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PriceGrid = New System.Windows.Forms.DataGridView
        Me.SearchButton = New System.Windows.Forms.Button
        Me.FindPanel = New System.Windows.Forms.Panel
        Me.StatusLabel = New System.Windows.Forms.Label
        Me.PeriodGroup.SuspendLayout()
        Me.CompareGroup.SuspendLayout()
        CType(Me.PriceGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FindPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'SetSelector
        '
        Me.SetSelector.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SetSelector.FormattingEnabled = True
        Me.SetSelector.Items.AddRange(New Object() {"วันนี้", "เดือนนี้", "ปีนี้", "กำหนดเอง"})
        Me.SetSelector.Location = New System.Drawing.Point(18, 30)
        Me.SetSelector.Name = "cmbSet"
        Me.SetSelector.Size = New System.Drawing.Size(96, 21)
        Me.SetSelector.TabIndex = 0
        '
        'SetCaption
        '
        Me.SetCaption.AutoSize = True
        Me.SetCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetCaption.ForeColor = System.Drawing.Color.Black
        Me.SetCaption.Location = New System.Drawing.Point(16, 15)
        Me.SetCaption.Name = "Label9"
        Me.SetCaption.Size = New System.Drawing.Size(43, 13)
        Me.SetCaption.TabIndex = 51
        Me.SetCaption.Text = "ช่วงเวลา"
        '
        'PeriodToLabel
        '
        Me.PeriodToLabel.AutoSize = True
        Me.PeriodToLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PeriodToLabel.ForeColor = System.Drawing.Color.Black
        Me.PeriodToLabel.Location = New System.Drawing.Point(97, 20)
        Me.PeriodToLabel.Name = "Label6"
        Me.PeriodToLabel.Size = New System.Drawing.Size(22, 13)
        Me.PeriodToLabel.TabIndex = 46
        Me.PeriodToLabel.Text = "ถึง"
        '
        'FindButton
        '
        Me.FindButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FindButton.Image = CType(resources.GetObject("btnFind.Image"), System.Drawing.Image)
        Me.FindButton.Location = New System.Drawing.Point(146, 26)
        Me.FindButton.Name = "btnFind"
        Me.FindButton.Size = New System.Drawing.Size(81, 28)
        Me.FindButton.TabIndex = 1
        Me.FindButton.Text = "ค้นหา "
        Me.FindButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FindButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.FindButton.UseVisualStyleBackColor = True
        '
        'PeriodGroup
        '
        Me.PeriodGroup.Controls.Add(Me.PeriodToLabel)
        Me.PeriodGroup.Controls.Add(Me.PeriodEndPicker)
        Me.PeriodGroup.Controls.Add(Me.PeriodStartPicker)
        Me.PeriodGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PeriodGroup.Location = New System.Drawing.Point(19, 67)
        Me.PeriodGroup.Name = "GroupBox1"
        Me.PeriodGroup.Size = New System.Drawing.Size(218, 40)
        Me.PeriodGroup.TabIndex = 52
        Me.PeriodGroup.TabStop = False
        Me.PeriodGroup.Text = "ระยะเวลา"
        '
        'PeriodEndPicker
        '
        Me.PeriodEndPicker.CustomFormat = "dd/MM/yyyy"
        Me.PeriodEndPicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PeriodEndPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.PeriodEndPicker.Location = New System.Drawing.Point(121, 16)
        Me.PeriodEndPicker.Name = "DTP2"
        Me.PeriodEndPicker.Size = New System.Drawing.Size(90, 20)
        Me.PeriodEndPicker.TabIndex = 1
        '
        'PeriodStartPicker
        '
        Me.PeriodStartPicker.CustomFormat = "dd/MM/yyyy"
        Me.PeriodStartPicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PeriodStartPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.PeriodStartPicker.Location = New System.Drawing.Point(6, 16)
        Me.PeriodStartPicker.Name = "DTP1"
        Me.PeriodStartPicker.Size = New System.Drawing.Size(90, 20)
        Me.PeriodStartPicker.TabIndex = 0
        '
        'CompareToLabel
        '
        Me.CompareToLabel.AutoSize = True
        Me.CompareToLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompareToLabel.ForeColor = System.Drawing.Color.Black
        Me.CompareToLabel.Location = New System.Drawing.Point(97, 19)
        Me.CompareToLabel.Name = "Label2"
        Me.CompareToLabel.Size = New System.Drawing.Size(22, 13)
        Me.CompareToLabel.TabIndex = 46
        Me.CompareToLabel.Text = "ถึง"
        '
        'CompareEndPicker
        '
        Me.CompareEndPicker.CustomFormat = "dd/MM/yyyy"
        Me.CompareEndPicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompareEndPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.CompareEndPicker.Location = New System.Drawing.Point(121, 16)
        Me.CompareEndPicker.Name = "DTP4"
        Me.CompareEndPicker.Size = New System.Drawing.Size(90, 20)
        Me.CompareEndPicker.TabIndex = 1
        '
        'SearchCaption
        '
        Me.SearchCaption.AutoSize = True
        Me.SearchCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchCaption.ForeColor = System.Drawing.Color.Black
        Me.SearchCaption.Location = New System.Drawing.Point(19, 116)
        Me.SearchCaption.Name = "Label5"
        Me.SearchCaption.Size = New System.Drawing.Size(75, 13)
        Me.SearchCaption.TabIndex = 53
        Me.SearchCaption.Text = "เปรียบเทียบกับ"
        '
        'CompareStartPicker
        '
        Me.CompareStartPicker.CustomFormat = "dd/MM/yyyy"
        Me.CompareStartPicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompareStartPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.CompareStartPicker.Location = New System.Drawing.Point(6, 16)
        Me.CompareStartPicker.Name = "DTP3"
        Me.CompareStartPicker.Size = New System.Drawing.Size(90, 20)
        Me.CompareStartPicker.TabIndex = 0
        '
        'DiffColumn
        '
        Me.DiffColumn.DataPropertyName = "Diff"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        Me.DiffColumn.DefaultCellStyle = DataGridViewCellStyle7
        Me.DiffColumn.HeaderText = "% ต่าง"
        Me.DiffColumn.Name = "Diff"
        Me.DiffColumn.Width = 76
        '
        'CompareGroup
        '
        Me.CompareGroup.Controls.Add(Me.CompareToLabel)
        Me.CompareGroup.Controls.Add(Me.CompareEndPicker)
        Me.CompareGroup.Controls.Add(Me.CompareStartPicker)
        Me.CompareGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompareGroup.Location = New System.Drawing.Point(19, 137)
        Me.CompareGroup.Name = "GroupBox2"
        Me.CompareGroup.Size = New System.Drawing.Size(218, 40)
        Me.CompareGroup.TabIndex = 54
        Me.CompareGroup.TabStop = False
        Me.CompareGroup.Text = "ระยะเวลา"
        '
        'ChangeColumn
        '
        Me.ChangeColumn.DataPropertyName = "Chng"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        Me.ChangeColumn.DefaultCellStyle = DataGridViewCellStyle8
        Me.ChangeColumn.HeaderText = "ต่าง"
        Me.ChangeColumn.Name = "Chng"
        Me.ChangeColumn.ToolTipText = "ลดลง-เพิ่มขึ้น ( ร้อยละ )"
        Me.ChangeColumn.Width = 77
        '
        'PriceColumn
        '
        Me.PriceColumn.DataPropertyName = "ClsPrice"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        Me.PriceColumn.DefaultCellStyle = DataGridViewCellStyle9
        Me.PriceColumn.HeaderText = "ล่าสุด"
        Me.PriceColumn.Name = "ClsPrice"
        Me.PriceColumn.ToolTipText = "ล่าสุด"
        Me.PriceColumn.Width = 77
        '
        'NameColumn
        '
        Me.NameColumn.DataPropertyName = "Nam"
        Me.NameColumn.Frozen = True
        Me.NameColumn.HeaderText = "หลักทรัพย์"
        Me.NameColumn.Name = "Nam"
        Me.NameColumn.Width = 67
        '
        'PriceChangeColumn
        '
        Me.PriceChangeColumn.DataPropertyName = "PChg"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.PriceChangeColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.PriceChangeColumn.HeaderText = "เปลี่ยนแปลง"
        Me.PriceChangeColumn.Name = "PChg"
        Me.PriceChangeColumn.Width = 85
        '
        'VolumeColumn
        '
        Me.VolumeColumn.DataPropertyName = "Vol"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N0"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.VolumeColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.VolumeColumn.HeaderText = "ปริมาณ"
        Me.VolumeColumn.Name = "Vol"
        Me.VolumeColumn.ToolTipText = "ปริมาณการซื้อขาย"
        Me.VolumeColumn.Width = 68
        '
        'SummaryColumn
        '
        Me.SummaryColumn.DataPropertyName = "WBP20"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        Me.SummaryColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.SummaryColumn.HeaderText = "Big20"
        Me.SummaryColumn.Name = "WBP20"
        Me.SummaryColumn.ToolTipText = "Big 20"
        Me.SummaryColumn.Width = 71
        '
        'ValueColumn
        '
        Me.ValueColumn.DataPropertyName = "Val"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        Me.ValueColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.ValueColumn.HeaderText = "มูลค่า"
        Me.ValueColumn.Name = "Val"
        Me.ValueColumn.ToolTipText = "มูลค่าการซื้อขาย"
        Me.ValueColumn.Width = 77
        '
        'ValueChangeColumn
        '
        Me.ValueChangeColumn.DataPropertyName = "VChng"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N0"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.ValueChangeColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.ValueChangeColumn.HeaderText = "เปลี่ยนแปลง"
        Me.ValueChangeColumn.Name = "VChng"
        Me.ValueChangeColumn.Width = 85
        '
        'AuxColumn
        '
        Me.AuxColumn.DataPropertyName = "WBP20M"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N0"
        Me.AuxColumn.DefaultCellStyle = DataGridViewCellStyle6
        Me.AuxColumn.HeaderText = "Big20 m"
        Me.AuxColumn.Name = "WBP20M"
        Me.AuxColumn.ToolTipText = "Big 20 m"
        Me.AuxColumn.Width = 71
        '
        'PriceGrid
        '
        Me.PriceGrid.AllowUserToAddRows = False
        Me.PriceGrid.AllowUserToDeleteRows = False
        Me.PriceGrid.AllowUserToOrderColumns = True
        Me.PriceGrid.AllowUserToResizeColumns = False
        Me.PriceGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        Me.PriceGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.PriceGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PriceGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.PriceGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.IndianRed
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PriceGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.PriceGrid.ColumnHeadersHeight = 22
        Me.PriceGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.PriceGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NameColumn, Me.PriceColumn, Me.ChangeColumn, Me.PriceChangeColumn, Me.VolumeColumn, Me.AuxColumn, Me.ValueChangeColumn, Me.ValueColumn, Me.SummaryColumn, Me.DiffColumn})
        Me.PriceGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.PriceGrid.EnableHeadersVisualStyles = False
        Me.PriceGrid.GridColor = System.Drawing.Color.Black
        Me.PriceGrid.Location = New System.Drawing.Point(0, 23)
        Me.PriceGrid.MultiSelect = False
        Me.PriceGrid.Name = "DGA"
        Me.PriceGrid.RowHeadersVisible = False
        Me.PriceGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.PriceGrid.Size = New System.Drawing.Size(540, 249)
        Me.PriceGrid.TabIndex = 50
        '
        'SearchButton
        '
        Me.SearchButton.BackColor = System.Drawing.Color.DarkSlateBlue
        Me.SearchButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.SearchButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchButton.ForeColor = System.Drawing.Color.White
        Me.SearchButton.Location = New System.Drawing.Point(0, 0)
        Me.SearchButton.Margin = New System.Windows.Forms.Padding(1)
        Me.SearchButton.Name = "btnSearch"
        Me.SearchButton.Size = New System.Drawing.Size(75, 22)
        Me.SearchButton.TabIndex = 187
        Me.SearchButton.Text = "ค้นหา"
        Me.SearchButton.UseVisualStyleBackColor = False
        '
        'FindPanel
        '
        Me.FindPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FindPanel.BackColor = System.Drawing.Color.PapayaWhip
        Me.FindPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FindPanel.Controls.Add(Me.PeriodGroup)
        Me.FindPanel.Controls.Add(Me.CompareGroup)
        Me.FindPanel.Controls.Add(Me.FindButton)
        Me.FindPanel.Controls.Add(Me.SetSelector)
        Me.FindPanel.Controls.Add(Me.SearchCaption)
        Me.FindPanel.Controls.Add(Me.SetCaption)
        Me.FindPanel.Location = New System.Drawing.Point(0, 22)
        Me.FindPanel.Name = "panFind"
        Me.FindPanel.Size = New System.Drawing.Size(247, 250)
        Me.FindPanel.TabIndex = 188
        '
        'StatusLabel
        '
        Me.StatusLabel.BackColor = System.Drawing.Color.PapayaWhip
        Me.StatusLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.StatusLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.Maroon
        Me.StatusLabel.Location = New System.Drawing.Point(0, 0)
        Me.StatusLabel.Name = "lblstat"
        Me.StatusLabel.Size = New System.Drawing.Size(540, 21)
        Me.StatusLabel.TabIndex = 189
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PeriodSearchControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SearchButton)
        Me.Controls.Add(Me.FindPanel)
        Me.Controls.Add(Me.PriceGrid)
        Me.Controls.Add(Me.StatusLabel)
        Me.Name = "ctrlStock2"
        Me.Size = New System.Drawing.Size(540, 272)
        Me.PeriodGroup.ResumeLayout(False)
        Me.PeriodGroup.PerformLayout()
        Me.CompareGroup.ResumeLayout(False)
        Me.CompareGroup.PerformLayout()
        CType(Me.PriceGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FindPanel.ResumeLayout(False)
        Me.FindPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SetSelector As System.Windows.Forms.ComboBox
    Friend WithEvents SetCaption As System.Windows.Forms.Label
    Friend WithEvents PeriodToLabel As System.Windows.Forms.Label
    Friend WithEvents FindButton As System.Windows.Forms.Button
    Friend WithEvents PeriodGroup As System.Windows.Forms.GroupBox
    Friend WithEvents PeriodEndPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents PeriodStartPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents CompareToLabel As System.Windows.Forms.Label
    Friend WithEvents CompareEndPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents SearchCaption As System.Windows.Forms.Label
    Friend WithEvents CompareStartPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents DiffColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CompareGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ChangeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceChangeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VolumeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SummaryColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValueColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValueChangeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AuxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceGrid As System.Windows.Forms.DataGridView
    Friend WithEvents SearchButton As System.Windows.Forms.Button
    Friend WithEvents FindPanel As System.Windows.Forms.Panel
    Friend WithEvents StatusLabel As System.Windows.Forms.Label

End Class
