<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ScanPanel
    Inherits System.Windows.Forms.UserControl

    'Control overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.AflButton = New System.Windows.Forms.Button()
        Me.ScanButton = New System.Windows.Forms.Button()
        Me.ResultGrid = New System.Windows.Forms.DataGridView()
        Me.NameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BsColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PriceColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AflTextBox = New System.Windows.Forms.TextBox()
        Me.CountLabel = New System.Windows.Forms.Label()
        Me.DayTextBox = New System.Windows.Forms.TextBox()
        Me.DayLabel = New System.Windows.Forms.Label()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.FileDialog = New System.Windows.Forms.OpenFileDialog()
        CType(Me.ResultGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AflButton
        '
        Me.AflButton.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.AflButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AflButton.Location = New System.Drawing.Point(413, 2)
        Me.AflButton.Name = "btnAFL"
        Me.AflButton.Size = New System.Drawing.Size(27, 25)
        Me.AflButton.TabIndex = 1
        Me.AflButton.Text = "..."
        Me.AflButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AflButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.AflButton.UseVisualStyleBackColor = True
        '
        'ScanButton
        '
        Me.ScanButton.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ScanButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScanButton.Image = CType(ImageResources.binoculars_24x24, System.Drawing.Image)
        Me.ScanButton.Location = New System.Drawing.Point(323, 29)
        Me.ScanButton.Name = "btnScan"
        Me.ScanButton.Size = New System.Drawing.Size(89, 25)
        Me.ScanButton.TabIndex = 3
        Me.ScanButton.Text = "  Scan  "
        Me.ScanButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ScanButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ScanButton.UseVisualStyleBackColor = True
        '
        'ResultGrid
        '
        Me.ResultGrid.AllowUserToAddRows = False
        Me.ResultGrid.AllowUserToDeleteRows = False
        Me.ResultGrid.AllowUserToOrderColumns = True
        Me.ResultGrid.AllowUserToResizeColumns = False
        Me.ResultGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        Me.ResultGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.ResultGrid.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.ResultGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.IndianRed
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ResultGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.ResultGrid.ColumnHeadersHeight = 22
        Me.ResultGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.ResultGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NameColumn, Me.BsColumn, Me.DateColumn, Me.PriceColumn})
        Me.ResultGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.ResultGrid.EnableHeadersVisualStyles = False
        Me.ResultGrid.GridColor = System.Drawing.Color.Black
        Me.ResultGrid.Location = New System.Drawing.Point(105, 57)
        Me.ResultGrid.MultiSelect = False
        Me.ResultGrid.Name = "DGA"
        Me.ResultGrid.RowHeadersVisible = False
        Me.ResultGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ResultGrid.ShowCellToolTips = False
        Me.ResultGrid.Size = New System.Drawing.Size(324, 190)
        Me.ResultGrid.TabIndex = 4
        '
        'NameColumn
        '
        Me.NameColumn.DataPropertyName = "Title"
        Me.NameColumn.Frozen = True
        Me.NameColumn.HeaderText = "Title"
        Me.NameColumn.Name = "clmnCNam"
        Me.NameColumn.Width = 90
        '
        'BsColumn
        '
        Me.BsColumn.DataPropertyName = "BS"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BsColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.BsColumn.HeaderText = "B/S"
        Me.BsColumn.Name = "clBS"
        Me.BsColumn.Width = 65
        '
        'DateColumn
        '
        Me.DateColumn.DataPropertyName = "DataTime"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "dd-MM-yyyy HH:mm"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DateColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.DateColumn.HeaderText = "Date & Time"
        Me.DateColumn.Name = "clDt"
        Me.DateColumn.Width = 80
        '
        'PriceColumn
        '
        Me.PriceColumn.DataPropertyName = "Price"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        Me.PriceColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.PriceColumn.HeaderText = "Price"
        Me.PriceColumn.Name = "clPrc"
        Me.PriceColumn.Width = 65
        '
        'AflTextBox
        '
        Me.AflTextBox.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.AflTextBox.Location = New System.Drawing.Point(155, 4)
        Me.AflTextBox.Name = "txtAFL"
        Me.AflTextBox.ReadOnly = True
        Me.AflTextBox.Size = New System.Drawing.Size(257, 20)
        Me.AflTextBox.TabIndex = 0
        Me.AflTextBox.Text = "Tap the Folder Icon"
        '
        'CountLabel
        '
        Me.CountLabel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.CountLabel.AutoSize = True
        Me.CountLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountLabel.ForeColor = System.Drawing.Color.Black
        Me.CountLabel.Location = New System.Drawing.Point(94, 7)
        Me.CountLabel.Name = "Label12"
        Me.CountLabel.Size = New System.Drawing.Size(58, 13)
        Me.CountLabel.TabIndex = 175
        Me.CountLabel.Text = "Formula :"
        '
        'DayTextBox
        '
        Me.DayTextBox.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.DayTextBox.Location = New System.Drawing.Point(155, 31)
        Me.DayTextBox.Name = "txtDay"
        Me.DayTextBox.Size = New System.Drawing.Size(32, 20)
        Me.DayTextBox.TabIndex = 2
        Me.DayTextBox.Text = "500"
        Me.DayTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DayLabel
        '
        Me.DayLabel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.DayLabel.AutoSize = True
        Me.DayLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DayLabel.ForeColor = System.Drawing.Color.Black
        Me.DayLabel.Location = New System.Drawing.Point(123, 34)
        Me.DayLabel.Name = "Label4"
        Me.DayLabel.Size = New System.Drawing.Size(99, 13)
        Me.DayLabel.TabIndex = 174
        Me.DayLabel.Text = "Data Day Length :"
        '
        'StatusLabel
        '
        Me.StatusLabel.BackColor = System.Drawing.Color.PapayaWhip
        Me.StatusLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.Maroon
        Me.StatusLabel.Location = New System.Drawing.Point(0, 251)
        Me.StatusLabel.Name = "lblstat"
        Me.StatusLabel.Size = New System.Drawing.Size(534, 18)
        Me.StatusLabel.TabIndex = 176
        Me.StatusLabel.Text = "-"
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ScanPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.AflButton)
        Me.Controls.Add(Me.ScanButton)
        Me.Controls.Add(Me.ResultGrid)
        Me.Controls.Add(Me.AflTextBox)
        Me.Controls.Add(Me.CountLabel)
        Me.Controls.Add(Me.DayTextBox)
        Me.Controls.Add(Me.DayLabel)
        Me.Name = "ucAFL"
        Me.Size = New System.Drawing.Size(534, 269)
        CType(Me.ResultGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents AflButton As System.Windows.Forms.Button
    Friend WithEvents ScanButton As System.Windows.Forms.Button
    Friend WithEvents ResultGrid As System.Windows.Forms.DataGridView
    Friend WithEvents AflTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CountLabel As System.Windows.Forms.Label
    Friend WithEvents DayTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DayLabel As System.Windows.Forms.Label
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents FileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents NameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BsColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceColumn As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
