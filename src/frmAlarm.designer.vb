<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlarm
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7, DataGridViewCellStyle9, DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle7 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle9 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle10 = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAlarm))
        Me.ScripCombo = New System.Windows.Forms.ComboBox()
        Me.MaxTextBox = New System.Windows.Forms.TextBox()
        Me.AlarmGrid = New System.Windows.Forms.DataGridView()
        Me.AccountNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DltpColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmnMin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MaxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MinTextBox = New System.Windows.Forms.TextBox()
        Me.RemoveButton = New System.Windows.Forms.Button()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.AlarmTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.StopButton = New System.Windows.Forms.Button()
        Me.DltpLabel = New System.Windows.Forms.Label()
        CType(Me.AlarmGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ScripCombo
        '
        Me.ScripCombo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ScripCombo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ScripCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ScripCombo.Font = New System.Drawing.Font("Berlin Sans FB", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScripCombo.FormattingEnabled = True
        Me.ScripCombo.Location = New System.Drawing.Point(12, 8)
        Me.ScripCombo.Name = "cmbScrip"
        Me.ScripCombo.Size = New System.Drawing.Size(102, 21)
        Me.ScripCombo.TabIndex = 185
        '
        'MaxTextBox
        '
        Me.MaxTextBox.Font = New System.Drawing.Font("Berlin Sans FB", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxTextBox.Location = New System.Drawing.Point(304, 8)
        Me.MaxTextBox.MaxLength = 10
        Me.MaxTextBox.Name = "txtMax"
        Me.MaxTextBox.Size = New System.Drawing.Size(88, 22)
        Me.MaxTextBox.TabIndex = 187
        Me.MaxTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AlarmGrid
        '
        Me.AlarmGrid.AllowUserToAddRows = False
        Me.AlarmGrid.AllowUserToDeleteRows = False
        Me.AlarmGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        Me.AlarmGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.AlarmGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AlarmGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.SlateGray
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Berlin Sans FB", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AlarmGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.AlarmGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.AlarmGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AccountNameColumn, Me.DltpColumn, Me.clmnMin, Me.MaxColumn})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Berlin Sans FB", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.PapayaWhip
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AlarmGrid.DefaultCellStyle = DataGridViewCellStyle6
        Me.AlarmGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.AlarmGrid.EnableHeadersVisualStyles = False
        Me.AlarmGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.AlarmGrid.Location = New System.Drawing.Point(11, 34)
        Me.AlarmGrid.MultiSelect = False
        Me.AlarmGrid.Name = "dgvAlarm"
        Me.AlarmGrid.RowHeadersVisible = False
        Me.AlarmGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Berlin Sans FB", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.AlarmGrid.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.AlarmGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.AlarmGrid.ShowCellToolTips = False
        Me.AlarmGrid.Size = New System.Drawing.Size(405, 394)
        Me.AlarmGrid.TabIndex = 191
        '
        'AccountNameColumn
        '
        Me.AccountNameColumn.DataPropertyName = "SCRIP"
        Me.AccountNameColumn.HeaderText = "ENTITY"
        Me.AccountNameColumn.Name = "clmnACNam"
        '
        'DltpColumn
        '
        Me.DltpColumn.DataPropertyName = "CLOSE"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        Me.DltpColumn.DefaultCellStyle = DataGridViewCellStyle7
        Me.DltpColumn.HeaderText = "CLOSE"
        Me.DltpColumn.Name = "clDLTP"
        '
        'clmnMin
        '
        Me.clmnMin.DataPropertyName = "MIN"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.clmnMin.DefaultCellStyle = DataGridViewCellStyle9
        Me.clmnMin.HeaderText = "MIN. PRICE"
        Me.clmnMin.Name = "clmnMin"
        Me.clmnMin.Width = 90
        '
        'MaxColumn
        '
        Me.MaxColumn.DataPropertyName = "MAX"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.MaxColumn.DefaultCellStyle = DataGridViewCellStyle10
        Me.MaxColumn.HeaderText = "MAX. PRICE"
        Me.MaxColumn.Name = "clmnMax"
        Me.MaxColumn.Width = 90
        '
        'MinTextBox
        '
        Me.MinTextBox.Font = New System.Drawing.Font("Berlin Sans FB", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinTextBox.Location = New System.Drawing.Point(215, 8)
        Me.MinTextBox.MaxLength = 10
        Me.MinTextBox.Name = "txtMin"
        Me.MinTextBox.Size = New System.Drawing.Size(88, 22)
        Me.MinTextBox.TabIndex = 186
        Me.MinTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RemoveButton
        '
        Me.RemoveButton.Image = CType(resources.GetObject("btnRem.Image"), System.Drawing.Image)
        Me.RemoveButton.Location = New System.Drawing.Point(425, 64)
        Me.RemoveButton.Name = "btnRem"
        Me.RemoveButton.Size = New System.Drawing.Size(74, 24)
        Me.RemoveButton.TabIndex = 189
        Me.RemoveButton.Text = "Remove"
        Me.RemoveButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RemoveButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RemoveButton.UseVisualStyleBackColor = True
        '
        'AddButton
        '
        Me.AddButton.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.AddButton.Location = New System.Drawing.Point(425, 34)
        Me.AddButton.Name = "btnAdd"
        Me.AddButton.Size = New System.Drawing.Size(74, 24)
        Me.AddButton.TabIndex = 188
        Me.AddButton.Text = "Add"
        Me.AddButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AddButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.AddButton.UseVisualStyleBackColor = True
        '
        'AlarmTimer
        '
        Me.AlarmTimer.Interval = 5000
        '
        'ExitButton
        '
        Me.ExitButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ExitButton.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.ExitButton.Location = New System.Drawing.Point(427, 405)
        Me.ExitButton.Name = "btnExit"
        Me.ExitButton.Size = New System.Drawing.Size(77, 24)
        Me.ExitButton.TabIndex = 192
        Me.ExitButton.Text = "Close"
        Me.ExitButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExitButton.UseVisualStyleBackColor = True
        '
        'StopButton
        '
        Me.StopButton.Image = CType(Global.ImageResources.Sound32, System.Drawing.Image)
        Me.StopButton.Location = New System.Drawing.Point(425, 94)
        Me.StopButton.Name = "btnStop"
        Me.StopButton.Size = New System.Drawing.Size(74, 24)
        Me.StopButton.TabIndex = 193
        Me.StopButton.Text = "Sound"
        Me.StopButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.StopButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.StopButton.UseVisualStyleBackColor = True
        '
        'DltpLabel
        '
        Me.DltpLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DltpLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DltpLabel.Location = New System.Drawing.Point(116, 10)
        Me.DltpLabel.Name = "lblDLTP"
        Me.DltpLabel.Size = New System.Drawing.Size(96, 16)
        Me.DltpLabel.TabIndex = 196
        Me.DltpLabel.Text = "25600"
        Me.DltpLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmAlarm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(511, 441)
        Me.Controls.Add(Me.DltpLabel)
        Me.Controls.Add(Me.StopButton)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.ScripCombo)
        Me.Controls.Add(Me.MaxTextBox)
        Me.Controls.Add(Me.AlarmGrid)
        Me.Controls.Add(Me.MinTextBox)
        Me.Controls.Add(Me.RemoveButton)
        Me.Controls.Add(Me.AddButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmAlarm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Investor Corner"
        CType(Me.AlarmGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ScripCombo As System.Windows.Forms.ComboBox
    Friend WithEvents MaxTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AlarmGrid As System.Windows.Forms.DataGridView
    Friend WithEvents AccountNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DltpColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnMin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MaxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MinTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RemoveButton As System.Windows.Forms.Button
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents AlarmTimer As System.Windows.Forms.Timer
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents StopButton As System.Windows.Forms.Button
    Friend WithEvents DltpLabel As System.Windows.Forms.Label
End Class
