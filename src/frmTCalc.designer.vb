<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTCalc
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTCalc))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.BuyBrokerageBox = New System.Windows.Forms.TextBox()
        Me.BuyTotalBox = New System.Windows.Forms.TextBox()
        Me.AvgBuyRateBox = New System.Windows.Forms.TextBox()
        Me.BuyBreakEvenBox = New System.Windows.Forms.TextBox()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.BuyRateCaption = New System.Windows.Forms.Label()
        Me.BuyQuantityCaption = New System.Windows.Forms.Label()
        Me.SellTotalBox = New System.Windows.Forms.TextBox()
        Me.SellBrokerageBox = New System.Windows.Forms.TextBox()
        Me.SellRateBox = New System.Windows.Forms.TextBox()
        Me.BuyBalanceBox = New System.Windows.Forms.TextBox()
        Me.SellBalanceBox = New System.Windows.Forms.TextBox()
        Me.ProfitBox = New System.Windows.Forms.TextBox()
        Me.AvgSellRateBox = New System.Windows.Forms.TextBox()
        Me.BuyRateBox = New System.Windows.Forms.TextBox()
        Me.BuyQuantityBox = New System.Windows.Forms.TextBox()
        Me.CommissionBox = New System.Windows.Forms.TextBox()
        Me.InvestmentBox = New System.Windows.Forms.TextBox()
        Me.BrokerageCaption = New System.Windows.Forms.Label()
        Me.ProfitPercentCaption = New System.Windows.Forms.Label()
        Me.SellTotalCaption = New System.Windows.Forms.Label()
        Me.SellRateCaption = New System.Windows.Forms.Label()
        Me.BuyBalanceCaption = New System.Windows.Forms.Label()
        Me.SellBalanceCaption = New System.Windows.Forms.Label()
        Me.AverageCaption = New System.Windows.Forms.Label()
        Me.AvgSellCaption = New System.Windows.Forms.Label()
        Me.BuyAverageCaption = New System.Windows.Forms.Label()
        Me.SellQuantityCaption = New System.Windows.Forms.Label()
        Me.SellBrokerageCaption = New System.Windows.Forms.Label()
        Me.ProfitCaption = New System.Windows.Forms.Label()
        Me.InvestmentCaption = New System.Windows.Forms.Label()
        Me.LastTradePriceBox = New System.Windows.Forms.TextBox()
        Me.LotCaption = New System.Windows.Forms.Label()
        Me.PriceCaption = New System.Windows.Forms.Label()
        Me.LastBrokerageBox = New System.Windows.Forms.TextBox()
        Me.LastQuantityBox = New System.Windows.Forms.TextBox()
        Me.LastTotalCaption = New System.Windows.Forms.Label()
        Me.LastBalanceBox = New System.Windows.Forms.TextBox()
        Me.LastBalanceCaption = New System.Windows.Forms.Label()
        Me.BrokerageOneCheck = New System.Windows.Forms.CheckBox()
        Me.TopMostCheck = New System.Windows.Forms.CheckBox()
        Me.FeeCaption = New System.Windows.Forms.Label()
        Me.LotBox = New System.Windows.Forms.TextBox()
        Me.LotTotalCaption = New System.Windows.Forms.Label()
        Me.LastKeyBox = New System.Windows.Forms.TextBox()
        Me.Up2Button = New System.Windows.Forms.Button()
        Me.Up1Button = New System.Windows.Forms.Button()
        Me.Up3Button = New System.Windows.Forms.Button()
        Me.Up4Button = New System.Windows.Forms.Button()
        Me.BrokerageTwoCheck = New System.Windows.Forms.CheckBox()
        Me.PriceGroupBox = New System.Windows.Forms.GroupBox()
        Me.MemoryCaption = New System.Windows.Forms.Label()
        Me.MemoryTotalCaption = New System.Windows.Forms.Label()
        Me.DivideButton = New System.Windows.Forms.Button()
        Me.MultiplyButton = New System.Windows.Forms.Button()
        Me.SubtractButton = New System.Windows.Forms.Button()
        Me.SumButton = New System.Windows.Forms.Button()
        Me.UpCButton = New System.Windows.Forms.Button()
        Me.MemoryClearButton = New System.Windows.Forms.Button()
        Me.SecondValueBox = New System.Windows.Forms.TextBox()
        Me.MemoryBox = New System.Windows.Forms.TextBox()
        Me.FirstValueBox = New System.Windows.Forms.TextBox()
        Me.MemorySecondButton = New System.Windows.Forms.Button()
        Me.ResultBox = New System.Windows.Forms.TextBox()
        Me.MemoryFirstButton = New System.Windows.Forms.Button()
        Me.ResultCaption = New System.Windows.Forms.Label()
        Me.SellQuantityBox = New System.Windows.Forms.TextBox()
        Me.TotalSoldCaption = New System.Windows.Forms.Label()
        Me.TotalSoldBox = New System.Windows.Forms.TextBox()
        Me.SoldAverageCaption = New System.Windows.Forms.Label()
        Me.SoldAverageBox = New System.Windows.Forms.TextBox()
        Me.SellClearButton = New System.Windows.Forms.Button()
        Me.SellAddButton = New System.Windows.Forms.Button()
        Me.BuyClearButton = New System.Windows.Forms.Button()
        Me.BuyAddButton = New System.Windows.Forms.Button()
        Me.TotalBoughtCaption = New System.Windows.Forms.Label()
        Me.TotalBoughtBox = New System.Windows.Forms.TextBox()
        Me.BoughtAverageCaption = New System.Windows.Forms.Label()
        Me.BoughtAverageBox = New System.Windows.Forms.TextBox()
        Me.TradesGrid = New System.Windows.Forms.DataGridView()
        Me.IdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CriteriaColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QuantityColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridClearButton = New System.Windows.Forms.Button()
        Me.PriceGroupBox.SuspendLayout()
        CType(Me.TradesGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BuyBrokerageBox
        '
        Me.BuyBrokerageBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuyBrokerageBox.Location = New System.Drawing.Point(129, 168)
        Me.BuyBrokerageBox.Name = "txtBBrok"
        Me.BuyBrokerageBox.ReadOnly = True
        Me.BuyBrokerageBox.Size = New System.Drawing.Size(155, 22)
        Me.BuyBrokerageBox.TabIndex = 54
        Me.BuyBrokerageBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BuyTotalBox
        '
        Me.BuyTotalBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuyTotalBox.Location = New System.Drawing.Point(129, 194)
        Me.BuyTotalBox.Name = "txtBTot"
        Me.BuyTotalBox.ReadOnly = True
        Me.BuyTotalBox.Size = New System.Drawing.Size(155, 22)
        Me.BuyTotalBox.TabIndex = 55
        Me.BuyTotalBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AvgBuyRateBox
        '
        Me.AvgBuyRateBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AvgBuyRateBox.Location = New System.Drawing.Point(129, 221)
        Me.AvgBuyRateBox.Name = "txtABRate"
        Me.AvgBuyRateBox.ReadOnly = True
        Me.AvgBuyRateBox.Size = New System.Drawing.Size(155, 22)
        Me.AvgBuyRateBox.TabIndex = 56
        Me.AvgBuyRateBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BuyBreakEvenBox
        '
        Me.BuyBreakEvenBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuyBreakEvenBox.Location = New System.Drawing.Point(129, 247)
        Me.BuyBreakEvenBox.Name = "txtBE"
        Me.BuyBreakEvenBox.ReadOnly = True
        Me.BuyBreakEvenBox.Size = New System.Drawing.Size(155, 22)
        Me.BuyBreakEvenBox.TabIndex = 57
        Me.BuyBreakEvenBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ExitButton
        '
        Me.ExitButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ExitButton.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.ExitButton.Location = New System.Drawing.Point(711, 502)
        Me.ExitButton.Name = "btnExit"
        Me.ExitButton.Size = New System.Drawing.Size(77, 24)
        Me.ExitButton.TabIndex = 23
        Me.ExitButton.Text = "Exit"
        Me.ExitButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExitButton.UseVisualStyleBackColor = True
        '
        'BuyRateCaption
        '
        Me.BuyRateCaption.AutoSize = True
        Me.BuyRateCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuyRateCaption.Location = New System.Drawing.Point(51, 171)
        Me.BuyRateCaption.Name = "Label11"
        Me.BuyRateCaption.Size = New System.Drawing.Size(73, 13)
        Me.BuyRateCaption.TabIndex = 82
        Me.BuyRateCaption.Text = "Profit Value:"
        '
        'BuyQuantityCaption
        '
        Me.BuyQuantityCaption.AutoSize = True
        Me.BuyQuantityCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuyQuantityCaption.Location = New System.Drawing.Point(39, 198)
        Me.BuyQuantityCaption.Name = "Label1"
        Me.BuyQuantityCaption.Size = New System.Drawing.Size(85, 13)
        Me.BuyQuantityCaption.TabIndex = 83
        Me.BuyQuantityCaption.Text = "Total Invested:"
        '
        'SellTotalBox
        '
        Me.SellTotalBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SellTotalBox.Location = New System.Drawing.Point(505, 199)
        Me.SellTotalBox.Name = "txtSTot"
        Me.SellTotalBox.ReadOnly = True
        Me.SellTotalBox.Size = New System.Drawing.Size(155, 22)
        Me.SellTotalBox.TabIndex = 50
        Me.SellTotalBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SellBrokerageBox
        '
        Me.SellBrokerageBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SellBrokerageBox.Location = New System.Drawing.Point(505, 173)
        Me.SellBrokerageBox.Name = "txtSBrok"
        Me.SellBrokerageBox.ReadOnly = True
        Me.SellBrokerageBox.Size = New System.Drawing.Size(155, 22)
        Me.SellBrokerageBox.TabIndex = 49
        Me.SellBrokerageBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SellRateBox
        '
        Me.SellRateBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SellRateBox.Location = New System.Drawing.Point(505, 48)
        Me.SellRateBox.Name = "txtSRate"
        Me.SellRateBox.Size = New System.Drawing.Size(155, 22)
        Me.SellRateBox.TabIndex = 10
        Me.SellRateBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BuyBalanceBox
        '
        Me.BuyBalanceBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuyBalanceBox.Location = New System.Drawing.Point(129, 273)
        Me.BuyBalanceBox.Name = "txtBBal"
        Me.BuyBalanceBox.ReadOnly = True
        Me.BuyBalanceBox.Size = New System.Drawing.Size(155, 22)
        Me.BuyBalanceBox.TabIndex = 63
        Me.BuyBalanceBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SellBalanceBox
        '
        Me.SellBalanceBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SellBalanceBox.Location = New System.Drawing.Point(505, 278)
        Me.SellBalanceBox.Name = "txtSBal"
        Me.SellBalanceBox.ReadOnly = True
        Me.SellBalanceBox.Size = New System.Drawing.Size(155, 22)
        Me.SellBalanceBox.TabIndex = 53
        Me.SellBalanceBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ProfitBox
        '
        Me.ProfitBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfitBox.Location = New System.Drawing.Point(505, 252)
        Me.ProfitBox.Name = "txtProfit"
        Me.ProfitBox.ReadOnly = True
        Me.ProfitBox.Size = New System.Drawing.Size(155, 22)
        Me.ProfitBox.TabIndex = 52
        Me.ProfitBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AvgSellRateBox
        '
        Me.AvgSellRateBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AvgSellRateBox.Location = New System.Drawing.Point(505, 226)
        Me.AvgSellRateBox.Name = "txtASRate"
        Me.AvgSellRateBox.ReadOnly = True
        Me.AvgSellRateBox.Size = New System.Drawing.Size(155, 22)
        Me.AvgSellRateBox.TabIndex = 51
        Me.AvgSellRateBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BuyRateBox
        '
        Me.BuyRateBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuyRateBox.Location = New System.Drawing.Point(129, 48)
        Me.BuyRateBox.Name = "txtBRate"
        Me.BuyRateBox.Size = New System.Drawing.Size(155, 22)
        Me.BuyRateBox.TabIndex = 2
        Me.BuyRateBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BuyQuantityBox
        '
        Me.BuyQuantityBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuyQuantityBox.Location = New System.Drawing.Point(129, 74)
        Me.BuyQuantityBox.Name = "txtBQt"
        Me.BuyQuantityBox.Size = New System.Drawing.Size(155, 22)
        Me.BuyQuantityBox.TabIndex = 3
        Me.BuyQuantityBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CommissionBox
        '
        Me.CommissionBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CommissionBox.Location = New System.Drawing.Point(505, 8)
        Me.CommissionBox.Name = "txtCom"
        Me.CommissionBox.Size = New System.Drawing.Size(155, 22)
        Me.CommissionBox.TabIndex = 1
        Me.CommissionBox.Text = "0"
        Me.CommissionBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'InvestmentBox
        '
        Me.InvestmentBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InvestmentBox.Location = New System.Drawing.Point(222, 8)
        Me.InvestmentBox.Name = "txtInv"
        Me.InvestmentBox.Size = New System.Drawing.Size(155, 22)
        Me.InvestmentBox.TabIndex = 0
        Me.InvestmentBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BrokerageCaption
        '
        Me.BrokerageCaption.AutoSize = True
        Me.BrokerageCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BrokerageCaption.Location = New System.Drawing.Point(43, 251)
        Me.BrokerageCaption.Name = "Label2"
        Me.BrokerageCaption.Size = New System.Drawing.Size(81, 13)
        Me.BrokerageCaption.TabIndex = 97
        Me.BrokerageCaption.Text = "Break-Even:"
        '
        'ProfitPercentCaption
        '
        Me.ProfitPercentCaption.AutoSize = True
        Me.ProfitPercentCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfitPercentCaption.Location = New System.Drawing.Point(17, 225)
        Me.ProfitPercentCaption.Name = "Label3"
        Me.ProfitPercentCaption.Size = New System.Drawing.Size(107, 13)
        Me.ProfitPercentCaption.TabIndex = 96
        Me.ProfitPercentCaption.Text = "Total Margin Rate:"
        '
        'SellTotalCaption
        '
        Me.SellTotalCaption.AutoSize = True
        Me.SellTotalCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SellTotalCaption.Location = New System.Drawing.Point(63, 277)
        Me.SellTotalCaption.Name = "Label4"
        Me.SellTotalCaption.Size = New System.Drawing.Size(61, 13)
        Me.SellTotalCaption.TabIndex = 101
        Me.SellTotalCaption.Text = "Balance:"
        '
        'SellRateCaption
        '
        Me.SellRateCaption.AutoSize = True
        Me.SellRateCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SellRateCaption.Location = New System.Drawing.Point(425, 204)
        Me.SellRateCaption.Name = "Label5"
        Me.SellRateCaption.Size = New System.Drawing.Size(74, 13)
        Me.SellRateCaption.TabIndex = 100
        Me.SellRateCaption.Text = "Total Inv(P):"
        '
        'BuyBalanceCaption
        '
        Me.BuyBalanceCaption.AutoSize = True
        Me.BuyBalanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuyBalanceCaption.Location = New System.Drawing.Point(426, 177)
        Me.BuyBalanceCaption.Name = "Label6"
        Me.BuyBalanceCaption.Size = New System.Drawing.Size(73, 13)
        Me.BuyBalanceCaption.TabIndex = 99
        Me.BuyBalanceCaption.Text = "Profit Value:"
        '
        'SellBalanceCaption
        '
        Me.SellBalanceCaption.AutoSize = True
        Me.SellBalanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SellBalanceCaption.Location = New System.Drawing.Point(428, 53)
        Me.SellBalanceCaption.Name = "Label7"
        Me.SellBalanceCaption.Size = New System.Drawing.Size(71, 13)
        Me.SellBalanceCaption.TabIndex = 98
        Me.SellBalanceCaption.Text = "Sold Rate %:"
        '
        'AverageCaption
        '
        Me.AverageCaption.AutoSize = True
        Me.AverageCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AverageCaption.Location = New System.Drawing.Point(438, 283)
        Me.AverageCaption.Name = "Label9"
        Me.AverageCaption.Size = New System.Drawing.Size(61, 13)
        Me.AverageCaption.TabIndex = 104
        Me.AverageCaption.Text = "Balance:"
        '
        'AvgSellCaption
        '
        Me.AvgSellCaption.AutoSize = True
        Me.AvgSellCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AvgSellCaption.Location = New System.Drawing.Point(422, 256)
        Me.AvgSellCaption.Name = "Label10"
        Me.AvgSellCaption.Size = New System.Drawing.Size(77, 13)
        Me.AvgSellCaption.TabIndex = 103
        Me.AvgSellCaption.Text = "Total Profit:"
        '
        'BuyAverageCaption
        '
        Me.BuyAverageCaption.AutoSize = True
        Me.BuyAverageCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuyAverageCaption.Location = New System.Drawing.Point(388, 230)
        Me.BuyAverageCaption.Name = "Label12"
        Me.BuyAverageCaption.Size = New System.Drawing.Size(111, 13)
        Me.BuyAverageCaption.TabIndex = 102
        Me.BuyAverageCaption.Text = "Total Margin Value:"
        '
        'SellQuantityCaption
        '
        Me.SellQuantityCaption.AutoSize = True
        Me.SellQuantityCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SellQuantityCaption.Location = New System.Drawing.Point(57, 52)
        Me.SellQuantityCaption.Name = "Label13"
        Me.SellQuantityCaption.Size = New System.Drawing.Size(67, 13)
        Me.SellQuantityCaption.TabIndex = 109
        Me.SellQuantityCaption.Text = "Buy Rate %:"
        '
        'SellBrokerageCaption
        '
        Me.SellBrokerageCaption.AutoSize = True
        Me.SellBrokerageCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SellBrokerageCaption.Location = New System.Drawing.Point(62, 78)
        Me.SellBrokerageCaption.Name = "Label14"
        Me.SellBrokerageCaption.Size = New System.Drawing.Size(62, 13)
        Me.SellBrokerageCaption.TabIndex = 108
        Me.SellBrokerageCaption.Text = "Quantity:"
        '
        'ProfitCaption
        '
        Me.ProfitCaption.AutoSize = True
        Me.ProfitCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfitCaption.Location = New System.Drawing.Point(407, 12)
        Me.ProfitCaption.Name = "Label15"
        Me.ProfitCaption.Size = New System.Drawing.Size(93, 13)
        Me.ProfitCaption.TabIndex = 107
        Me.ProfitCaption.Text = "Commission %:"
        '
        'InvestmentCaption
        '
        Me.InvestmentCaption.AutoSize = True
        Me.InvestmentCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InvestmentCaption.Location = New System.Drawing.Point(140, 12)
        Me.InvestmentCaption.Name = "Label16"
        Me.InvestmentCaption.Size = New System.Drawing.Size(77, 13)
        Me.InvestmentCaption.TabIndex = 106
        Me.InvestmentCaption.Text = "Investment:"
        '
        'LastTradePriceBox
        '
        Me.LastTradePriceBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastTradePriceBox.Location = New System.Drawing.Point(120, 369)
        Me.LastTradePriceBox.Name = "txtLTP"
        Me.LastTradePriceBox.Size = New System.Drawing.Size(64, 20)
        Me.LastTradePriceBox.TabIndex = 19
        Me.LastTradePriceBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LotCaption
        '
        Me.LotCaption.AutoSize = True
        Me.LotCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LotCaption.Location = New System.Drawing.Point(43, 471)
        Me.LotCaption.Name = "Label8"
        Me.LotCaption.Size = New System.Drawing.Size(73, 13)
        Me.LotCaption.TabIndex = 131
        Me.LotCaption.Text = "Profit Value:"
        '
        'PriceCaption
        '
        Me.PriceCaption.AutoSize = True
        Me.PriceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PriceCaption.Location = New System.Drawing.Point(15, 421)
        Me.PriceCaption.Name = "Label17"
        Me.PriceCaption.Size = New System.Drawing.Size(101, 13)
        Me.PriceCaption.TabIndex = 130
        Me.PriceCaption.Text = "Total Margin Value:"
        '
        'LastBrokerageBox
        '
        Me.LastBrokerageBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastBrokerageBox.Location = New System.Drawing.Point(120, 467)
        Me.LastBrokerageBox.Name = "txtLBrok"
        Me.LastBrokerageBox.ReadOnly = True
        Me.LastBrokerageBox.Size = New System.Drawing.Size(129, 22)
        Me.LastBrokerageBox.TabIndex = 127
        Me.LastBrokerageBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LastQuantityBox
        '
        Me.LastQuantityBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastQuantityBox.Location = New System.Drawing.Point(120, 417)
        Me.LastQuantityBox.Name = "txtLQt"
        Me.LastQuantityBox.ReadOnly = True
        Me.LastQuantityBox.Size = New System.Drawing.Size(129, 22)
        Me.LastQuantityBox.TabIndex = 126
        Me.LastQuantityBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LastTotalCaption
        '
        Me.LastTotalCaption.AutoSize = True
        Me.LastTotalCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastTotalCaption.Location = New System.Drawing.Point(55, 496)
        Me.LastTotalCaption.Name = "Label18"
        Me.LastTotalCaption.Size = New System.Drawing.Size(61, 13)
        Me.LastTotalCaption.TabIndex = 129
        Me.LastTotalCaption.Text = "Balance:"
        '
        'LastBalanceBox
        '
        Me.LastBalanceBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastBalanceBox.Location = New System.Drawing.Point(120, 492)
        Me.LastBalanceBox.Name = "txtLBal"
        Me.LastBalanceBox.ReadOnly = True
        Me.LastBalanceBox.Size = New System.Drawing.Size(129, 22)
        Me.LastBalanceBox.TabIndex = 128
        Me.LastBalanceBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LastBalanceCaption
        '
        Me.LastBalanceCaption.AutoSize = True
        Me.LastBalanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastBalanceCaption.Location = New System.Drawing.Point(44, 372)
        Me.LastBalanceCaption.Name = "Label19"
        Me.LastBalanceCaption.Size = New System.Drawing.Size(72, 13)
        Me.LastBalanceCaption.TabIndex = 132
        Me.LastBalanceCaption.Text = "Profit Percentage:"
        '
        'BrokerageOneCheck
        '
        Me.BrokerageOneCheck.AutoSize = True
        Me.BrokerageOneCheck.Location = New System.Drawing.Point(290, 50)
        Me.BrokerageOneCheck.Name = "chkBrok1"
        Me.BrokerageOneCheck.Size = New System.Drawing.Size(119, 17)
        Me.BrokerageOneCheck.TabIndex = 4
        Me.BrokerageOneCheck.Text = "Calculate Brokerage"
        Me.BrokerageOneCheck.UseVisualStyleBackColor = True
        '
        'TopMostCheck
        '
        Me.TopMostCheck.AutoSize = True
        Me.TopMostCheck.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TopMostCheck.Location = New System.Drawing.Point(691, 477)
        Me.TopMostCheck.Name = "chkTop"
        Me.TopMostCheck.Size = New System.Drawing.Size(105, 17)
        Me.TopMostCheck.TabIndex = 22
        Me.TopMostCheck.Text = "Always On Top"
        Me.TopMostCheck.UseVisualStyleBackColor = True
        '
        'FeeCaption
        '
        Me.FeeCaption.AutoSize = True
        Me.FeeCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FeeCaption.Location = New System.Drawing.Point(40, 395)
        Me.FeeCaption.Name = "Label20"
        Me.FeeCaption.Size = New System.Drawing.Size(76, 13)
        Me.FeeCaption.TabIndex = 136
        Me.FeeCaption.Text = "Lot Quantity:"
        '
        'LotBox
        '
        Me.LotBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LotBox.Location = New System.Drawing.Point(120, 392)
        Me.LotBox.Name = "txtMLot"
        Me.LotBox.Size = New System.Drawing.Size(64, 22)
        Me.LotBox.TabIndex = 20
        Me.LotBox.Text = "50"
        Me.LotBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LotTotalCaption
        '
        Me.LotTotalCaption.AutoSize = True
        Me.LotTotalCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LotTotalCaption.Location = New System.Drawing.Point(31, 446)
        Me.LotTotalCaption.Name = "Label21"
        Me.LotTotalCaption.Size = New System.Drawing.Size(85, 13)
        Me.LotTotalCaption.TabIndex = 138
        Me.LotTotalCaption.Text = "Total Invested:"
        '
        'LastKeyBox
        '
        Me.LastKeyBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastKeyBox.Location = New System.Drawing.Point(120, 442)
        Me.LastKeyBox.Name = "txtLTK"
        Me.LastKeyBox.ReadOnly = True
        Me.LastKeyBox.Size = New System.Drawing.Size(129, 22)
        Me.LastKeyBox.TabIndex = 137
        Me.LastKeyBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Up2Button
        '
        Me.Up2Button.Image = CType(ImageResources.arrow_down, System.Drawing.Image)
        Me.Up2Button.Location = New System.Drawing.Point(666, 275)
        Me.Up2Button.Name = "btnUp2"
        Me.Up2Button.Size = New System.Drawing.Size(30, 27)
        Me.Up2Button.TabIndex = 18
        Me.Up2Button.UseVisualStyleBackColor = True
        '
        'Up1Button
        '
        Me.Up1Button.Image = CType(ImageResources.arrow_down, System.Drawing.Image)
        Me.Up1Button.Location = New System.Drawing.Point(290, 270)
        Me.Up1Button.Name = "btnUp1"
        Me.Up1Button.Size = New System.Drawing.Size(30, 27)
        Me.Up1Button.TabIndex = 9
        Me.Up1Button.UseVisualStyleBackColor = True
        '
        'Up3Button
        '
        Me.Up3Button.Image = CType(ImageResources.arrow_down, System.Drawing.Image)
        Me.Up3Button.Location = New System.Drawing.Point(255, 490)
        Me.Up3Button.Name = "btnUp3"
        Me.Up3Button.Size = New System.Drawing.Size(30, 27)
        Me.Up3Button.TabIndex = 21
        Me.Up3Button.UseVisualStyleBackColor = True
        '
        'Up4Button
        '
        Me.Up4Button.Image = CType(ImageResources.arrow_down, System.Drawing.Image)
        Me.Up4Button.Location = New System.Drawing.Point(666, 196)
        Me.Up4Button.Name = "btnUp4"
        Me.Up4Button.Size = New System.Drawing.Size(30, 27)
        Me.Up4Button.TabIndex = 15
        Me.Up4Button.UseVisualStyleBackColor = True
        '
        'BrokerageTwoCheck
        '
        Me.BrokerageTwoCheck.AutoSize = True
        Me.BrokerageTwoCheck.Location = New System.Drawing.Point(665, 50)
        Me.BrokerageTwoCheck.Name = "chkBrok2"
        Me.BrokerageTwoCheck.Size = New System.Drawing.Size(119, 17)
        Me.BrokerageTwoCheck.TabIndex = 11
        Me.BrokerageTwoCheck.Text = "Calculate Brokerage"
        Me.BrokerageTwoCheck.UseVisualStyleBackColor = True
        '
        'PriceGroupBox
        '
        Me.PriceGroupBox.Controls.Add(Me.MemoryCaption)
        Me.PriceGroupBox.Controls.Add(Me.MemoryTotalCaption)
        Me.PriceGroupBox.Controls.Add(Me.DivideButton)
        Me.PriceGroupBox.Controls.Add(Me.MultiplyButton)
        Me.PriceGroupBox.Controls.Add(Me.SubtractButton)
        Me.PriceGroupBox.Controls.Add(Me.SumButton)
        Me.PriceGroupBox.Controls.Add(Me.UpCButton)
        Me.PriceGroupBox.Controls.Add(Me.MemoryClearButton)
        Me.PriceGroupBox.Controls.Add(Me.SecondValueBox)
        Me.PriceGroupBox.Controls.Add(Me.MemoryBox)
        Me.PriceGroupBox.Controls.Add(Me.FirstValueBox)
        Me.PriceGroupBox.Controls.Add(Me.MemorySecondButton)
        Me.PriceGroupBox.Controls.Add(Me.ResultBox)
        Me.PriceGroupBox.Controls.Add(Me.MemoryFirstButton)
        Me.PriceGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PriceGroupBox.Location = New System.Drawing.Point(555, 326)
        Me.PriceGroupBox.Name = "GroupBox1"
        Me.PriceGroupBox.Size = New System.Drawing.Size(234, 120)
        Me.PriceGroupBox.TabIndex = 156
        Me.PriceGroupBox.TabStop = False
        Me.PriceGroupBox.Text = "Result"
        '
        'MemoryCaption
        '
        Me.MemoryCaption.AutoSize = True
        Me.MemoryCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MemoryCaption.Location = New System.Drawing.Point(35, 18)
        Me.MemoryCaption.Name = "Label28"
        Me.MemoryCaption.Size = New System.Drawing.Size(58, 13)
        Me.MemoryCaption.TabIndex = 158
        Me.MemoryCaption.Text = "Up Counter"
        '
        'MemoryTotalCaption
        '
        Me.MemoryTotalCaption.AutoSize = True
        Me.MemoryTotalCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MemoryTotalCaption.Location = New System.Drawing.Point(35, 43)
        Me.MemoryTotalCaption.Name = "Label27"
        Me.MemoryTotalCaption.Size = New System.Drawing.Size(58, 13)
        Me.MemoryTotalCaption.TabIndex = 157
        Me.MemoryTotalCaption.Text = "Mem Count"
        '
        'DivideButton
        '
        Me.DivideButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DivideButton.Location = New System.Drawing.Point(96, 66)
        Me.DivideButton.Name = "btnDiv"
        Me.DivideButton.Size = New System.Drawing.Size(30, 22)
        Me.DivideButton.TabIndex = 5
        Me.DivideButton.Text = "-"
        Me.DivideButton.UseVisualStyleBackColor = True
        '
        'MultiplyButton
        '
        Me.MultiplyButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MultiplyButton.Location = New System.Drawing.Point(66, 66)
        Me.MultiplyButton.Name = "btnMul"
        Me.MultiplyButton.Size = New System.Drawing.Size(30, 22)
        Me.MultiplyButton.TabIndex = 4
        Me.MultiplyButton.Text = "MEM"
        Me.MultiplyButton.UseVisualStyleBackColor = True
        '
        'SubtractButton
        '
        Me.SubtractButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.SubtractButton.Location = New System.Drawing.Point(36, 66)
        Me.SubtractButton.Name = "btnSub"
        Me.SubtractButton.Size = New System.Drawing.Size(30, 22)
        Me.SubtractButton.TabIndex = 3
        Me.SubtractButton.Text = "+"
        Me.SubtractButton.UseVisualStyleBackColor = True
        '
        'SumButton
        '
        Me.SumButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SumButton.Location = New System.Drawing.Point(6, 66)
        Me.SumButton.Name = "btnSum"
        Me.SumButton.Size = New System.Drawing.Size(30, 22)
        Me.SumButton.TabIndex = 2
        Me.SumButton.Text = "M-"
        Me.SumButton.UseVisualStyleBackColor = True
        '
        'UpCButton
        '
        Me.UpCButton.Image = CType(resources.GetObject("txtRes.Image"), System.Drawing.Image)
        Me.UpCButton.Location = New System.Drawing.Point(97, 89)
        Me.UpCButton.Name = "btnUpC"
        Me.UpCButton.Size = New System.Drawing.Size(30, 27)
        Me.UpCButton.TabIndex = 9
        Me.UpCButton.UseVisualStyleBackColor = True
        '
        'MemoryClearButton
        '
        Me.MemoryClearButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MemoryClearButton.Location = New System.Drawing.Point(195, 66)
        Me.MemoryClearButton.Name = "btnMC"
        Me.MemoryClearButton.Size = New System.Drawing.Size(34, 22)
        Me.MemoryClearButton.TabIndex = 8
        Me.MemoryClearButton.Text = "MC"
        Me.MemoryClearButton.UseVisualStyleBackColor = True
        '
        'SecondValueBox
        '
        Me.SecondValueBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondValueBox.Location = New System.Drawing.Point(97, 40)
        Me.SecondValueBox.Name = "txtN2"
        Me.SecondValueBox.Size = New System.Drawing.Size(90, 22)
        Me.SecondValueBox.TabIndex = 1
        Me.SecondValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MemoryBox
        '
        Me.MemoryBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MemoryBox.Location = New System.Drawing.Point(137, 91)
        Me.MemoryBox.Name = "txtMem"
        Me.MemoryBox.ReadOnly = True
        Me.MemoryBox.Size = New System.Drawing.Size(91, 22)
        Me.MemoryBox.TabIndex = 152
        Me.MemoryBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FirstValueBox
        '
        Me.FirstValueBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstValueBox.Location = New System.Drawing.Point(97, 14)
        Me.FirstValueBox.Name = "txtN1"
        Me.FirstValueBox.Size = New System.Drawing.Size(90, 22)
        Me.FirstValueBox.TabIndex = 0
        Me.FirstValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MemorySecondButton
        '
        Me.MemorySecondButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MemorySecondButton.Location = New System.Drawing.Point(165, 66)
        Me.MemorySecondButton.Name = "btnM2"
        Me.MemorySecondButton.Size = New System.Drawing.Size(30, 22)
        Me.MemorySecondButton.TabIndex = 7
        Me.MemorySecondButton.Text = ""
        Me.MemorySecondButton.UseVisualStyleBackColor = True
        '
        'ResultBox
        '
        Me.ResultBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultBox.Location = New System.Drawing.Point(6, 91)
        Me.ResultBox.Name = "txtRes"
        Me.ResultBox.ReadOnly = True
        Me.ResultBox.Size = New System.Drawing.Size(90, 22)
        Me.ResultBox.TabIndex = 145
        Me.ResultBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MemoryFirstButton
        '
        Me.MemoryFirstButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MemoryFirstButton.Location = New System.Drawing.Point(135, 66)
        Me.MemoryFirstButton.Name = "btnM1"
        Me.MemoryFirstButton.Size = New System.Drawing.Size(30, 22)
        Me.MemoryFirstButton.TabIndex = 6
        Me.MemoryFirstButton.Text = ""
        Me.MemoryFirstButton.UseVisualStyleBackColor = True
        '
        'ResultCaption
        '
        Me.ResultCaption.AutoSize = True
        Me.ResultCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultCaption.Location = New System.Drawing.Point(408, 79)
        Me.ResultCaption.Name = "Label22"
        Me.ResultCaption.Size = New System.Drawing.Size(91, 13)
        Me.ResultCaption.TabIndex = 159
        Me.ResultCaption.Text = "Sold Quantity:"
        '
        'SellQuantityBox
        '
        Me.SellQuantityBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SellQuantityBox.Location = New System.Drawing.Point(505, 74)
        Me.SellQuantityBox.Name = "txtSQt"
        Me.SellQuantityBox.Size = New System.Drawing.Size(155, 22)
        Me.SellQuantityBox.TabIndex = 12
        Me.SellQuantityBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotalSoldCaption
        '
        Me.TotalSoldCaption.AutoSize = True
        Me.TotalSoldCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalSoldCaption.Location = New System.Drawing.Point(404, 125)
        Me.TotalSoldCaption.Name = "Label23"
        Me.TotalSoldCaption.Size = New System.Drawing.Size(95, 13)
        Me.TotalSoldCaption.TabIndex = 171
        Me.TotalSoldCaption.Text = "Total Quantity:"
        '
        'TotalSoldBox
        '
        Me.TotalSoldBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalSoldBox.Location = New System.Drawing.Point(505, 121)
        Me.TotalSoldBox.Name = "txtTSQt"
        Me.TotalSoldBox.ReadOnly = True
        Me.TotalSoldBox.Size = New System.Drawing.Size(155, 22)
        Me.TotalSoldBox.TabIndex = 170
        Me.TotalSoldBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SoldAverageCaption
        '
        Me.SoldAverageCaption.AutoSize = True
        Me.SoldAverageCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoldAverageCaption.Location = New System.Drawing.Point(402, 151)
        Me.SoldAverageCaption.Name = "Label24"
        Me.SoldAverageCaption.Size = New System.Drawing.Size(97, 13)
        Me.SoldAverageCaption.TabIndex = 169
        Me.SoldAverageCaption.Text = "Average Price:"
        '
        'SoldAverageBox
        '
        Me.SoldAverageBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoldAverageBox.Location = New System.Drawing.Point(505, 147)
        Me.SoldAverageBox.Name = "txtSAvg"
        Me.SoldAverageBox.ReadOnly = True
        Me.SoldAverageBox.Size = New System.Drawing.Size(155, 22)
        Me.SoldAverageBox.TabIndex = 168
        Me.SoldAverageBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SellClearButton
        '
        Me.SellClearButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SellClearButton.Location = New System.Drawing.Point(708, 73)
        Me.SellClearButton.Name = "btnSClear"
        Me.SellClearButton.Size = New System.Drawing.Size(42, 22)
        Me.SellClearButton.TabIndex = 14
        Me.SellClearButton.Text = "Clear"
        Me.SellClearButton.UseVisualStyleBackColor = True
        '
        'SellAddButton
        '
        Me.SellAddButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SellAddButton.Location = New System.Drawing.Point(665, 73)
        Me.SellAddButton.Name = "btnSAdd"
        Me.SellAddButton.Size = New System.Drawing.Size(42, 22)
        Me.SellAddButton.TabIndex = 13
        Me.SellAddButton.Text = "Add"
        Me.SellAddButton.UseVisualStyleBackColor = True
        '
        'BuyClearButton
        '
        Me.BuyClearButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuyClearButton.Location = New System.Drawing.Point(332, 73)
        Me.BuyClearButton.Name = "btnBClear"
        Me.BuyClearButton.Size = New System.Drawing.Size(42, 22)
        Me.BuyClearButton.TabIndex = 6
        Me.BuyClearButton.Text = "Clear"
        Me.BuyClearButton.UseVisualStyleBackColor = True
        '
        'BuyAddButton
        '
        Me.BuyAddButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuyAddButton.Location = New System.Drawing.Point(290, 73)
        Me.BuyAddButton.Name = "btnBAdd"
        Me.BuyAddButton.Size = New System.Drawing.Size(42, 22)
        Me.BuyAddButton.TabIndex = 5
        Me.BuyAddButton.Text = "Add"
        Me.BuyAddButton.UseVisualStyleBackColor = True
        '
        'TotalBoughtCaption
        '
        Me.TotalBoughtCaption.AutoSize = True
        Me.TotalBoughtCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalBoughtCaption.Location = New System.Drawing.Point(29, 120)
        Me.TotalBoughtCaption.Name = "Label25"
        Me.TotalBoughtCaption.Size = New System.Drawing.Size(95, 13)
        Me.TotalBoughtCaption.TabIndex = 177
        Me.TotalBoughtCaption.Text = "Total Quantity:"
        '
        'TotalBoughtBox
        '
        Me.TotalBoughtBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalBoughtBox.Location = New System.Drawing.Point(130, 116)
        Me.TotalBoughtBox.Name = "txtTBQt"
        Me.TotalBoughtBox.ReadOnly = True
        Me.TotalBoughtBox.Size = New System.Drawing.Size(155, 22)
        Me.TotalBoughtBox.TabIndex = 176
        Me.TotalBoughtBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BoughtAverageCaption
        '
        Me.BoughtAverageCaption.AutoSize = True
        Me.BoughtAverageCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoughtAverageCaption.Location = New System.Drawing.Point(31, 145)
        Me.BoughtAverageCaption.Name = "Label26"
        Me.BoughtAverageCaption.Size = New System.Drawing.Size(93, 13)
        Me.BoughtAverageCaption.TabIndex = 175
        Me.BoughtAverageCaption.Text = "Average Price:"
        '
        'BoughtAverageBox
        '
        Me.BoughtAverageBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoughtAverageBox.Location = New System.Drawing.Point(130, 142)
        Me.BoughtAverageBox.Name = "txtBAvg"
        Me.BoughtAverageBox.ReadOnly = True
        Me.BoughtAverageBox.Size = New System.Drawing.Size(155, 22)
        Me.BoughtAverageBox.TabIndex = 174
        Me.BoughtAverageBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TradesGrid
        '
        Me.TradesGrid.AllowUserToAddRows = False
        Me.TradesGrid.AllowUserToResizeColumns = False
        Me.TradesGrid.AllowUserToResizeRows = False
        Me.TradesGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TradesGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TradesGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.TradesGrid.ColumnHeadersHeight = 20
        Me.TradesGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.TradesGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdColumn, Me.CriteriaColumn, Me.RateColumn, Me.QuantityColumn})
        Me.TradesGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.TradesGrid.EnableHeadersVisualStyles = False
        Me.TradesGrid.GridColor = System.Drawing.SystemColors.ControlText
        Me.TradesGrid.Location = New System.Drawing.Point(272, 313)
        Me.TradesGrid.Name = "DGV"
        Me.TradesGrid.RowHeadersVisible = False
        Me.TradesGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.TradesGrid.ShowCellToolTips = False
        Me.TradesGrid.Size = New System.Drawing.Size(262, 150)
        Me.TradesGrid.TabIndex = 178
        '
        'IdColumn
        '
        Me.IdColumn.DataPropertyName = "ID"
        Me.IdColumn.HeaderText = "ID"
        Me.IdColumn.Name = "clmnID"
        Me.IdColumn.Visible = False
        '
        'CriteriaColumn
        '
        Me.CriteriaColumn.DataPropertyName = "Criteria"
        Me.CriteriaColumn.HeaderText = "Criteria"
        Me.CriteriaColumn.Name = "clmnCrit"
        Me.CriteriaColumn.Width = 80
        '
        'RateColumn
        '
        Me.RateColumn.DataPropertyName = "Rate"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        Me.RateColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.RateColumn.HeaderText = "Rate"
        Me.RateColumn.Name = "clmnRate"
        Me.RateColumn.Width = 80
        '
        'QuantityColumn
        '
        Me.QuantityColumn.DataPropertyName = "Quantity"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N0"
        Me.QuantityColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.QuantityColumn.HeaderText = "Quantity"
        Me.QuantityColumn.Name = "clmnQt"
        Me.QuantityColumn.Width = 80
        '
        'GridClearButton
        '
        Me.GridClearButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridClearButton.Location = New System.Drawing.Point(492, 469)
        Me.GridClearButton.Name = "btnGridClear"
        Me.GridClearButton.Size = New System.Drawing.Size(42, 22)
        Me.GridClearButton.TabIndex = 179
        Me.GridClearButton.Text = "Clear"
        Me.GridClearButton.UseVisualStyleBackColor = True
        '
        'frmTCalc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ExitButton
        Me.ClientSize = New System.Drawing.Size(800, 532)
        Me.Controls.Add(Me.GridClearButton)
        Me.Controls.Add(Me.TradesGrid)
        Me.Controls.Add(Me.BuyClearButton)
        Me.Controls.Add(Me.BuyAddButton)
        Me.Controls.Add(Me.TotalBoughtCaption)
        Me.Controls.Add(Me.TotalBoughtBox)
        Me.Controls.Add(Me.BoughtAverageCaption)
        Me.Controls.Add(Me.BoughtAverageBox)
        Me.Controls.Add(Me.SellClearButton)
        Me.Controls.Add(Me.SellAddButton)
        Me.Controls.Add(Me.TotalSoldCaption)
        Me.Controls.Add(Me.TotalSoldBox)
        Me.Controls.Add(Me.SoldAverageCaption)
        Me.Controls.Add(Me.SoldAverageBox)
        Me.Controls.Add(Me.ResultCaption)
        Me.Controls.Add(Me.SellQuantityBox)
        Me.Controls.Add(Me.BrokerageTwoCheck)
        Me.Controls.Add(Me.PriceGroupBox)
        Me.Controls.Add(Me.Up4Button)
        Me.Controls.Add(Me.Up3Button)
        Me.Controls.Add(Me.Up1Button)
        Me.Controls.Add(Me.Up2Button)
        Me.Controls.Add(Me.LotTotalCaption)
        Me.Controls.Add(Me.LastKeyBox)
        Me.Controls.Add(Me.FeeCaption)
        Me.Controls.Add(Me.LotBox)
        Me.Controls.Add(Me.TopMostCheck)
        Me.Controls.Add(Me.BrokerageOneCheck)
        Me.Controls.Add(Me.LastBalanceCaption)
        Me.Controls.Add(Me.LotCaption)
        Me.Controls.Add(Me.PriceCaption)
        Me.Controls.Add(Me.LastBrokerageBox)
        Me.Controls.Add(Me.LastQuantityBox)
        Me.Controls.Add(Me.LastTotalCaption)
        Me.Controls.Add(Me.LastBalanceBox)
        Me.Controls.Add(Me.LastTradePriceBox)
        Me.Controls.Add(Me.SellQuantityCaption)
        Me.Controls.Add(Me.SellBrokerageCaption)
        Me.Controls.Add(Me.ProfitCaption)
        Me.Controls.Add(Me.InvestmentCaption)
        Me.Controls.Add(Me.AverageCaption)
        Me.Controls.Add(Me.AvgSellCaption)
        Me.Controls.Add(Me.BuyAverageCaption)
        Me.Controls.Add(Me.SellTotalCaption)
        Me.Controls.Add(Me.SellRateCaption)
        Me.Controls.Add(Me.BuyBalanceCaption)
        Me.Controls.Add(Me.SellBalanceCaption)
        Me.Controls.Add(Me.BrokerageCaption)
        Me.Controls.Add(Me.ProfitPercentCaption)
        Me.Controls.Add(Me.BuyRateBox)
        Me.Controls.Add(Me.BuyQuantityBox)
        Me.Controls.Add(Me.CommissionBox)
        Me.Controls.Add(Me.InvestmentBox)
        Me.Controls.Add(Me.SellBalanceBox)
        Me.Controls.Add(Me.ProfitBox)
        Me.Controls.Add(Me.AvgSellRateBox)
        Me.Controls.Add(Me.SellTotalBox)
        Me.Controls.Add(Me.SellBrokerageBox)
        Me.Controls.Add(Me.SellRateBox)
        Me.Controls.Add(Me.BuyBalanceBox)
        Me.Controls.Add(Me.BuyQuantityCaption)
        Me.Controls.Add(Me.BuyRateCaption)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.BuyBreakEvenBox)
        Me.Controls.Add(Me.AvgBuyRateBox)
        Me.Controls.Add(Me.BuyTotalBox)
        Me.Controls.Add(Me.BuyBrokerageBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmTCalc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Trade Calculator "
        Me.PriceGroupBox.ResumeLayout(False)
        Me.PriceGroupBox.PerformLayout()
        CType(Me.TradesGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BuyBrokerageBox As System.Windows.Forms.TextBox
    Friend WithEvents BuyTotalBox As System.Windows.Forms.TextBox
    Friend WithEvents AvgBuyRateBox As System.Windows.Forms.TextBox
    Friend WithEvents BuyBreakEvenBox As System.Windows.Forms.TextBox
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents BuyRateCaption As System.Windows.Forms.Label
    Friend WithEvents BuyQuantityCaption As System.Windows.Forms.Label
    Friend WithEvents SellTotalBox As System.Windows.Forms.TextBox
    Friend WithEvents SellBrokerageBox As System.Windows.Forms.TextBox
    Friend WithEvents SellRateBox As System.Windows.Forms.TextBox
    Friend WithEvents BuyBalanceBox As System.Windows.Forms.TextBox
    Friend WithEvents SellBalanceBox As System.Windows.Forms.TextBox
    Friend WithEvents ProfitBox As System.Windows.Forms.TextBox
    Friend WithEvents AvgSellRateBox As System.Windows.Forms.TextBox
    Friend WithEvents BuyRateBox As System.Windows.Forms.TextBox
    Friend WithEvents BuyQuantityBox As System.Windows.Forms.TextBox
    Friend WithEvents CommissionBox As System.Windows.Forms.TextBox
    Friend WithEvents InvestmentBox As System.Windows.Forms.TextBox
    Friend WithEvents BrokerageCaption As System.Windows.Forms.Label
    Friend WithEvents ProfitPercentCaption As System.Windows.Forms.Label
    Friend WithEvents SellTotalCaption As System.Windows.Forms.Label
    Friend WithEvents SellRateCaption As System.Windows.Forms.Label
    Friend WithEvents BuyBalanceCaption As System.Windows.Forms.Label
    Friend WithEvents SellBalanceCaption As System.Windows.Forms.Label
    Friend WithEvents AverageCaption As System.Windows.Forms.Label
    Friend WithEvents AvgSellCaption As System.Windows.Forms.Label
    Friend WithEvents BuyAverageCaption As System.Windows.Forms.Label
    Friend WithEvents SellQuantityCaption As System.Windows.Forms.Label
    Friend WithEvents SellBrokerageCaption As System.Windows.Forms.Label
    Friend WithEvents ProfitCaption As System.Windows.Forms.Label
    Friend WithEvents InvestmentCaption As System.Windows.Forms.Label
    Friend WithEvents LastTradePriceBox As System.Windows.Forms.TextBox
    Friend WithEvents LotCaption As System.Windows.Forms.Label
    Friend WithEvents PriceCaption As System.Windows.Forms.Label
    Friend WithEvents LastBrokerageBox As System.Windows.Forms.TextBox
    Friend WithEvents LastQuantityBox As System.Windows.Forms.TextBox
    Friend WithEvents LastTotalCaption As System.Windows.Forms.Label
    Friend WithEvents LastBalanceBox As System.Windows.Forms.TextBox
    Friend WithEvents LastBalanceCaption As System.Windows.Forms.Label
    Friend WithEvents BrokerageOneCheck As System.Windows.Forms.CheckBox
    Friend WithEvents TopMostCheck As System.Windows.Forms.CheckBox
    Friend WithEvents FeeCaption As System.Windows.Forms.Label
    Friend WithEvents LotBox As System.Windows.Forms.TextBox
    Friend WithEvents LotTotalCaption As System.Windows.Forms.Label
    Friend WithEvents LastKeyBox As System.Windows.Forms.TextBox
    Friend WithEvents Up2Button As System.Windows.Forms.Button
    Friend WithEvents Up1Button As System.Windows.Forms.Button
    Friend WithEvents Up3Button As System.Windows.Forms.Button
    Friend WithEvents Up4Button As System.Windows.Forms.Button
    Friend WithEvents BrokerageTwoCheck As System.Windows.Forms.CheckBox
    Friend WithEvents PriceGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents UpCButton As System.Windows.Forms.Button
    Friend WithEvents MemoryClearButton As System.Windows.Forms.Button
    Friend WithEvents SecondValueBox As System.Windows.Forms.TextBox
    Friend WithEvents MemoryBox As System.Windows.Forms.TextBox
    Friend WithEvents FirstValueBox As System.Windows.Forms.TextBox
    Friend WithEvents MemorySecondButton As System.Windows.Forms.Button
    Friend WithEvents ResultBox As System.Windows.Forms.TextBox
    Friend WithEvents MemoryFirstButton As System.Windows.Forms.Button
    Friend WithEvents ResultCaption As System.Windows.Forms.Label
    Friend WithEvents SellQuantityBox As System.Windows.Forms.TextBox
    Friend WithEvents TotalSoldCaption As System.Windows.Forms.Label
    Friend WithEvents TotalSoldBox As System.Windows.Forms.TextBox
    Friend WithEvents SoldAverageCaption As System.Windows.Forms.Label
    Friend WithEvents SoldAverageBox As System.Windows.Forms.TextBox
    Friend WithEvents SellClearButton As System.Windows.Forms.Button
    Friend WithEvents SellAddButton As System.Windows.Forms.Button
    Friend WithEvents BuyClearButton As System.Windows.Forms.Button
    Friend WithEvents BuyAddButton As System.Windows.Forms.Button
    Friend WithEvents TotalBoughtCaption As System.Windows.Forms.Label
    Friend WithEvents TotalBoughtBox As System.Windows.Forms.TextBox
    Friend WithEvents BoughtAverageCaption As System.Windows.Forms.Label
    Friend WithEvents BoughtAverageBox As System.Windows.Forms.TextBox
    Friend WithEvents TradesGrid As System.Windows.Forms.DataGridView
    Friend WithEvents IdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CriteriaColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GridClearButton As System.Windows.Forms.Button
    Friend WithEvents DivideButton As System.Windows.Forms.Button
    Friend WithEvents MultiplyButton As System.Windows.Forms.Button
    Friend WithEvents SubtractButton As System.Windows.Forms.Button
    Friend WithEvents SumButton As System.Windows.Forms.Button
    Friend WithEvents MemoryCaption As System.Windows.Forms.Label
    Friend WithEvents MemoryTotalCaption As System.Windows.Forms.Label
End Class
