<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNews
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNews))
        Me.DataGridNews = New System.Windows.Forms.DataGridView
        Me.NarrowColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.WideColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PageCountLabel = New System.Windows.Forms.Label
        Me.ExitButton = New System.Windows.Forms.Button
        Me.NewsWorker = New System.ComponentModel.BackgroundWorker
        Me.ShowButton = New System.Windows.Forms.Button
        Me.AutoCheckBox = New System.Windows.Forms.CheckBox
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me.components)
        Me.TimeComboBox = New System.Windows.Forms.ComboBox
        CType(Me.DataGridNews, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridNews
        '
        Me.DataGridNews.AllowUserToAddRows = False
        Me.DataGridNews.AllowUserToDeleteRows = False
        Me.DataGridNews.AllowUserToResizeColumns = False
        Me.DataGridNews.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Linen
        Me.DataGridNews.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridNews.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridNews.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.DataGridNews.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.DataGridNews.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridNews.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridNews.ColumnHeadersHeight = 25
        Me.DataGridNews.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NarrowColumn, Me.WideColumn})
        Me.DataGridNews.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridNews.EnableHeadersVisualStyles = False
        Me.DataGridNews.GridColor = System.Drawing.Color.Black
        Me.DataGridNews.Location = New System.Drawing.Point(2, 5)
        Me.DataGridNews.Name = "DataGridNews"
        Me.DataGridNews.RowHeadersVisible = False
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridNews.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridNews.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridNews.Size = New System.Drawing.Size(764, 464)
        Me.DataGridNews.TabIndex = 0
        '
        'NarrowColumn
        '
        Me.NarrowColumn.DataPropertyName = "F1"
        Me.NarrowColumn.HeaderText = "Date"
        Me.NarrowColumn.Name = "NarrowColumn"
        Me.NarrowColumn.ReadOnly = True
        Me.NarrowColumn.ToolTipText = "Source date"
        Me.NarrowColumn.Width = 88
        '
        'WideColumn
        '
        Me.WideColumn.DataPropertyName = "F2"
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.WideColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.WideColumn.HeaderText = "F2"
        Me.WideColumn.Name = "WideColumn"
        Me.WideColumn.ReadOnly = True
        Me.WideColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.WideColumn.ToolTipText = "News"
        Me.WideColumn.Width = 650
        '
        'PageCountLabel
        '
        Me.PageCountLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PageCountLabel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PageCountLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PageCountLabel.Location = New System.Drawing.Point(-1, 477)
        Me.PageCountLabel.Name = "PageCountLabel"
        Me.PageCountLabel.Size = New System.Drawing.Size(254, 18)
        Me.PageCountLabel.TabIndex = 21
        Me.PageCountLabel.Text = "Click show to get latest news."
        '
        'ExitButton
        '
        Me.ExitButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExitButton.BackColor = System.Drawing.Color.PeachPuff
        Me.ExitButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ExitButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ExitButton.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.Location = New System.Drawing.Point(694, 475)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(72, 24)
        Me.ExitButton.TabIndex = 4
        Me.ExitButton.Text = "Exit"
        Me.ExitButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExitButton.UseVisualStyleBackColor = False
        '
        'NewsWorker
        '
        Me.NewsWorker.WorkerReportsProgress = True
        '
        'ShowButton
        '
        Me.ShowButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ShowButton.BackColor = System.Drawing.Color.PeachPuff
        Me.ShowButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ShowButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ShowButton.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowButton.Location = New System.Drawing.Point(349, 475)
        Me.ShowButton.Name = "ShowButton"
        Me.ShowButton.Size = New System.Drawing.Size(72, 24)
        Me.ShowButton.TabIndex = 1
        Me.ShowButton.Text = "Show"
        Me.ShowButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ShowButton.UseVisualStyleBackColor = False
        '
        'AutoCheckBox
        '
        Me.AutoCheckBox.AutoSize = True
        Me.AutoCheckBox.Location = New System.Drawing.Point(427, 479)
        Me.AutoCheckBox.Name = "AutoCheckBox"
        Me.AutoCheckBox.Size = New System.Drawing.Size(160, 17)
        Me.AutoCheckBox.TabIndex = 2
        Me.AutoCheckBox.Text = "Auto refresh news every"
        Me.AutoCheckBox.UseVisualStyleBackColor = True
        '
        'TimeComboBox
        '
        Me.TimeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TimeComboBox.FormattingEnabled = True
        Me.TimeComboBox.Items.AddRange(New Object() {"1", "5", "10", "15", "30", "45", "60"})
        Me.TimeComboBox.Location = New System.Drawing.Point(512, 476)
        Me.TimeComboBox.Name = "TimeComboBox"
        Me.TimeComboBox.Size = New System.Drawing.Size(48, 21)
        Me.TimeComboBox.TabIndex = 3
        '
        'frmNews
        '
        Me.AcceptButton = Me.ShowButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Azure
        Me.CancelButton = Me.ExitButton
        Me.ClientSize = New System.Drawing.Size(770, 502)
        Me.Controls.Add(Me.TimeComboBox)
        Me.Controls.Add(Me.AutoCheckBox)
        Me.Controls.Add(Me.ShowButton)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.PageCountLabel)
        Me.Controls.Add(Me.DataGridNews)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNews"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "News"
        CType(Me.DataGridNews, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridNews As System.Windows.Forms.DataGridView
    Friend WithEvents PageCountLabel As System.Windows.Forms.Label
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents NarrowColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WideColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NewsWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ShowButton As System.Windows.Forms.Button
    Friend WithEvents AutoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents TimeComboBox As System.Windows.Forms.ComboBox

End Class
