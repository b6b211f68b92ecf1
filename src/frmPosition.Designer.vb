<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPosition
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPosition))
        Me.ScripComboBox = New System.Windows.Forms.ComboBox
        Me.ScripLabel = New System.Windows.Forms.Label
        Me.ExitButton = New System.Windows.Forms.Button
        Me.CalcButton = New System.Windows.Forms.Button
        Me.TakeProfitTextBox = New System.Windows.Forms.TextBox
        Me.TakeProfitLabel = New System.Windows.Forms.Label
        Me.RiskTextBox = New System.Windows.Forms.TextBox
        Me.RiskLabel = New System.Windows.Forms.Label
        Me.StopTextBox = New System.Windows.Forms.TextBox
        Me.StopLabel = New System.Windows.Forms.Label
        Me.PriceTextBox = New System.Windows.Forms.TextBox
        Me.PriceLabel = New System.Windows.Forms.Label
        Me.SharesTextBox = New System.Windows.Forms.TextBox
        Me.SharesLabel = New System.Windows.Forms.Label
        Me.RequiredTextBox = New System.Windows.Forms.TextBox
        Me.RequiredLabel = New System.Windows.Forms.Label
        Me.BalanceTextBox = New System.Windows.Forms.TextBox
        Me.BalanceLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'ScripComboBox
        '
        Me.ScripComboBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ScripComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ScripComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ScripComboBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScripComboBox.FormattingEnabled = True
        Me.ScripComboBox.Location = New System.Drawing.Point(161, 13)
        Me.ScripComboBox.Name = "cmbScrip"
        Me.ScripComboBox.Size = New System.Drawing.Size(148, 24)
        Me.ScripComboBox.TabIndex = 0
        '
        'ScripLabel
        '
        Me.ScripLabel.AutoSize = True
        Me.ScripLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScripLabel.ForeColor = System.Drawing.Color.Green
        Me.ScripLabel.Location = New System.Drawing.Point(80, 17)
        Me.ScripLabel.Name = "Label1"
        Me.ScripLabel.Size = New System.Drawing.Size(79, 16)
        Me.ScripLabel.TabIndex = 103
        Me.ScripLabel.Text = "Scrip Name :"
        '
        'ExitButton
        '
        Me.ExitButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ExitButton.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.ExitButton.Location = New System.Drawing.Point(188, 273)
        Me.ExitButton.Name = "btnExit"
        Me.ExitButton.Size = New System.Drawing.Size(82, 25)
        Me.ExitButton.TabIndex = 9
        Me.ExitButton.Text = "Close"
        Me.ExitButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ExitButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExitButton.UseVisualStyleBackColor = True
        '
        'CalcButton
        '
        Me.CalcButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalcButton.Image = ImageResources.money1
        Me.CalcButton.Location = New System.Drawing.Point(227, 141)
        Me.CalcButton.Name = "btnCalc"
        Me.CalcButton.Size = New System.Drawing.Size(82, 25)
        Me.CalcButton.TabIndex = 5
        Me.CalcButton.Text = "Calculate"
        Me.CalcButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CalcButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CalcButton.UseVisualStyleBackColor = True
        '
        'TakeProfitTextBox
        '
        Me.TakeProfitTextBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TakeProfitTextBox.Location = New System.Drawing.Point(161, 78)
        Me.TakeProfitTextBox.Name = "txtTk"
        Me.TakeProfitTextBox.Size = New System.Drawing.Size(148, 22)
        Me.TakeProfitTextBox.TabIndex = 2
        Me.TakeProfitTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TakeProfitLabel
        '
        Me.TakeProfitLabel.AutoSize = True
        Me.TakeProfitLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TakeProfitLabel.ForeColor = System.Drawing.Color.Black
        Me.TakeProfitLabel.Location = New System.Drawing.Point(43, 81)
        Me.TakeProfitLabel.Name = "Label9"
        Me.TakeProfitLabel.Size = New System.Drawing.Size(116, 16)
        Me.TakeProfitLabel.TabIndex = 106
        Me.TakeProfitLabel.Text = "Trade Price (Tp) :"
        '
        'RiskTextBox
        '
        Me.RiskTextBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RiskTextBox.Location = New System.Drawing.Point(161, 110)
        Me.RiskTextBox.Name = "txtRisk"
        Me.RiskTextBox.Size = New System.Drawing.Size(62, 22)
        Me.RiskTextBox.TabIndex = 3
        Me.RiskTextBox.Text = "1.5"
        Me.RiskTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RiskLabel
        '
        Me.RiskLabel.AutoSize = True
        Me.RiskLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RiskLabel.ForeColor = System.Drawing.Color.Black
        Me.RiskLabel.Location = New System.Drawing.Point(101, 113)
        Me.RiskLabel.Name = "Label2"
        Me.RiskLabel.Size = New System.Drawing.Size(58, 16)
        Me.RiskLabel.TabIndex = 108
        Me.RiskLabel.Text = "% Risk :"
        '
        'StopTextBox
        '
        Me.StopTextBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StopTextBox.Location = New System.Drawing.Point(161, 142)
        Me.StopTextBox.Name = "txtStop"
        Me.StopTextBox.Size = New System.Drawing.Size(62, 22)
        Me.StopTextBox.TabIndex = 4
        Me.StopTextBox.Text = "8"
        Me.StopTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StopLabel
        '
        Me.StopLabel.AutoSize = True
        Me.StopLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StopLabel.ForeColor = System.Drawing.Color.Black
        Me.StopLabel.Location = New System.Drawing.Point(71, 145)
        Me.StopLabel.Name = "Label7"
        Me.StopLabel.Size = New System.Drawing.Size(88, 16)
        Me.StopLabel.TabIndex = 116
        Me.StopLabel.Text = "% Stoploss :"
        '
        'PriceTextBox
        '
        Me.PriceTextBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PriceTextBox.Location = New System.Drawing.Point(161, 46)
        Me.PriceTextBox.Name = "txtPrice"
        Me.PriceTextBox.Size = New System.Drawing.Size(148, 22)
        Me.PriceTextBox.TabIndex = 1
        Me.PriceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PriceLabel
        '
        Me.PriceLabel.AutoSize = True
        Me.PriceLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PriceLabel.ForeColor = System.Drawing.Color.Black
        Me.PriceLabel.Location = New System.Drawing.Point(51, 49)
        Me.PriceLabel.Name = "Label3"
        Me.PriceLabel.Size = New System.Drawing.Size(108, 16)
        Me.PriceLabel.TabIndex = 128
        Me.PriceLabel.Text = "Current Price :"
        '
        'SharesTextBox
        '
        Me.SharesTextBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SharesTextBox.Location = New System.Drawing.Point(161, 174)
        Me.SharesTextBox.Name = "txtNum"
        Me.SharesTextBox.ReadOnly = True
        Me.SharesTextBox.Size = New System.Drawing.Size(147, 22)
        Me.SharesTextBox.TabIndex = 6
        Me.SharesTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SharesLabel
        '
        Me.SharesLabel.AutoSize = True
        Me.SharesLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SharesLabel.ForeColor = System.Drawing.Color.Black
        Me.SharesLabel.Location = New System.Drawing.Point(38, 177)
        Me.SharesLabel.Name = "Label6"
        Me.SharesLabel.Size = New System.Drawing.Size(121, 16)
        Me.SharesLabel.TabIndex = 130
        Me.SharesLabel.Text = "Number of Shares :"
        '
        'RequiredTextBox
        '
        Me.RequiredTextBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RequiredTextBox.Location = New System.Drawing.Point(161, 206)
        Me.RequiredTextBox.Name = "txtReq"
        Me.RequiredTextBox.ReadOnly = True
        Me.RequiredTextBox.Size = New System.Drawing.Size(147, 22)
        Me.RequiredTextBox.TabIndex = 7
        Me.RequiredTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RequiredLabel
        '
        Me.RequiredLabel.AutoSize = True
        Me.RequiredLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RequiredLabel.ForeColor = System.Drawing.Color.Black
        Me.RequiredLabel.Location = New System.Drawing.Point(21, 209)
        Me.RequiredLabel.Name = "Label4"
        Me.RequiredLabel.Size = New System.Drawing.Size(138, 16)
        Me.RequiredLabel.TabIndex = 132
        Me.RequiredLabel.Text = "Required Funds :"
        Me.RequiredLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BalanceTextBox
        '
        Me.BalanceTextBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BalanceTextBox.Location = New System.Drawing.Point(161, 238)
        Me.BalanceTextBox.Name = "txtBal"
        Me.BalanceTextBox.ReadOnly = True
        Me.BalanceTextBox.Size = New System.Drawing.Size(147, 22)
        Me.BalanceTextBox.TabIndex = 8
        Me.BalanceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BalanceLabel
        '
        Me.BalanceLabel.AutoSize = True
        Me.BalanceLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BalanceLabel.ForeColor = System.Drawing.Color.Black
        Me.BalanceLabel.Location = New System.Drawing.Point(71, 241)
        Me.BalanceLabel.Name = "Label8"
        Me.BalanceLabel.Size = New System.Drawing.Size(88, 16)
        Me.BalanceLabel.TabIndex = 134
        Me.BalanceLabel.Text = "Left Balance :"
        Me.BalanceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmPosition
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ExitButton
        Me.ClientSize = New System.Drawing.Size(330, 309)
        Me.Controls.Add(Me.BalanceTextBox)
        Me.Controls.Add(Me.BalanceLabel)
        Me.Controls.Add(Me.RequiredTextBox)
        Me.Controls.Add(Me.RequiredLabel)
        Me.Controls.Add(Me.SharesTextBox)
        Me.Controls.Add(Me.SharesLabel)
        Me.Controls.Add(Me.PriceTextBox)
        Me.Controls.Add(Me.PriceLabel)
        Me.Controls.Add(Me.StopTextBox)
        Me.Controls.Add(Me.CalcButton)
        Me.Controls.Add(Me.StopLabel)
        Me.Controls.Add(Me.ScripComboBox)
        Me.Controls.Add(Me.TakeProfitLabel)
        Me.Controls.Add(Me.ScripLabel)
        Me.Controls.Add(Me.TakeProfitTextBox)
        Me.Controls.Add(Me.RiskLabel)
        Me.Controls.Add(Me.RiskTextBox)
        Me.Controls.Add(Me.ExitButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmPosition"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Open Position Calculator"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ScripComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ScripLabel As System.Windows.Forms.Label
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents CalcButton As System.Windows.Forms.Button
    Friend WithEvents TakeProfitTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TakeProfitLabel As System.Windows.Forms.Label
    Friend WithEvents RiskTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RiskLabel As System.Windows.Forms.Label
    Friend WithEvents StopTextBox As System.Windows.Forms.TextBox
    Friend WithEvents StopLabel As System.Windows.Forms.Label
    Friend WithEvents PriceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PriceLabel As System.Windows.Forms.Label
    Friend WithEvents SharesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SharesLabel As System.Windows.Forms.Label
    Friend WithEvents RequiredTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RequiredLabel As System.Windows.Forms.Label
    Friend WithEvents BalanceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BalanceLabel As System.Windows.Forms.Label
End Class
