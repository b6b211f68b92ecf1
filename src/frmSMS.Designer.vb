<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSMS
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSMS))
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.CmbScrip = New System.Windows.Forms.ComboBox
        Me.TxtMax = New System.Windows.Forms.TextBox
        Me.TxtMin = New System.Windows.Forms.TextBox
        Me.BtnRem = New System.Windows.Forms.Button
        Me.BtnAdd = New System.Windows.Forms.Button
        Me.TmrAlarm = New System.Windows.Forms.Timer(Me.components)
        Me.TmrRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.BtnExit = New System.Windows.Forms.Button
        Me.LblDltp = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.CmbSe = New System.Windows.Forms.ComboBox
        Me.BtnRefresh = New System.Windows.Forms.Button
        Me.Lbl1 = New System.Windows.Forms.Label
        Me.Lbl2 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.BtnClear = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblStatus = New System.Windows.Forms.Label
        Me.DgvSms = New System.Windows.Forms.DataGridView
        Me.textColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.textColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.textColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.textColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.textColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.textColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.textColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.checkColumn4 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.textColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.remarkColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtRem = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        CType(Me.DgvSms, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmbScrip
        '
        Me.CmbScrip.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbScrip.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbScrip.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbScrip.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbScrip.FormattingEnabled = True
        Me.CmbScrip.Location = New System.Drawing.Point(11, 24)
        Me.CmbScrip.Name = "CmbScrip"
        Me.CmbScrip.Size = New System.Drawing.Size(102, 21)
        Me.CmbScrip.TabIndex = 0
        '
        'TxtMax
        '
        Me.TxtMax.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMax.Location = New System.Drawing.Point(305, 24)
        Me.TxtMax.MaxLength = 10
        Me.TxtMax.Name = "TxtMax"
        Me.TxtMax.Size = New System.Drawing.Size(63, 20)
        Me.TxtMax.TabIndex = 2
        Me.TxtMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtMin
        '
        Me.TxtMin.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMin.Location = New System.Drawing.Point(231, 24)
        Me.TxtMin.MaxLength = 10
        Me.TxtMin.Name = "TxtMin"
        Me.TxtMin.Size = New System.Drawing.Size(63, 20)
        Me.TxtMin.TabIndex = 1
        Me.TxtMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnRem
        '
        Me.BtnRem.BackColor = System.Drawing.Color.PeachPuff
        Me.BtnRem.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnRem.Image = CType(resources.GetObject("btnRem.Image"), System.Drawing.Image)
        Me.BtnRem.Location = New System.Drawing.Point(332, 12)
        Me.BtnRem.Name = "BtnRem"
        Me.BtnRem.Size = New System.Drawing.Size(143, 26)
        Me.BtnRem.TabIndex = 0
        Me.BtnRem.Text = "Remove Filter"
        Me.BtnRem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnRem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnRem.UseVisualStyleBackColor = False
        '
        'BtnAdd
        '
        Me.BtnAdd.BackColor = System.Drawing.Color.PeachPuff
        Me.BtnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.BtnAdd.Location = New System.Drawing.Point(569, 21)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(80, 27)
        Me.BtnAdd.TabIndex = 5
        Me.BtnAdd.Text = "Send SMS"
        Me.BtnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnAdd.UseVisualStyleBackColor = False
        '
        'TmrAlarm
        '
        Me.TmrAlarm.Interval = 5000
        '
        'TmrRefresh
        '
        Me.TmrRefresh.Enabled = True
        Me.TmrRefresh.Interval = 180000
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.PeachPuff
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnExit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.BtnExit.Location = New System.Drawing.Point(708, 20)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(88, 28)
        Me.BtnExit.TabIndex = 6
        Me.BtnExit.Text = "Return"
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'LblDltp
        '
        Me.LblDltp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDltp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblDltp.Location = New System.Drawing.Point(118, 26)
        Me.LblDltp.Name = "LblDltp"
        Me.LblDltp.Size = New System.Drawing.Size(96, 16)
        Me.LblDltp.TabIndex = 196
        Me.LblDltp.Text = "Received by"
        Me.LblDltp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(10, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 16)
        Me.Label1.TabIndex = 197
        Me.Label1.Text = "Candidate"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(230, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 16)
        Me.Label2.TabIndex = 198
        Me.Label2.Text = "Min Target"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(304, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 16)
        Me.Label3.TabIndex = 199
        Me.Label3.Text = "Max Target"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(374, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 16)
        Me.Label4.TabIndex = 204
        Me.Label4.Text = "Direction"
        '
        'CmbSe
        '
        Me.CmbSe.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbSe.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbSe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSe.FormattingEnabled = True
        Me.CmbSe.Items.AddRange(New Object() {"BUY", "SELL", "BOTH"})
        Me.CmbSe.Location = New System.Drawing.Point(377, 24)
        Me.CmbSe.Name = "CmbSe"
        Me.CmbSe.Size = New System.Drawing.Size(80, 21)
        Me.CmbSe.TabIndex = 3
        '
        'BtnRefresh
        '
        Me.BtnRefresh.BackColor = System.Drawing.Color.PeachPuff
        Me.BtnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnRefresh.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRefresh.Image = CType(Global.ImageResources.Recycle, System.Drawing.Image)
        Me.BtnRefresh.Location = New System.Drawing.Point(623, 12)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(88, 26)
        Me.BtnRefresh.TabIndex = 2
        Me.BtnRefresh.Text = "Refresh"
        Me.BtnRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnRefresh.UseVisualStyleBackColor = False
        '
        'Lbl1
        '
        Me.Lbl1.AutoSize = True
        Me.Lbl1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl1.Location = New System.Drawing.Point(5, 17)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(88, 18)
        Me.Lbl1.TabIndex = 208
        Me.Lbl1.Text = "Welcome,"
        '
        'Lbl2
        '
        Me.Lbl2.AutoSize = True
        Me.Lbl2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl2.Location = New System.Drawing.Point(144, 17)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(148, 18)
        Me.Lbl2.TabIndex = 209
        Me.Lbl2.Text = "Label2 - Jane Doe"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(4, 95)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 16)
        Me.Label10.TabIndex = 211
        Me.Label10.Text = "Status Update"
        '
        'BtnClear
        '
        Me.BtnClear.BackColor = System.Drawing.Color.PeachPuff
        Me.BtnClear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnClear.Image = CType(resources.GetObject("btnClear.Image"), System.Drawing.Image)
        Me.BtnClear.Location = New System.Drawing.Point(476, 12)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(143, 26)
        Me.BtnClear.TabIndex = 1
        Me.BtnClear.Text = "Clear Screen"
        Me.BtnClear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnClear.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnClear.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblStatus)
        Me.GroupBox1.Controls.Add(Me.DgvSms)
        Me.GroupBox1.Controls.Add(Me.BtnClear)
        Me.GroupBox1.Controls.Add(Me.Lbl2)
        Me.GroupBox1.Controls.Add(Me.BtnRem)
        Me.GroupBox1.Controls.Add(Me.Lbl1)
        Me.GroupBox1.Controls.Add(Me.BtnRefresh)
        Me.GroupBox1.Location = New System.Drawing.Point(1, 50)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(900, 413)
        Me.GroupBox1.TabIndex = 215
        Me.GroupBox1.TabStop = False
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Black
        Me.lblStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.White
        Me.lblStatus.Location = New System.Drawing.Point(4, 390)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(896, 19)
        Me.lblStatus.TabIndex = 212
        '
        'DgvSms
        '
        Me.DgvSms.AllowUserToAddRows = False
        Me.DgvSms.AllowUserToDeleteRows = False
        Me.DgvSms.AllowUserToResizeRows = False
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.White
        Me.DgvSms.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle17
        Me.DgvSms.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.SlateGray
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvSms.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DgvSms.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvSms.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.textColumn5, Me.textColumn6, Me.textColumn7, Me.textColumn11, Me.textColumn13, Me.textColumn15, Me.textColumn16, Me.checkColumn4, Me.textColumn8, Me.remarkColumn})
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.PapayaWhip
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvSms.DefaultCellStyle = DataGridViewCellStyle14
        Me.DgvSms.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DgvSms.EnableHeadersVisualStyles = False
        Me.DgvSms.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DgvSms.Location = New System.Drawing.Point(4, 62)
        Me.DgvSms.MultiSelect = False
        Me.DgvSms.Name = "DgvSms"
        Me.DgvSms.RowHeadersVisible = False
        Me.DgvSms.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DgvSms.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.DgvSms.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvSms.ShowCellToolTips = False
        Me.DgvSms.Size = New System.Drawing.Size(891, 325)
        Me.DgvSms.TabIndex = 3
        '
        'textColumn5
        '
        Me.textColumn5.DataPropertyName = "Serial"
        Me.textColumn5.HeaderText = "Serial"
        Me.textColumn5.Name = "textColumn5"
        Me.textColumn5.Width = 55
        '
        'textColumn6
        '
        Me.textColumn6.DataPropertyName = "Candidate"
        Me.textColumn6.HeaderText = "Candidate"
        Me.textColumn6.Name = "textColumn6"
        Me.textColumn6.Width = 85
        '
        'textColumn7
        '
        Me.textColumn7.DataPropertyName = "DateTime"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Format = "dd-MMM-yyyy, HH:mm:ss"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.textColumn7.DefaultCellStyle = DataGridViewCellStyle9
        Me.textColumn7.HeaderText = "DateTime"
        Me.textColumn7.Name = "textColumn7"
        Me.textColumn7.Width = 140
        '
        'textColumn11
        '
        Me.textColumn11.DataPropertyName = "Location"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.textColumn11.DefaultCellStyle = DataGridViewCellStyle10
        Me.textColumn11.HeaderText = "Location"
        Me.textColumn11.Name = "textColumn11"
        Me.textColumn11.Width = 110
        '
        'textColumn13
        '
        Me.textColumn13.DataPropertyName = "CandNm"
        Me.textColumn13.HeaderText = "CN"
        Me.textColumn13.Name = "textColumn13"
        Me.textColumn13.Width = 65
        '
        'textColumn15
        '
        Me.textColumn15.DataPropertyName = "MinPrice"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "#,##,##0.00"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.textColumn15.DefaultCellStyle = DataGridViewCellStyle12
        Me.textColumn15.HeaderText = "Min Tar."
        Me.textColumn15.Name = "textColumn15"
        Me.textColumn15.Width = 65
        '
        'textColumn16
        '
        Me.textColumn16.DataPropertyName = "MaxPrice"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "#,##,##0.00"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.textColumn16.DefaultCellStyle = DataGridViewCellStyle11
        Me.textColumn16.HeaderText = "Max Tar."
        Me.textColumn16.Name = "textColumn16"
        Me.textColumn16.Width = 65
        '
        'checkColumn4
        '
        Me.checkColumn4.DataPropertyName = "ThresholdReached"
        Me.checkColumn4.HeaderText = "Reached"
        Me.checkColumn4.Name = "checkColumn4"
        Me.checkColumn4.Width = 50
        '
        'textColumn8
        '
        Me.textColumn8.DataPropertyName = "SerialNo"
        DataGridViewCellStyle3.Format = "dd-MMM-yyyy, HH:mm:ss"
        Me.textColumn8.DefaultCellStyle = DataGridViewCellStyle3
        Me.textColumn8.HeaderText = "Date Time"
        Me.textColumn8.Name = "textColumn8"
        Me.textColumn8.Width = 130
        '
        'remarkColumn
        '
        Me.remarkColumn.DataPropertyName = "Remarks"
        Me.remarkColumn.HeaderText = "Remarks"
        Me.remarkColumn.Name = "remarkColumn"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(463, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 16)
        Me.Label5.TabIndex = 217
        Me.Label5.Text = "Remarks"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtRem
        '
        Me.TxtRem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRem.Location = New System.Drawing.Point(464, 24)
        Me.TxtRem.MaxLength = 9
        Me.TxtRem.Name = "TxtRem"
        Me.TxtRem.Size = New System.Drawing.Size(99, 20)
        Me.TxtRem.TabIndex = 4
        '
        'frmSMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Azure
        Me.ClientSize = New System.Drawing.Size(903, 462)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtRem)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.CmbSe)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LblDltp)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.CmbScrip)
        Me.Controls.Add(Me.TxtMax)
        Me.Controls.Add(Me.TxtMin)
        Me.Controls.Add(Me.BtnAdd)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmSMS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alarm Func."
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DgvSms, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmbScrip As System.Windows.Forms.ComboBox
    Friend WithEvents TxtMax As System.Windows.Forms.TextBox
    Friend WithEvents TxtMin As System.Windows.Forms.TextBox
    Friend WithEvents BtnRem As System.Windows.Forms.Button
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents TmrAlarm As System.Windows.Forms.Timer
    Friend WithEvents TmrRefresh As System.Windows.Forms.Timer
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents LblDltp As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbSe As System.Windows.Forms.ComboBox
    Friend WithEvents BtnRefresh As System.Windows.Forms.Button
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DgvSms As System.Windows.Forms.DataGridView
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtRem As System.Windows.Forms.TextBox
    Friend WithEvents textColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents textColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents textColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents textColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents textColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents textColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents textColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents checkColumn4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents textColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents remarkColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
