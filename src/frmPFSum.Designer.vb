<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPFSum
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
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPFSum))
        Me.SummaryGrid = New System.Windows.Forms.DataGridView()
        Me.ItemColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SalesColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BreakEvenColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LongTermProfitColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MarginColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalProfitColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalLossColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ReturnRateProfitColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProfitBalanceColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuyPriceBox = New System.Windows.Forms.TextBox()
        Me.CostPriceBox = New System.Windows.Forms.TextBox()
        Me.RealizedProfitBox = New System.Windows.Forms.TextBox()
        Me.UnrealizedProfitBox = New System.Windows.Forms.TextBox()
        Me.ResultBox = New System.Windows.Forms.TextBox()
        Me.TotalProfitBox = New System.Windows.Forms.TextBox()
        Me.TotalLossBox = New System.Windows.Forms.TextBox()
        Me.BalanceBox = New System.Windows.Forms.TextBox()
        Me.AssetBox = New System.Windows.Forms.TextBox()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.ExportHtmlButton = New System.Windows.Forms.Button()
        Me.PrintButton = New System.Windows.Forms.Button()
        CType(Me.SummaryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SummaryGrid
        '
        Me.SummaryGrid.AllowUserToAddRows = False
        Me.SummaryGrid.AllowUserToDeleteRows = False
        Me.SummaryGrid.AllowUserToResizeColumns = False
        Me.SummaryGrid.AllowUserToResizeRows = False
        Me.SummaryGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.SaddleBrown
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SummaryGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.SummaryGrid.ColumnHeadersHeight = 20
        Me.SummaryGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.SummaryGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemColumn, Me.SalesColumn, Me.DataGridViewTextBoxColumn5, Me.BreakEvenColumn, Me.LongTermProfitColumn, Me.MarginColumn, Me.TotalProfitColumn, Me.TotalLossColumn, Me.ReturnRateProfitColumn, Me.ProfitBalanceColumn})
        Me.SummaryGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.SummaryGrid.EnableHeadersVisualStyles = False
        Me.SummaryGrid.GridColor = System.Drawing.Color.Black
        Me.SummaryGrid.Location = New System.Drawing.Point(15, 10)
        Me.SummaryGrid.MultiSelect = False
        Me.SummaryGrid.Name = "DGC"
        Me.SummaryGrid.RowHeadersVisible = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Blue
        Me.SummaryGrid.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.SummaryGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.SummaryGrid.ShowCellToolTips = False
        Me.SummaryGrid.Size = New System.Drawing.Size(902, 255)
        Me.SummaryGrid.TabIndex = 3
        '
        'ItemColumn
        '
        Me.ItemColumn.DataPropertyName = "ClaimNo"
        Me.ItemColumn.HeaderText = "Claim No"
        Me.ItemColumn.Name = "DataGridViewTextBoxColumn1"
        Me.ItemColumn.Width = 90
        '
        'SalesColumn
        '
        Me.SalesColumn.DataPropertyName = "Bank_Nominal"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "0,0.00#;(#,0.00); "
        DataGridViewCellStyle2.NullValue = Nothing
        Me.SalesColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.SalesColumn.HeaderText = "Buying Price"
        Me.SalesColumn.Name = "DataGridViewTextBoxColumn2"
        Me.SalesColumn.Width = 90
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Competiton_Nominal"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "0,0.00#;(#,0.00); "
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn5.HeaderText = "Competetion price"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 90
        '
        'BreakEvenColumn
        '
        Me.BreakEvenColumn.DataPropertyName = "BankEstimated"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "0,0.00#;(#,0.00); "
        Me.BreakEvenColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.BreakEvenColumn.HeaderText = "Realisable"
        Me.BreakEvenColumn.Name = "clmnBE"
        Me.BreakEvenColumn.Width = 80
        '
        'LongTermProfitColumn
        '
        Me.LongTermProfitColumn.DataPropertyName = "LTP"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "0,0.00#;(#,0.00); "
        Me.LongTermProfitColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.LongTermProfitColumn.HeaderText = "LTP"
        Me.LongTermProfitColumn.Name = "clmnLTP"
        Me.LongTermProfitColumn.Width = 80
        '
        'MarginColumn
        '
        Me.MarginColumn.DataPropertyName = "TProfit"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "0,0.00#;(#,0.00); "
        Me.MarginColumn.DefaultCellStyle = DataGridViewCellStyle6
        Me.MarginColumn.HeaderText = "Total Profit"
        Me.MarginColumn.Name = "DataGridViewTextBoxColumn7"
        Me.MarginColumn.Width = 90
        '
        'TotalProfitColumn
        '
        Me.TotalProfitColumn.DataPropertyName = "TP"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "0,0.00#;(#,0.00); "
        Me.TotalProfitColumn.DefaultCellStyle = DataGridViewCellStyle7
        Me.TotalProfitColumn.HeaderText = "TP"
        Me.TotalProfitColumn.Name = "TP"
        Me.TotalProfitColumn.Width = 90
        '
        'TotalLossColumn
        '
        Me.TotalLossColumn.DataPropertyName = "TL"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "0,0.00#;(#,0.00); "
        Me.TotalLossColumn.DefaultCellStyle = DataGridViewCellStyle8
        Me.TotalLossColumn.HeaderText = "TL"
        Me.TotalLossColumn.Name = "TL"
        Me.TotalLossColumn.Width = 90
        '
        'ReturnRateProfitColumn
        '
        Me.ReturnRateProfitColumn.DataPropertyName = "rrP"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "0,0.00#;(#,0.00); "
        DataGridViewCellStyle10.NullValue = Nothing
        Me.ReturnRateProfitColumn.DefaultCellStyle = DataGridViewCellStyle10
        Me.ReturnRateProfitColumn.HeaderText = "Total rrP"
        Me.ReturnRateProfitColumn.Name = "rrP"
        Me.ReturnRateProfitColumn.Width = 90
        '
        'ProfitBalanceColumn
        '
        Me.ProfitBalanceColumn.DataPropertyName = "PBal"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "0,0.00#;(#,0.00); "
        DataGridViewCellStyle11.NullValue = Nothing
        Me.ProfitBalanceColumn.DefaultCellStyle = DataGridViewCellStyle11
        Me.ProfitBalanceColumn.HeaderText = "P Balance"
        Me.ProfitBalanceColumn.Name = "clmPBal"
        Me.ProfitBalanceColumn.Width = 90
        '
        'BuyPriceBox
        '
        Me.BuyPriceBox.Location = New System.Drawing.Point(106, 269)
        Me.BuyPriceBox.Name = "txtBPrice"
        Me.BuyPriceBox.Size = New System.Drawing.Size(90, 20)
        Me.BuyPriceBox.TabIndex = 58
        Me.BuyPriceBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CostPriceBox
        '
        Me.CostPriceBox.Location = New System.Drawing.Point(197, 269)
        Me.CostPriceBox.Name = "txtCPrice"
        Me.CostPriceBox.Size = New System.Drawing.Size(90, 20)
        Me.CostPriceBox.TabIndex = 59
        Me.CostPriceBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RealizedProfitBox
        '
        Me.RealizedProfitBox.Location = New System.Drawing.Point(288, 269)
        Me.RealizedProfitBox.Name = "txtRProfit"
        Me.RealizedProfitBox.Size = New System.Drawing.Size(79, 20)
        Me.RealizedProfitBox.TabIndex = 60
        Me.RealizedProfitBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UnrealizedProfitBox
        '
        Me.UnrealizedProfitBox.Location = New System.Drawing.Point(368, 269)
        Me.UnrealizedProfitBox.Name = "txtUProfit"
        Me.UnrealizedProfitBox.Size = New System.Drawing.Size(78, 20)
        Me.UnrealizedProfitBox.TabIndex = 61
        Me.UnrealizedProfitBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ResultBox
        '
        Me.ResultBox.Location = New System.Drawing.Point(447, 269)
        Me.ResultBox.Name = "txtRslt"
        Me.ResultBox.Size = New System.Drawing.Size(88, 20)
        Me.ResultBox.TabIndex = 62
        Me.ResultBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotalProfitBox
        '
        Me.TotalProfitBox.Location = New System.Drawing.Point(536, 269)
        Me.TotalProfitBox.Name = "txtTProfit"
        Me.TotalProfitBox.Size = New System.Drawing.Size(89, 20)
        Me.TotalProfitBox.TabIndex = 63
        Me.TotalProfitBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotalLossBox
        '
        Me.TotalLossBox.Location = New System.Drawing.Point(626, 269)
        Me.TotalLossBox.Name = "txtTLoss"
        Me.TotalLossBox.Size = New System.Drawing.Size(89, 20)
        Me.TotalLossBox.TabIndex = 64
        Me.TotalLossBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BalanceBox
        '
        Me.BalanceBox.Location = New System.Drawing.Point(716, 269)
        Me.BalanceBox.Name = "txtBlnce"
        Me.BalanceBox.Size = New System.Drawing.Size(89, 20)
        Me.BalanceBox.TabIndex = 65
        Me.BalanceBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AssetBox
        '
        Me.AssetBox.Location = New System.Drawing.Point(806, 269)
        Me.AssetBox.Name = "txtAsst"
        Me.AssetBox.Size = New System.Drawing.Size(90, 20)
        Me.AssetBox.TabIndex = 66
        Me.AssetBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ExitButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ExitButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ExitButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.ExitButton.Location = New System.Drawing.Point(838, 296)
        Me.ExitButton.Name = "btnExit"
        Me.ExitButton.Size = New System.Drawing.Size(79, 26)
        Me.ExitButton.TabIndex = 2
        Me.ExitButton.Text = "Close"
        Me.ExitButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ExitButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExitButton.UseVisualStyleBackColor = False
        '
        'ExportHtmlButton
        '
        Me.ExportHtmlButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ExportHtmlButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ExportHtmlButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExportHtmlButton.Location = New System.Drawing.Point(719, 296)
        Me.ExportHtmlButton.Name = "btnExHTML"
        Me.ExportHtmlButton.Size = New System.Drawing.Size(96, 26)
        Me.ExportHtmlButton.TabIndex = 1
        Me.ExportHtmlButton.Text = "Export HTML"
        Me.ExportHtmlButton.UseVisualStyleBackColor = False
        '
        'PrintButton
        '
        Me.PrintButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PrintButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.PrintButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrintButton.Location = New System.Drawing.Point(615, 296)
        Me.PrintButton.Name = "btnPrint"
        Me.PrintButton.Size = New System.Drawing.Size(96, 26)
        Me.PrintButton.TabIndex = 0
        Me.PrintButton.Text = "&Print"
        Me.PrintButton.UseVisualStyleBackColor = False
        '
        'frmPFSum
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ExitButton
        Me.ClientSize = New System.Drawing.Size(933, 328)
        Me.Controls.Add(Me.ExportHtmlButton)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.AssetBox)
        Me.Controls.Add(Me.BalanceBox)
        Me.Controls.Add(Me.TotalLossBox)
        Me.Controls.Add(Me.TotalProfitBox)
        Me.Controls.Add(Me.ResultBox)
        Me.Controls.Add(Me.UnrealizedProfitBox)
        Me.Controls.Add(Me.RealizedProfitBox)
        Me.Controls.Add(Me.CostPriceBox)
        Me.Controls.Add(Me.BuyPriceBox)
        Me.Controls.Add(Me.SummaryGrid)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmPFSum"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Portfolio Summary"
        CType(Me.SummaryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SummaryGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ItemColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SalesColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BreakEvenColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LongTermProfitColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MarginColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalProfitColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalLossColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReturnRateProfitColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProfitBalanceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuyPriceBox As System.Windows.Forms.TextBox
    Friend WithEvents CostPriceBox As System.Windows.Forms.TextBox
    Friend WithEvents RealizedProfitBox As System.Windows.Forms.TextBox
    Friend WithEvents UnrealizedProfitBox As System.Windows.Forms.TextBox
    Friend WithEvents ResultBox As System.Windows.Forms.TextBox
    Friend WithEvents TotalProfitBox As System.Windows.Forms.TextBox
    Friend WithEvents TotalLossBox As System.Windows.Forms.TextBox
    Friend WithEvents BalanceBox As System.Windows.Forms.TextBox
    Friend WithEvents AssetBox As System.Windows.Forms.TextBox
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents ExportHtmlButton As System.Windows.Forms.Button
    Friend WithEvents PrintButton As System.Windows.Forms.Button
End Class
