Option Strict Off
Option Explicit On
Partial Public Class frmPF
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
		
	Friend WithEvents btnPrint As System.Windows.Forms.Button
	Friend WithEvents txtTotalProfit As System.Windows.Forms.TextBox
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.groupBox1 = New System.Windows.Forms.GroupBox
		Me.label1 = New System.Windows.Forms.Label
		Me.cmbAccount = New System.Windows.Forms.ComboBox
		Me.label2 = New System.Windows.Forms.Label
		Me.cmbScrip = New System.Windows.Forms.ComboBox
		Me.label3 = New System.Windows.Forms.Label
		Me.cmbShow = New System.Windows.Forms.ComboBox
		Me.label4 = New System.Windows.Forms.Label
		Me.dtpFrom = New System.Windows.Forms.DateTimePicker
		Me.label5 = New System.Windows.Forms.Label
		Me.dtpTo = New System.Windows.Forms.DateTimePicker
		Me.label6 = New System.Windows.Forms.Label
		Me.txtTrail = New System.Windows.Forms.TextBox
		Me.label8 = New System.Windows.Forms.Label
		Me.txtPTarget = New System.Windows.Forms.TextBox
		Me.label9 = New System.Windows.Forms.Label
		Me.cmbStep = New System.Windows.Forms.ComboBox
		Me.btnRefresh = New System.Windows.Forms.Button
		Me.lnkReset = New System.Windows.Forms.LinkLabel
		Me.label11 = New System.Windows.Forms.Label
		Me.lblCommissionR = New System.Windows.Forms.Label
		Me.btnTradeCheck = New System.Windows.Forms.Button
		Me.tabControl1 = New System.Windows.Forms.TabControl
		Me.tabPage1 = New System.Windows.Forms.TabPage
		Me.dgvHoldings = New System.Windows.Forms.DataGridView
		Me.dgvCart = New System.Windows.Forms.DataGridView
		Me.tabPage2 = New System.Windows.Forms.TabPage
		Me.dgvMain2 = New System.Windows.Forms.DataGridView
		Me.dgvYearly = New System.Windows.Forms.DataGridView
		Me.label12 = New System.Windows.Forms.Label
		Me.txtTotalBuy = New System.Windows.Forms.TextBox
		Me.label13 = New System.Windows.Forms.Label
		Me.txtTotalCurrentValue = New System.Windows.Forms.TextBox
		Me.label14 = New System.Windows.Forms.Label
		Me.txtTotalRealised = New System.Windows.Forms.TextBox
		Me.label17 = New System.Windows.Forms.Label
		Me.txtTotalUnrealised = New System.Windows.Forms.TextBox
		Me.label19 = New System.Windows.Forms.Label
		Me.txtTotResult = New System.Windows.Forms.TextBox
		Me.txtTotalProfit = New System.Windows.Forms.TextBox
		Me.txtTotalQuantity = New System.Windows.Forms.TextBox
		Me.txtSyreRenmount = New System.Windows.Forms.TextBox
		Me.lblCredit = New System.Windows.Forms.Label
		Me.lblGrandTotal = New System.Windows.Forms.Label
		Me.lblTotalPurchase = New System.Windows.Forms.Label
		Me.lblInvested = New System.Windows.Forms.Label
		Me.lblAsStop = New System.Windows.Forms.Label
		Me.cmbPrint = New System.Windows.Forms.ComboBox
		Me.btnPrint = New System.Windows.Forms.Button
		Me.btnPrint2 = New System.Windows.Forms.Button
		Me.btnExportHtml = New System.Windows.Forms.Button
		Me.btnUpload = New System.Windows.Forms.Button
		Me.btnSms = New System.Windows.Forms.Button
		Me.btnExit = New System.Windows.Forms.Button
		Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.groupBox1.SuspendLayout()
		Me.tabControl1.SuspendLayout()
		Me.tabPage1.SuspendLayout()
		Me.tabPage2.SuspendLayout()
		CType(Me.dgvHoldings, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.dgvCart, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.dgvMain2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.dgvYearly, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'groupBox1: the filters, the trail and target settings, the commission rate
		'
		Me.groupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.groupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.label1, Me.cmbAccount, Me.label2, Me.cmbScrip, Me.label3, Me.cmbShow, Me.label4, Me.dtpFrom, Me.label5, Me.dtpTo, _
			Me.label6, Me.txtTrail, Me.label8, Me.txtPTarget, Me.label9, Me.cmbStep, Me.btnRefresh, Me.lnkReset, Me.label11, Me.lblCommissionR, Me.btnTradeCheck})
		Me.groupBox1.Location = New System.Drawing.Point(8, 4)
		Me.groupBox1.Name = "groupBox1"
		Me.groupBox1.Size = New System.Drawing.Size(944, 82)
		Me.groupBox1.TabIndex = 0
		Me.groupBox1.TabStop = False
		Me.label1.Location = New System.Drawing.Point(8, 20) : Me.label1.Name = "label1" : Me.label1.Size = New System.Drawing.Size(60, 21) : Me.label1.Text = "Account"
		Me.cmbAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbAccount.Location = New System.Drawing.Point(70, 17) : Me.cmbAccount.Name = "cmbAccount" : Me.cmbAccount.Size = New System.Drawing.Size(130, 21) : Me.cmbAccount.TabIndex = 1
		Me.label2.Location = New System.Drawing.Point(210, 20) : Me.label2.Name = "label2" : Me.label2.Size = New System.Drawing.Size(40, 21) : Me.label2.Text = "Scrip"
		Me.cmbScrip.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbScrip.Location = New System.Drawing.Point(252, 17) : Me.cmbScrip.Name = "cmbScrip" : Me.cmbScrip.Size = New System.Drawing.Size(130, 21) : Me.cmbScrip.TabIndex = 2
		Me.label3.Location = New System.Drawing.Point(392, 20) : Me.label3.Name = "label3" : Me.label3.Size = New System.Drawing.Size(44, 21) : Me.label3.Text = "Status"
		Me.cmbShow.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbShow.Items.AddRange(New Object() {"All", "Leased", "Assignment", "Partial_Leased", "Sold"})
		Me.cmbShow.Location = New System.Drawing.Point(438, 17) : Me.cmbShow.Name = "cmbShow" : Me.cmbShow.Size = New System.Drawing.Size(110, 21) : Me.cmbShow.TabIndex = 3
		Me.label4.Location = New System.Drawing.Point(558, 20) : Me.label4.Name = "label4" : Me.label4.Size = New System.Drawing.Size(38, 21) : Me.label4.Text = "From"
		Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.dtpFrom.Location = New System.Drawing.Point(598, 17) : Me.dtpFrom.Name = "dtpFrom" : Me.dtpFrom.Size = New System.Drawing.Size(100, 20) : Me.dtpFrom.TabIndex = 4
		Me.label5.Location = New System.Drawing.Point(706, 20) : Me.label5.Name = "label5" : Me.label5.Size = New System.Drawing.Size(24, 21) : Me.label5.Text = "To"
		Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.dtpTo.Location = New System.Drawing.Point(732, 17) : Me.dtpTo.Name = "dtpTo" : Me.dtpTo.Size = New System.Drawing.Size(100, 20) : Me.dtpTo.TabIndex = 5
		Me.label6.Location = New System.Drawing.Point(8, 52) : Me.label6.Name = "label6" : Me.label6.Size = New System.Drawing.Size(60, 21) : Me.label6.Text = "Trail %"
		Me.txtTrail.Location = New System.Drawing.Point(70, 49) : Me.txtTrail.Name = "txtTrail" : Me.txtTrail.Size = New System.Drawing.Size(60, 20) : Me.txtTrail.TabIndex = 6
		Me.label8.Location = New System.Drawing.Point(140, 52) : Me.label8.Name = "label8" : Me.label8.Size = New System.Drawing.Size(60, 21) : Me.label8.Text = "Target %"
		Me.txtPTarget.Location = New System.Drawing.Point(202, 49) : Me.txtPTarget.Name = "txtPTarget" : Me.txtPTarget.Size = New System.Drawing.Size(60, 20) : Me.txtPTarget.TabIndex = 7
		Me.label9.Location = New System.Drawing.Point(272, 52) : Me.label9.Name = "label9" : Me.label9.Size = New System.Drawing.Size(44, 21) : Me.label9.Text = "Stop at"
		Me.cmbStep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbStep.Items.AddRange(New Object() {"Selling price", "Buying price"})
		Me.cmbStep.Location = New System.Drawing.Point(318, 49) : Me.cmbStep.Name = "cmbStep" : Me.cmbStep.Size = New System.Drawing.Size(110, 21) : Me.cmbStep.TabIndex = 8
		Me.btnRefresh.Location = New System.Drawing.Point(438, 47) : Me.btnRefresh.Name = "btnRefresh" : Me.btnRefresh.Size = New System.Drawing.Size(75, 24) : Me.btnRefresh.TabIndex = 9 : Me.btnRefresh.Text = "Save"
		Me.lnkReset.Location = New System.Drawing.Point(520, 52) : Me.lnkReset.Name = "lnkReset" : Me.lnkReset.Size = New System.Drawing.Size(50, 21) : Me.lnkReset.TabIndex = 10 : Me.lnkReset.TabStop = True : Me.lnkReset.Text = "Reset"
		Me.label11.Location = New System.Drawing.Point(578, 52) : Me.label11.Name = "label11" : Me.label11.Size = New System.Drawing.Size(70, 21) : Me.label11.Text = "Commission"
		Me.lblCommissionR.Location = New System.Drawing.Point(650, 52) : Me.lblCommissionR.Name = "lblCommissionR" : Me.lblCommissionR.Size = New System.Drawing.Size(60, 21)
		Me.btnTradeCheck.Location = New System.Drawing.Point(732, 47) : Me.btnTradeCheck.Name = "btnTradeCheck" : Me.btnTradeCheck.Size = New System.Drawing.Size(100, 24) : Me.btnTradeCheck.TabIndex = 11 : Me.btnTradeCheck.Text = "Calculator"
		'
		'tabControl1: holdings and trades on the first page, monthly and yearly results on the second
		'
		Me.tabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tabControl1.Controls.Add(Me.tabPage1)
		Me.tabControl1.Controls.Add(Me.tabPage2)
		Me.tabControl1.Location = New System.Drawing.Point(8, 90)
		Me.tabControl1.Name = "tabControl1"
		Me.tabControl1.SelectedIndex = 0
		Me.tabControl1.Size = New System.Drawing.Size(944, 400)
		Me.tabControl1.TabIndex = 12
		Me.tabPage1.Controls.Add(Me.dgvCart)
		Me.tabPage1.Controls.Add(Me.dgvHoldings)
		Me.tabPage1.Name = "tabPage1"
		Me.tabPage1.Text = "Holdings and Trades"
		Me.tabPage1.UseVisualStyleBackColor = True
		Me.tabPage2.Controls.Add(Me.dgvYearly)
		Me.tabPage2.Controls.Add(Me.dgvMain2)
		Me.tabPage2.Name = "tabPage2"
		Me.tabPage2.Text = "Monthly and Yearly"
		Me.tabPage2.UseVisualStyleBackColor = True
		For Each grid As System.Windows.Forms.DataGridView In New System.Windows.Forms.DataGridView() {Me.dgvHoldings, Me.dgvCart, Me.dgvMain2, Me.dgvYearly}
			grid.AllowUserToAddRows = False
			grid.AllowUserToDeleteRows = False
			grid.ReadOnly = True
			grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Next
		Me.dgvHoldings.Dock = System.Windows.Forms.DockStyle.Top : Me.dgvHoldings.Name = "dgvHoldings" : Me.dgvHoldings.Size = New System.Drawing.Size(936, 180) : Me.dgvHoldings.TabIndex = 0
		Me.dgvCart.Dock = System.Windows.Forms.DockStyle.Fill : Me.dgvCart.Name = "dgvCart" : Me.dgvCart.TabIndex = 1
		Me.dgvMain2.Dock = System.Windows.Forms.DockStyle.Left : Me.dgvMain2.Name = "dgvMain2" : Me.dgvMain2.Size = New System.Drawing.Size(468, 374) : Me.dgvMain2.TabIndex = 0
		Me.dgvYearly.Dock = System.Windows.Forms.DockStyle.Fill : Me.dgvYearly.Name = "dgvYearly" : Me.dgvYearly.TabIndex = 1
		'
		'The totals, and the buttons below the grids
		'
		Me.label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.label12.Location = New System.Drawing.Point(8, 498) : Me.label12.Name = "label12" : Me.label12.Size = New System.Drawing.Size(110, 16) : Me.label12.Text = "Total Buy"
		Me.txtTotalBuy.Anchor = Me.label12.Anchor : Me.txtTotalBuy.ReadOnly = True
		Me.txtTotalBuy.Location = New System.Drawing.Point(8, 516) : Me.txtTotalBuy.Name = "txtTotalBuy" : Me.txtTotalBuy.Size = New System.Drawing.Size(110, 20) : Me.txtTotalBuy.TabIndex = 13
		Me.label13.Anchor = Me.label12.Anchor
		Me.label13.Location = New System.Drawing.Point(124, 498) : Me.label13.Name = "label13" : Me.label13.Size = New System.Drawing.Size(110, 16) : Me.label13.Text = "Current Value"
		Me.txtTotalCurrentValue.Anchor = Me.label12.Anchor : Me.txtTotalCurrentValue.ReadOnly = True
		Me.txtTotalCurrentValue.Location = New System.Drawing.Point(124, 516) : Me.txtTotalCurrentValue.Name = "txtTotalCurrentValue" : Me.txtTotalCurrentValue.Size = New System.Drawing.Size(110, 20) : Me.txtTotalCurrentValue.TabIndex = 14
		Me.label14.Anchor = Me.label12.Anchor
		Me.label14.Location = New System.Drawing.Point(240, 498) : Me.label14.Name = "label14" : Me.label14.Size = New System.Drawing.Size(110, 16) : Me.label14.Text = "Realised"
		Me.txtTotalRealised.Anchor = Me.label12.Anchor : Me.txtTotalRealised.ReadOnly = True
		Me.txtTotalRealised.Location = New System.Drawing.Point(240, 516) : Me.txtTotalRealised.Name = "txtTotalRealised" : Me.txtTotalRealised.Size = New System.Drawing.Size(110, 20) : Me.txtTotalRealised.TabIndex = 15
		Me.label17.Anchor = Me.label12.Anchor
		Me.label17.Location = New System.Drawing.Point(356, 498) : Me.label17.Name = "label17" : Me.label17.Size = New System.Drawing.Size(110, 16) : Me.label17.Text = "Unrealised"
		Me.txtTotalUnrealised.Anchor = Me.label12.Anchor : Me.txtTotalUnrealised.ReadOnly = True
		Me.txtTotalUnrealised.Location = New System.Drawing.Point(356, 516) : Me.txtTotalUnrealised.Name = "txtTotalUnrealised" : Me.txtTotalUnrealised.Size = New System.Drawing.Size(110, 20) : Me.txtTotalUnrealised.TabIndex = 16
		Me.label19.Anchor = Me.label12.Anchor
		Me.label19.Location = New System.Drawing.Point(472, 498) : Me.label19.Name = "label19" : Me.label19.Size = New System.Drawing.Size(110, 16) : Me.label19.Text = "Result"
		Me.txtTotResult.Anchor = Me.label12.Anchor : Me.txtTotResult.ReadOnly = True
		Me.txtTotResult.Location = New System.Drawing.Point(472, 516) : Me.txtTotResult.Name = "txtTotResult" : Me.txtTotResult.Size = New System.Drawing.Size(110, 20) : Me.txtTotResult.TabIndex = 17
		Me.txtTotalProfit.Anchor = Me.label12.Anchor : Me.txtTotalProfit.ReadOnly = True
		Me.txtTotalProfit.Location = New System.Drawing.Point(588, 516) : Me.txtTotalProfit.Name = "txtTotalProfit" : Me.txtTotalProfit.Size = New System.Drawing.Size(70, 20) : Me.txtTotalProfit.TabIndex = 18
		Me.txtTotalQuantity.Anchor = Me.label12.Anchor : Me.txtTotalQuantity.ReadOnly = True
		Me.txtTotalQuantity.Location = New System.Drawing.Point(664, 516) : Me.txtTotalQuantity.Name = "txtTotalQuantity" : Me.txtTotalQuantity.Size = New System.Drawing.Size(70, 20) : Me.txtTotalQuantity.TabIndex = 19
		Me.txtSyreRenmount.Anchor = Me.label12.Anchor : Me.txtSyreRenmount.ReadOnly = True
		Me.txtSyreRenmount.Location = New System.Drawing.Point(740, 516) : Me.txtSyreRenmount.Name = "txtSyreRenmount" : Me.txtSyreRenmount.Size = New System.Drawing.Size(110, 20) : Me.txtSyreRenmount.TabIndex = 20
		For Each value As System.Windows.Forms.Label In New System.Windows.Forms.Label() {Me.lblCredit, Me.lblGrandTotal, Me.lblTotalPurchase, Me.lblInvested, Me.lblAsStop}
			value.Anchor = Me.label12.Anchor
			value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
			value.Size = New System.Drawing.Size(140, 20)
		Next
		Me.lblCredit.Location = New System.Drawing.Point(8, 544) : Me.lblCredit.Name = "lblCredit"
		Me.lblGrandTotal.Location = New System.Drawing.Point(154, 544) : Me.lblGrandTotal.Name = "lblGrandTotal"
		Me.lblTotalPurchase.Location = New System.Drawing.Point(300, 544) : Me.lblTotalPurchase.Name = "lblTotalPurchase"
		Me.lblInvested.Location = New System.Drawing.Point(446, 544) : Me.lblInvested.Name = "lblInvested"
		Me.lblAsStop.Location = New System.Drawing.Point(592, 544) : Me.lblAsStop.Name = "lblAsStop"
		Me.cmbPrint.Anchor = Me.label12.Anchor
		Me.cmbPrint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbPrint.Items.AddRange(New Object() {"Holdings", "Trades", "Monthly Results", "Yearly Results"})
		Me.cmbPrint.Location = New System.Drawing.Point(8, 574) : Me.cmbPrint.Name = "cmbPrint" : Me.cmbPrint.Size = New System.Drawing.Size(130, 21) : Me.cmbPrint.TabIndex = 21
		Dim buttons() As System.Windows.Forms.Button = {Me.btnPrint, Me.btnPrint2, Me.btnExportHtml, Me.btnUpload, Me.btnSms, Me.btnExit}
		Dim captions() As String = {"Print", "Preview", "Export", "Upload", "SMS Alert", "Exit"}
		For i As Integer = 0 To buttons.Length - 1
			buttons(i).Anchor = Me.label12.Anchor
			buttons(i).Location = New System.Drawing.Point(146 + i * 84, 572)
			buttons(i).Size = New System.Drawing.Size(80, 24)
			buttons(i).TabIndex = 22 + i
			buttons(i).Text = captions(i)
			buttons(i).UseVisualStyleBackColor = True
		Next
		Me.btnPrint.Name = "btnPrint" : Me.btnPrint2.Name = "btnPrint2" : Me.btnExportHtml.Name = "btnExportHtml"
		Me.btnUpload.Name = "btnUpload" : Me.btnSms.Name = "btnSms" : Me.btnExit.Name = "btnExit"
		'
		'frmPF
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(960, 604)
		Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.groupBox1, Me.tabControl1, Me.label12, Me.txtTotalBuy, Me.label13, Me.txtTotalCurrentValue, Me.label14, Me.txtTotalRealised, _
			Me.label17, Me.txtTotalUnrealised, Me.label19, Me.txtTotResult, Me.txtTotalProfit, Me.txtTotalQuantity, Me.txtSyreRenmount, Me.lblCredit, Me.lblGrandTotal, Me.lblTotalPurchase, _
			Me.lblInvested, Me.lblAsStop, Me.cmbPrint, Me.btnPrint, Me.btnPrint2, Me.btnExportHtml, Me.btnUpload, Me.btnSms, Me.btnExit})
		Me.Name = "frmPF"
		Me.Text = "Syreren : Portfolio"
		Me.groupBox1.ResumeLayout(False)
		Me.tabControl1.ResumeLayout(False)
		Me.tabPage1.ResumeLayout(False)
		Me.tabPage2.ResumeLayout(False)
		CType(Me.dgvHoldings, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.dgvCart, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.dgvMain2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.dgvYearly, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
