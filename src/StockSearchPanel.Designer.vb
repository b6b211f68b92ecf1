<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StockSearchPanel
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
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.cmbEx = New System.Windows.Forms.ComboBox
        Me.cmbCrit = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblstat = New System.Windows.Forms.Label
        Me.btnFind = New System.Windows.Forms.Button
        Me.DGA = New System.Windows.Forms.DataGridView
        Me.clmnCNam = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmnLTP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmnChng = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmnTrade = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmnValu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmbDate = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.DGA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbEx
        '
        Me.cmbEx.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmbEx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEx.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEx.FormattingEnabled = True
        Me.cmbEx.Items.AddRange(New Object() {"CDS", "MC"})
        Me.cmbEx.Location = New System.Drawing.Point(4, 253)
        Me.cmbEx.Name = "cmbEx"
        Me.cmbEx.Size = New System.Drawing.Size(83, 21)
        Me.cmbEx.TabIndex = 10
        '
        'cmbCrit
        '
        Me.cmbCrit.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmbCrit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCrit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCrit.FormattingEnabled = True
        Me.cmbCrit.Items.AddRange(New Object() {"volume ", "trades", "value ", "volatility"})
        Me.cmbCrit.Location = New System.Drawing.Point(254, 253)
        Me.cmbCrit.Name = "cmbCrit"
        Me.cmbCrit.Size = New System.Drawing.Size(66, 21)
        Me.cmbCrit.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(208, 256)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 180
        Me.Label4.Text = "& order"
        '
        'lblstat
        '
        Me.lblstat.BackColor = System.Drawing.SystemColors.ControlText
        Me.lblstat.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblstat.ForeColor = System.Drawing.Color.White
        Me.lblstat.Location = New System.Drawing.Point(0, 280)
        Me.lblstat.Name = "lblstat"
        Me.lblstat.Size = New System.Drawing.Size(395, 17)
        Me.lblstat.TabIndex = 179
        '
        'btnFind
        '
        Me.btnFind.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnFind.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFind.Image = CType(ImageResources.nj(), System.Drawing.Image)
        Me.btnFind.Location = New System.Drawing.Point(324, 252)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(67, 24)
        Me.btnFind.TabIndex = 12
        Me.btnFind.Text = "  top"
        Me.btnFind.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFind.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'DGA
        '
        Me.DGA.AllowUserToAddRows = False
        Me.DGA.AllowUserToDeleteRows = False
        Me.DGA.AllowUserToResizeColumns = False
        Me.DGA.AllowUserToResizeRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        Me.DGA.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.DGA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.DGA.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.IndianRed
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGA.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DGA.ColumnHeadersHeight = 22
        Me.DGA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGA.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmnCNam, Me.clmnLTP, Me.clmnChng, Me.clmnTrade, Me.clmnValu})
        Me.DGA.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGA.EnableHeadersVisualStyles = False
        Me.DGA.GridColor = System.Drawing.Color.Black
        Me.DGA.Location = New System.Drawing.Point(9, 2)
        Me.DGA.MultiSelect = False
        Me.DGA.Name = "DGA"
        Me.DGA.RowHeadersVisible = False
        Me.DGA.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGA.ShowCellToolTips = False
        Me.DGA.Size = New System.Drawing.Size(376, 244)
        Me.DGA.TabIndex = 13
        '
        'clmnCNam
        '
        Me.clmnCNam.DataPropertyName = "code"
        Me.clmnCNam.Frozen = True
        Me.clmnCNam.HeaderText = "code"
        Me.clmnCNam.Name = "clmnCNam"
        Me.clmnCNam.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.clmnCNam.Width = 85
        '
        'clmnLTP
        '
        Me.clmnLTP.DataPropertyName = "day"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "0.00"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.clmnLTP.DefaultCellStyle = DataGridViewCellStyle12
        Me.clmnLTP.HeaderText = "day"
        Me.clmnLTP.Name = "clmnLTP"
        Me.clmnLTP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.clmnLTP.Width = 60
        '
        'clmnChng
        '
        Me.clmnChng.DataPropertyName = "ChPrDif"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "0.00%"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.clmnChng.DefaultCellStyle = DataGridViewCellStyle14
        Me.clmnChng.HeaderText = "change"
        Me.clmnChng.Name = "clmnChng"
        Me.clmnChng.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.clmnChng.Width = 60
        '
        'clmnTrade
        '
        Me.clmnTrade.DataPropertyName = "feb"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "0.00"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.clmnTrade.DefaultCellStyle = DataGridViewCellStyle15
        Me.clmnTrade.HeaderText = "feb"
        Me.clmnTrade.Name = "clmnTrade"
        Me.clmnTrade.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.clmnTrade.Width = 65
        '
        'clmnValu
        '
        Me.clmnValu.DataPropertyName = "mar"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "0.00"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.clmnValu.DefaultCellStyle = DataGridViewCellStyle16
        Me.clmnValu.HeaderText = "mar"
        Me.clmnValu.Name = "clmnValu"
        Me.clmnValu.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.clmnValu.Width = 80
        '
        'cmbDate
        '
        Me.cmbDate.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmbDate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDate.FormattingEnabled = True
        Me.cmbDate.Location = New System.Drawing.Point(122, 252)
        Me.cmbDate.Name = "cmbDate"
        Me.cmbDate.Size = New System.Drawing.Size(83, 21)
        Me.cmbDate.TabIndex = 181
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(90, 256)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 183
        Me.Label1.Text = "date="
        '
        'TW_ALL_A
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmbDate)
        Me.Controls.Add(Me.cmbCrit)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbEx)
        Me.Controls.Add(Me.lblstat)
        Me.Controls.Add(Me.DGA)
        Me.Name = "TW_ALL_A"
        Me.Size = New System.Drawing.Size(395, 297)
        CType(Me.DGA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbEx As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCrit As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblstat As System.Windows.Forms.Label
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents DGA As System.Windows.Forms.DataGridView
    Friend WithEvents cmbDate As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents clmnCNam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnLTP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnChng As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnTrade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnValu As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
