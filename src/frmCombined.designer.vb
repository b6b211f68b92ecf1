<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCombined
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGA = New System.Windows.Forms.DataGridView()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.lblCap = New System.Windows.Forms.Label()
        Me.CNam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmnCSE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmChng = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clAHigh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clVol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clvChng = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmnTrade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clVal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGA
        '
        Me.DGA.AllowUserToAddRows = False
        Me.DGA.AllowUserToDeleteRows = False
        Me.DGA.AllowUserToOrderColumns = True
        Me.DGA.AllowUserToResizeColumns = False
        Me.DGA.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        Me.DGA.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGA.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGA.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.IndianRed
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGA.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGA.ColumnHeadersHeight = 22
        Me.DGA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGA.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CNam, Me.clmnCSE, Me.clPrice, Me.clmChng, Me.clAHigh, Me.clVol, Me.clvChng, Me.clmnTrade, Me.clVal})
        Me.DGA.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGA.EnableHeadersVisualStyles = False
        Me.DGA.GridColor = System.Drawing.Color.Black
        Me.DGA.Location = New System.Drawing.Point(9, 3)
        Me.DGA.MultiSelect = False
        Me.DGA.Name = "DGA"
        Me.DGA.RowHeadersVisible = False
        Me.DGA.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGA.ShowCellToolTips = False
        Me.DGA.Size = New System.Drawing.Size(639, 453)
        Me.DGA.TabIndex = 8
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = ImageResources._1end
        Me.btnExit.Location = New System.Drawing.Point(577, 460)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(71, 24)
        Me.btnExit.TabIndex = 10
        Me.btnExit.Text = "E&xit"
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'lblCap
        '
        Me.lblCap.AutoSize = True
        Me.lblCap.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCap.Location = New System.Drawing.Point(9, 464)
        Me.lblCap.Name = "lblCap"
        Me.lblCap.Size = New System.Drawing.Size(55, 16)
        Me.lblCap.TabIndex = 11
        Me.lblCap.Text = "Turover:"
        '
        'CNam
        '
        Me.CNam.DataPropertyName = "CNam"
        Me.CNam.Frozen = True
        Me.CNam.HeaderText = "Name"
        Me.CNam.Name = "CNam"
        Me.CNam.Width = 67
        '
        'clmnCSE
        '
        Me.clmnCSE.DataPropertyName = "CSE"
        Me.clmnCSE.HeaderText = "CSE"
        Me.clmnCSE.Name = "clmnCSE"
        Me.clmnCSE.Width = 63
        '
        'clPrice
        '
        Me.clPrice.DataPropertyName = "TPrice"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        Me.clPrice.DefaultCellStyle = DataGridViewCellStyle3
        Me.clPrice.HeaderText = "Price"
        Me.clPrice.Name = "clPrice"
        Me.clPrice.Width = 79
        '
        'clmChng
        '
        Me.clmChng.DataPropertyName = "ChngP"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        Me.clmChng.DefaultCellStyle = DataGridViewCellStyle4
        Me.clmChng.HeaderText = "Change"
        Me.clmChng.Name = "clmChng"
        Me.clmChng.Width = 68
        '
        'clAHigh
        '
        Me.clAHigh.DataPropertyName = "AHigh"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.clAHigh.DefaultCellStyle = DataGridViewCellStyle5
        Me.clAHigh.HeaderText = "High"
        Me.clAHigh.Name = "clAHigh"
        Me.clAHigh.Width = 53
        '
        'clVol
        '
        Me.clVol.DataPropertyName = "ASVol"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.clVol.DefaultCellStyle = DataGridViewCellStyle6
        Me.clVol.HeaderText = "Volume"
        Me.clVol.Name = "clVol"
        Me.clVol.Width = 51
        '
        'clvChng
        '
        Me.clvChng.DataPropertyName = "ChngV"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "P2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.clvChng.DefaultCellStyle = DataGridViewCellStyle7
        Me.clvChng.HeaderText = "%Change"
        Me.clvChng.Name = "clvChng"
        Me.clvChng.Width = 66
        '
        'clmnTrade
        '
        Me.clmnTrade.DataPropertyName = "ATrades"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N0"
        Me.clmnTrade.DefaultCellStyle = DataGridViewCellStyle8
        Me.clmnTrade.HeaderText = "Trades"
        Me.clmnTrade.Name = "clmnTrade"
        Me.clmnTrade.Width = 59
        '
        'clVal
        '
        Me.clVal.DataPropertyName = "ASValue"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.clVal.DefaultCellStyle = DataGridViewCellStyle9
        Me.clVal.HeaderText = "Value"
        Me.clVal.Name = "clVal"
        Me.clVal.Width = 58
        '
        'frmCombined
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(656, 487)
        Me.Controls.Add(Me.lblCap)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.DGA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmCombined"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Combined Data"
        CType(Me.DGA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGA As System.Windows.Forms.DataGridView
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lblCap As System.Windows.Forms.Label
    Friend WithEvents CNam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnCSE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmChng As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clAHigh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clVol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clvChng As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnTrade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clVal As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
