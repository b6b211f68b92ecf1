<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDivCalc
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDivCalc))
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnCalc = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtRate = New System.Windows.Forms.TextBox
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.cmbCNam = New System.Windows.Forms.ComboBox
        Me.chkCash = New System.Windows.Forms.CheckBox
        Me.chkStock = New System.Windows.Forms.CheckBox
        Me.chkRt = New System.Windows.Forms.CheckBox
        Me.btnClear = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtCash = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtStock = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtURt = New System.Windows.Forms.TextBox
        Me.txtLRt = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblFV = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtTax = New System.Windows.Forms.TextBox
        Me.chkCom = New System.Windows.Forms.CheckBox
        Me.lblBPrc = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblBCom = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblPayCashDiv = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblStockNo = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.lblCashDiv = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.lblTTax = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.lblSCPrc = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.lblRtCPrc = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.lblRtStockPrc = New System.Windows.Forms.Label
        Me.lbl34 = New System.Windows.Forms.Label
        Me.lblRtStockNo = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtPrem = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblCPrc = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.lblRtBalance = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtCom = New System.Windows.Forms.TextBox
        Me.txtLTP = New System.Windows.Forms.TextBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.lblNetAsset = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblBrok = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblProfitRate = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.lblProfit = New System.Windows.Forms.Label
        Me.lblAsset = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblProfitLoss = New System.Windows.Forms.Label
        Me.lblTotStock = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(252, 205)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(79, 24)
        Me.btnExit.TabIndex = 16
        Me.btnExit.Text = "Exit"
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnCalc
        '
        Me.btnCalc.Image = ImageResources.Calculator
        Me.btnCalc.Location = New System.Drawing.Point(252, 131)
        Me.btnCalc.Name = "btnCalc"
        Me.btnCalc.Size = New System.Drawing.Size(79, 24)
        Me.btnCalc.TabIndex = 14
        Me.btnCalc.Text = "Calc"
        Me.btnCalc.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCalc.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(13, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 13)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "Cash Dividend %"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(204, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 13)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "Tax Rate"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(8, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 13)
        Me.Label7.TabIndex = 52
        Me.Label7.Text = "Price"
        '
        'txtRate
        '
        Me.txtRate.Location = New System.Drawing.Point(105, 16)
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Size = New System.Drawing.Size(73, 20)
        Me.txtRate.TabIndex = 3
        Me.txtRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(258, 16)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(83, 20)
        Me.txtAmount.TabIndex = 4
        Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbCNam
        '
        Me.cmbCNam.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCNam.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCNam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCNam.FormattingEnabled = True
        Me.cmbCNam.Location = New System.Drawing.Point(44, 15)
        Me.cmbCNam.Name = "cmbCNam"
        Me.cmbCNam.Size = New System.Drawing.Size(99, 21)
        Me.cmbCNam.TabIndex = 0
        '
        'chkCash
        '
        Me.chkCash.AutoSize = True
        Me.chkCash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCash.ForeColor = System.Drawing.Color.Red
        Me.chkCash.Location = New System.Drawing.Point(13, 14)
        Me.chkCash.Name = "chkCash"
        Me.chkCash.Size = New System.Drawing.Size(62, 20)
        Me.chkCash.TabIndex = 6
        Me.chkCash.Text = "Cash"
        Me.chkCash.UseVisualStyleBackColor = True
        '
        'chkStock
        '
        Me.chkStock.AutoSize = True
        Me.chkStock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStock.ForeColor = System.Drawing.Color.Red
        Me.chkStock.Location = New System.Drawing.Point(13, 54)
        Me.chkStock.Name = "chkStock"
        Me.chkStock.Size = New System.Drawing.Size(66, 20)
        Me.chkStock.TabIndex = 8
        Me.chkStock.Text = "Stock"
        Me.chkStock.UseVisualStyleBackColor = True
        '
        'chkRt
        '
        Me.chkRt.AutoSize = True
        Me.chkRt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRt.ForeColor = System.Drawing.Color.Red
        Me.chkRt.Location = New System.Drawing.Point(13, 93)
        Me.chkRt.Name = "chkRt"
        Me.chkRt.Size = New System.Drawing.Size(63, 20)
        Me.chkRt.TabIndex = 10
        Me.chkRt.Text = "Right"
        Me.chkRt.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Image = ImageResources.Refresh
        Me.btnClear.Location = New System.Drawing.Point(252, 168)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(79, 24)
        Me.btnClear.TabIndex = 15
        Me.btnClear.Text = "Clear"
        Me.btnClear.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(126, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 13)
        Me.Label3.TabIndex = 84
        Me.Label3.Text = ""
        '
        'txtCash
        '
        Me.txtCash.Location = New System.Drawing.Point(79, 15)
        Me.txtCash.Name = "txtCash"
        Me.txtCash.Size = New System.Drawing.Size(46, 20)
        Me.txtCash.TabIndex = 7
        Me.txtCash.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(127, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 13)
        Me.Label4.TabIndex = 86
        Me.Label4.Text = ""
        '
        'txtStock
        '
        Me.txtStock.Location = New System.Drawing.Point(79, 53)
        Me.txtStock.Name = "txtStock"
        Me.txtStock.Size = New System.Drawing.Size(46, 20)
        Me.txtStock.TabIndex = 9
        Me.txtStock.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(114, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 24)
        Me.Label5.TabIndex = 88
        Me.Label5.Text = ""
        '
        'txtURt
        '
        Me.txtURt.Location = New System.Drawing.Point(79, 92)
        Me.txtURt.Name = "txtURt"
        Me.txtURt.Size = New System.Drawing.Size(31, 20)
        Me.txtURt.TabIndex = 11
        Me.txtURt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLRt
        '
        Me.txtLRt.Location = New System.Drawing.Point(134, 92)
        Me.txtLRt.Name = "txtLRt"
        Me.txtLRt.Size = New System.Drawing.Size(31, 20)
        Me.txtLRt.TabIndex = 12
        Me.txtLRt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(8, 47)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(136, 13)
        Me.Label9.TabIndex = 90
        Me.Label9.Text = "Price Range (Stock -> Right)"
        '
        'lblFV
        '
        Me.lblFV.AutoSize = True
        Me.lblFV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFV.ForeColor = System.Drawing.Color.Black
        Me.lblFV.Location = New System.Drawing.Point(112, 69)
        Me.lblFV.Name = "lblFV"
        Me.lblFV.Size = New System.Drawing.Size(22, 13)
        Me.lblFV.TabIndex = 93
        Me.lblFV.Text = "FV"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(8, 69)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(106, 13)
        Me.Label13.TabIndex = 92
        Me.Label13.Text = "Latest Market Price"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(8, 137)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(56, 13)
        Me.Label15.TabIndex = 94
        Me.Label15.Text = "Tax Rate"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(121, 137)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 13)
        Me.Label16.TabIndex = 97
        Me.Label16.Text = "Brokerage"
        '
        'txtTax
        '
        Me.txtTax.Location = New System.Drawing.Point(177, 135)
        Me.txtTax.Name = "txtTax"
        Me.txtTax.Size = New System.Drawing.Size(36, 20)
        Me.txtTax.TabIndex = 2
        Me.txtTax.Text = "10"
        Me.txtTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkCom
        '
        Me.chkCom.AutoSize = True
        Me.chkCom.Location = New System.Drawing.Point(105, 42)
        Me.chkCom.Name = "chkCom"
        Me.chkCom.Size = New System.Drawing.Size(162, 17)
        Me.chkCom.TabIndex = 5
        Me.chkCom.Text = "If Cash@1% + Stock@2% B.Com"
        Me.chkCom.UseVisualStyleBackColor = True
        '
        'lblBPrc
        '
        Me.lblBPrc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBPrc.ForeColor = System.Drawing.Color.Black
        Me.lblBPrc.Location = New System.Drawing.Point(199, 98)
        Me.lblBPrc.Name = "lblBPrc"
        Me.lblBPrc.Size = New System.Drawing.Size(99, 13)
        Me.lblBPrc.TabIndex = 102
        Me.lblBPrc.Text = "Buy Price"
        Me.lblBPrc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(105, 97)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(96, 13)
        Me.Label14.TabIndex = 101
        Me.Label14.Text = "Buy Commission"
        '
        'lblBCom
        '
        Me.lblBCom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBCom.ForeColor = System.Drawing.Color.Black
        Me.lblBCom.Location = New System.Drawing.Point(199, 74)
        Me.lblBCom.Name = "lblBCom"
        Me.lblBCom.Size = New System.Drawing.Size(99, 13)
        Me.lblBCom.TabIndex = 104
        Me.lblBCom.Text = "Buy Commission"
        Me.lblBCom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(94, 73)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(107, 13)
        Me.Label18.TabIndex = 103
        Me.Label18.Text = "Sell Price + Com"
        '
        'lblPayCashDiv
        '
        Me.lblPayCashDiv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayCashDiv.ForeColor = System.Drawing.Color.Black
        Me.lblPayCashDiv.Location = New System.Drawing.Point(199, 71)
        Me.lblPayCashDiv.Name = "lblPayCashDiv"
        Me.lblPayCashDiv.Size = New System.Drawing.Size(99, 13)
        Me.lblPayCashDiv.TabIndex = 118
        Me.lblPayCashDiv.Text = "Pay Cash Div."
        Me.lblPayCashDiv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(28, 71)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(173, 13)
        Me.Label19.TabIndex = 117
        Me.Label19.Text = "Right Cash Dividend for No ="
        '
        'lblStockNo
        '
        Me.lblStockNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStockNo.ForeColor = System.Drawing.Color.Black
        Me.lblStockNo.Location = New System.Drawing.Point(199, 28)
        Me.lblStockNo.Name = "lblStockNo"
        Me.lblStockNo.Size = New System.Drawing.Size(99, 13)
        Me.lblStockNo.TabIndex = 116
        Me.lblStockNo.Text = "Stock No."
        Me.lblStockNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(71, 27)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(130, 13)
        Me.Label22.TabIndex = 115
        Me.Label22.Text = "1 Right<=No of Stock>2"
        '
        'lblCashDiv
        '
        Me.lblCashDiv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCashDiv.ForeColor = System.Drawing.Color.Black
        Me.lblCashDiv.Location = New System.Drawing.Point(199, 25)
        Me.lblCashDiv.Name = "lblCashDiv"
        Me.lblCashDiv.Size = New System.Drawing.Size(99, 13)
        Me.lblCashDiv.TabIndex = 114
        Me.lblCashDiv.Text = "Cash Div"
        Me.lblCashDiv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(77, 25)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(124, 13)
        Me.Label24.TabIndex = 113
        Me.Label24.Text = "Cash Dividend(Tax Tot):"
        '
        'lblTTax
        '
        Me.lblTTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTTax.ForeColor = System.Drawing.Color.Black
        Me.lblTTax.Location = New System.Drawing.Point(199, 48)
        Me.lblTTax.Name = "lblTTax"
        Me.lblTTax.Size = New System.Drawing.Size(99, 13)
        Me.lblTTax.TabIndex = 112
        Me.lblTTax.Text = "Total Tax"
        Me.lblTTax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(138, 48)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(63, 13)
        Me.Label26.TabIndex = 111
        Me.Label26.Text = "Tax On - Tot"
        '
        'lblSCPrc
        '
        Me.lblSCPrc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSCPrc.ForeColor = System.Drawing.Color.Black
        Me.lblSCPrc.Location = New System.Drawing.Point(199, 49)
        Me.lblSCPrc.Name = "lblSCPrc"
        Me.lblSCPrc.Size = New System.Drawing.Size(99, 13)
        Me.lblSCPrc.TabIndex = 122
        Me.lblSCPrc.Text = "Share Cp"
        Me.lblSCPrc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(85, 50)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(116, 13)
        Me.Label27.TabIndex = 121
        Me.Label27.Text = "Right Common Price"
        '
        'lblRtCPrc
        '
        Me.lblRtCPrc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRtCPrc.ForeColor = System.Drawing.Color.Black
        Me.lblRtCPrc.Location = New System.Drawing.Point(199, 71)
        Me.lblRtCPrc.Name = "lblRtCPrc"
        Me.lblRtCPrc.Size = New System.Drawing.Size(99, 13)
        Me.lblRtCPrc.TabIndex = 130
        Me.lblRtCPrc.Text = "Const. Price"
        Me.lblRtCPrc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(85, 70)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(116, 13)
        Me.Label28.TabIndex = 129
        Me.Label28.Text = "Right Common Price"
        '
        'lblRtStockPrc
        '
        Me.lblRtStockPrc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRtStockPrc.ForeColor = System.Drawing.Color.Black
        Me.lblRtStockPrc.Location = New System.Drawing.Point(199, 48)
        Me.lblRtStockPrc.Name = "lblRtStockPrc"
        Me.lblRtStockPrc.Size = New System.Drawing.Size(99, 13)
        Me.lblRtStockPrc.TabIndex = 128
        Me.lblRtStockPrc.Text = "Cash No. Price"
        Me.lblRtStockPrc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl34
        '
        Me.lbl34.AutoSize = True
        Me.lbl34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl34.ForeColor = System.Drawing.Color.Black
        Me.lbl34.Location = New System.Drawing.Point(92, 47)
        Me.lbl34.Name = "lbl34"
        Me.lbl34.Size = New System.Drawing.Size(108, 13)
        Me.lbl34.TabIndex = 127
        Me.lbl34.Text = "Right No of Price"
        '
        'lblRtStockNo
        '
        Me.lblRtStockNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRtStockNo.ForeColor = System.Drawing.Color.Black
        Me.lblRtStockNo.Location = New System.Drawing.Point(199, 24)
        Me.lblRtStockNo.Name = "lblRtStockNo"
        Me.lblRtStockNo.Size = New System.Drawing.Size(99, 13)
        Me.lblRtStockNo.TabIndex = 126
        Me.lblRtStockNo.Text = "No of Stock"
        Me.lblRtStockNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(90, 23)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(110, 13)
        Me.Label33.TabIndex = 125
        Me.Label33.Text = "Common Stock :"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(20, 123)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(58, 13)
        Me.Label34.TabIndex = 134
        Me.Label34.Text = "Prem (%)"
        '
        'txtPrem
        '
        Me.txtPrem.Location = New System.Drawing.Point(79, 120)
        Me.txtPrem.Name = "txtPrem"
        Me.txtPrem.Size = New System.Drawing.Size(45, 20)
        Me.txtPrem.TabIndex = 13
        Me.txtPrem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblCPrc)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.lblBCom)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.lblBPrc)
        Me.GroupBox1.Controls.Add(Me.chkCom)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtAmount)
        Me.GroupBox1.Controls.Add(Me.txtRate)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Location = New System.Drawing.Point(345, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(356, 141)
        Me.GroupBox1.TabIndex = 135
        Me.GroupBox1.TabStop = False
        '
        'lblCPrc
        '
        Me.lblCPrc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCPrc.ForeColor = System.Drawing.Color.Black
        Me.lblCPrc.Location = New System.Drawing.Point(199, 121)
        Me.lblCPrc.Name = "lblCPrc"
        Me.lblCPrc.Size = New System.Drawing.Size(99, 13)
        Me.lblCPrc.TabIndex = 112
        Me.lblCPrc.Text = "Stock Variables"
        Me.lblCPrc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(85, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 13)
        Me.Label2.TabIndex = 111
        Me.Label2.Text = "Right Common Price"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblPayCashDiv)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.lblCashDiv)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.lblTTax)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(345, 169)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(356, 92)
        Me.GroupBox2.TabIndex = 136
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Right"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblSCPrc)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.lblStockNo)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(345, 279)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(356, 73)
        Me.GroupBox3.TabIndex = 137
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Calculation"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblRtBalance)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.lblRtCPrc)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.lblRtStockPrc)
        Me.GroupBox4.Controls.Add(Me.lbl34)
        Me.GroupBox4.Controls.Add(Me.lblRtStockNo)
        Me.GroupBox4.Controls.Add(Me.Label33)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(345, 370)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(356, 113)
        Me.GroupBox4.TabIndex = 138
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Right + Stock"
        '
        'lblRtBalance
        '
        Me.lblRtBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRtBalance.ForeColor = System.Drawing.Color.Black
        Me.lblRtBalance.Location = New System.Drawing.Point(199, 92)
        Me.lblRtBalance.Name = "lblRtBalance"
        Me.lblRtBalance.Size = New System.Drawing.Size(99, 13)
        Me.lblRtBalance.TabIndex = 132
        Me.lblRtBalance.Text = "Share Prec"
        Me.lblRtBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(112, 91)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(88, 13)
        Me.Label17.TabIndex = 131
        Me.Label17.Text = "Share Precentile"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtCom)
        Me.GroupBox5.Controls.Add(Me.txtLTP)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.txtTax)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.lblFV)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.cmbCNam)
        Me.GroupBox5.Location = New System.Drawing.Point(14, 10)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(224, 166)
        Me.GroupBox5.TabIndex = 139
        Me.GroupBox5.TabStop = False
        '
        'txtCom
        '
        Me.txtCom.Location = New System.Drawing.Point(63, 135)
        Me.txtCom.Name = "txtCom"
        Me.txtCom.Size = New System.Drawing.Size(36, 20)
        Me.txtCom.TabIndex = 98
        Me.txtCom.Text = "10"
        Me.txtCom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLTP
        '
        Me.txtLTP.Location = New System.Drawing.Point(142, 45)
        Me.txtLTP.Name = "txtLTP"
        Me.txtLTP.Size = New System.Drawing.Size(73, 20)
        Me.txtLTP.TabIndex = 1
        Me.txtLTP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label34)
        Me.GroupBox6.Controls.Add(Me.txtPrem)
        Me.GroupBox6.Controls.Add(Me.txtURt)
        Me.GroupBox6.Controls.Add(Me.txtLRt)
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.txtStock)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.txtCash)
        Me.GroupBox6.Controls.Add(Me.chkRt)
        Me.GroupBox6.Controls.Add(Me.chkStock)
        Me.GroupBox6.Controls.Add(Me.chkCash)
        Me.GroupBox6.Location = New System.Drawing.Point(14, 178)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(224, 148)
        Me.GroupBox6.TabIndex = 140
        Me.GroupBox6.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.lblNetAsset)
        Me.GroupBox7.Controls.Add(Me.Label20)
        Me.GroupBox7.Controls.Add(Me.lblBrok)
        Me.GroupBox7.Controls.Add(Me.Label10)
        Me.GroupBox7.Controls.Add(Me.lblProfitRate)
        Me.GroupBox7.Controls.Add(Me.Label41)
        Me.GroupBox7.Controls.Add(Me.lblProfit)
        Me.GroupBox7.Controls.Add(Me.lblAsset)
        Me.GroupBox7.Controls.Add(Me.Label12)
        Me.GroupBox7.Controls.Add(Me.lblProfitLoss)
        Me.GroupBox7.Controls.Add(Me.lblTotStock)
        Me.GroupBox7.Controls.Add(Me.Label39)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.Red
        Me.GroupBox7.Location = New System.Drawing.Point(14, 329)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(309, 155)
        Me.GroupBox7.TabIndex = 141
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Syreren"
        '
        'lblNetAsset
        '
        Me.lblNetAsset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNetAsset.ForeColor = System.Drawing.Color.Black
        Me.lblNetAsset.Location = New System.Drawing.Point(189, 91)
        Me.lblNetAsset.Name = "lblNetAsset"
        Me.lblNetAsset.Size = New System.Drawing.Size(108, 13)
        Me.lblNetAsset.TabIndex = 138
        Me.lblNetAsset.Text = "CB + R Value"
        Me.lblNetAsset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(87, 91)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(97, 13)
        Me.Label20.TabIndex = 137
        Me.Label20.Text = "CB + R Commission"
        '
        'lblBrok
        '
        Me.lblBrok.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrok.ForeColor = System.Drawing.Color.Black
        Me.lblBrok.Location = New System.Drawing.Point(189, 69)
        Me.lblBrok.Name = "lblBrok"
        Me.lblBrok.Size = New System.Drawing.Size(108, 13)
        Me.lblBrok.TabIndex = 136
        Me.lblBrok.Text = "Total Price"
        Me.lblBrok.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(84, 69)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 13)
        Me.Label10.TabIndex = 135
        Me.Label10.Text = "CB + R Total Price"
        '
        'lblProfitRate
        '
        Me.lblProfitRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfitRate.ForeColor = System.Drawing.Color.Green
        Me.lblProfitRate.Location = New System.Drawing.Point(189, 135)
        Me.lblProfitRate.Name = "lblProfitRate"
        Me.lblProfitRate.Size = New System.Drawing.Size(108, 13)
        Me.lblProfitRate.TabIndex = 134
        Me.lblProfitRate.Text = "PROFFITS"
        Me.lblProfitRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(18, 135)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(166, 13)
        Me.Label41.TabIndex = 133
        Me.Label41.Text = "Right Purchase Price (or @ 10%)"
        '
        'lblProfit
        '
        Me.lblProfit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfit.ForeColor = System.Drawing.Color.Black
        Me.lblProfit.Location = New System.Drawing.Point(189, 113)
        Me.lblProfit.Name = "lblProfit"
        Me.lblProfit.Size = New System.Drawing.Size(108, 13)
        Me.lblProfit.TabIndex = 132
        Me.lblProfit.Text = "Interest Value"
        Me.lblProfit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAsset
        '
        Me.lblAsset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAsset.ForeColor = System.Drawing.Color.Black
        Me.lblAsset.Location = New System.Drawing.Point(189, 47)
        Me.lblAsset.Name = "lblAsset"
        Me.lblAsset.Size = New System.Drawing.Size(108, 13)
        Me.lblAsset.TabIndex = 130
        Me.lblAsset.Text = "Buy Price"
        Me.lblAsset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(111, 47)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 13)
        Me.Label12.TabIndex = 129
        Me.Label12.Text = "Asset"
        '
        'lblProfitLoss
        '
        Me.lblProfitLoss.AutoSize = True
        Me.lblProfitLoss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfitLoss.ForeColor = System.Drawing.Color.Black
        Me.lblProfitLoss.Location = New System.Drawing.Point(112, 113)
        Me.lblProfitLoss.Name = "lblProfitLoss"
        Me.lblProfitLoss.Size = New System.Drawing.Size(72, 13)
        Me.lblProfitLoss.TabIndex = 131
        Me.lblProfitLoss.Text = "Commission"
        '
        'lblTotStock
        '
        Me.lblTotStock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotStock.ForeColor = System.Drawing.Color.Black
        Me.lblTotStock.Location = New System.Drawing.Point(189, 25)
        Me.lblTotStock.Name = "lblTotStock"
        Me.lblTotStock.Size = New System.Drawing.Size(108, 13)
        Me.lblTotStock.TabIndex = 126
        Me.lblTotStock.Text = "Buy Price"
        Me.lblTotStock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(75, 25)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(109, 13)
        Me.Label39.TabIndex = 125
        Me.Label39.Text = "Total Stock"
        '
        'frmDivCalc
        '
        Me.AcceptButton = Me.btnCalc
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(714, 500)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCalc)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmDivCalc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "216"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnCalc As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtRate As System.Windows.Forms.TextBox
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents cmbCNam As System.Windows.Forms.ComboBox
    Friend WithEvents chkCash As System.Windows.Forms.CheckBox
    Friend WithEvents chkStock As System.Windows.Forms.CheckBox
    Friend WithEvents chkRt As System.Windows.Forms.CheckBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCash As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtStock As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtURt As System.Windows.Forms.TextBox
    Friend WithEvents txtLRt As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblFV As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtTax As System.Windows.Forms.TextBox
    Friend WithEvents chkCom As System.Windows.Forms.CheckBox
    Friend WithEvents lblBPrc As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblBCom As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblPayCashDiv As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblStockNo As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblCashDiv As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblTTax As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblSCPrc As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblRtCPrc As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblRtStockPrc As System.Windows.Forms.Label
    Friend WithEvents lbl34 As System.Windows.Forms.Label
    Friend WithEvents lblRtStockNo As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtPrem As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents lblProfit As System.Windows.Forms.Label
    Friend WithEvents lblAsset As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblProfitLoss As System.Windows.Forms.Label
    Friend WithEvents lblTotStock As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents lblProfitRate As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtLTP As System.Windows.Forms.TextBox
    Friend WithEvents lblCPrc As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblNetAsset As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblBrok As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblRtBalance As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtCom As System.Windows.Forms.TextBox
End Class
