<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPFEntry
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPFEntry))
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtQt = New System.Windows.Forms.TextBox
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.clID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clTrdID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clDt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clCNam = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clQt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clBSD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clRate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cloRate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clComT = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clTk = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clBOID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clRemark = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmbCNam = New System.Windows.Forms.ComboBox
        Me.DTP = New System.Windows.Forms.DateTimePicker
        Me.txtRate = New System.Windows.Forms.TextBox
        Me.cmbBS = New System.Windows.Forms.ComboBox
        Me.lblQt = New System.Windows.Forms.Label
        Me.lblScrip = New System.Windows.Forms.Label
        Me.lblRt = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.chkBrok = New System.Windows.Forms.CheckBox
        Me.cmbAcc = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.btnImport = New System.Windows.Forms.Button
        Me.btnExport = New System.Windows.Forms.Button
        Me.dlgFolder = New System.Windows.Forms.FolderBrowserDialog
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnDel = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnPrint1 = New System.Windows.Forms.Button
        Me.btnExHTML = New System.Windows.Forms.Button
        Me.txtRemark = New System.Windows.Forms.TextBox
        Me.lblRemark = New System.Windows.Forms.Label
        Me.btnSet = New System.Windows.Forms.Button
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(127, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Date"
        '
        'txtQt
        '
        Me.txtQt.Location = New System.Drawing.Point(443, 28)
        Me.txtQt.Name = "txtQt"
        Me.txtQt.Size = New System.Drawing.Size(80, 20)
        Me.txtQt.TabIndex = 4
        Me.txtQt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeColumns = False
        Me.DGV.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        Me.DGV.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Purple
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV.ColumnHeadersHeight = 20
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clID, Me.clTrdID, Me.clDt, Me.clCNam, Me.clQt, Me.clBSD, Me.clRate, Me.cloRate, Me.clComT, Me.clTk, Me.clBOID, Me.clRemark})
        Me.DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV.EnableHeadersVisualStyles = False
        Me.DGV.GridColor = System.Drawing.Color.Black
        Me.DGV.Location = New System.Drawing.Point(127, 70)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.RowHeadersVisible = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.PapayaWhip
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Blue
        Me.DGV.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(802, 536)
        Me.DGV.TabIndex = 18
        '
        'clID
        '
        Me.clID.DataPropertyName = "ID"
        Me.clID.HeaderText = "ID"
        Me.clID.Name = "clID"
        Me.clID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clID.Visible = False
        Me.clID.Width = 50
        '
        'clTrdID
        '
        Me.clTrdID.DataPropertyName = "Trd_ID"
        Me.clTrdID.HeaderText = "Trd_ID"
        Me.clTrdID.Name = "clTrdID"
        Me.clTrdID.Visible = False
        '
        'clDt
        '
        Me.clDt.DataPropertyName = "Trd_Dt"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "dd/MM/yyyy"
        Me.clDt.DefaultCellStyle = DataGridViewCellStyle3
        Me.clDt.HeaderText = "Date"
        Me.clDt.Name = "clDt"
        Me.clDt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clDt.Width = 70
        '
        'clCNam
        '
        Me.clCNam.DataPropertyName = "C_Nam"
        Me.clCNam.HeaderText = "Name"
        Me.clCNam.Name = "clCNam"
        Me.clCNam.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clCNam.Width = 90
        '
        'clQt
        '
        Me.clQt.DataPropertyName = "Qt"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clQt.DefaultCellStyle = DataGridViewCellStyle4
        Me.clQt.HeaderText = "Quantity"
        Me.clQt.Name = "clQt"
        Me.clQt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clQt.Width = 70
        '
        'clBSD
        '
        Me.clBSD.DataPropertyName = "BSD"
        Me.clBSD.HeaderText = "Buy/Sell"
        Me.clBSD.Name = "clBSD"
        Me.clBSD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clBSD.Width = 75
        '
        'clRate
        '
        Me.clRate.DataPropertyName = "Rate"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        Me.clRate.DefaultCellStyle = DataGridViewCellStyle5
        Me.clRate.HeaderText = "Rate"
        Me.clRate.Name = "clRate"
        Me.clRate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clRate.Width = 60
        '
        'cloRate
        '
        Me.cloRate.DataPropertyName = "oRate"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        Me.cloRate.DefaultCellStyle = DataGridViewCellStyle6
        Me.cloRate.HeaderText = "oRate"
        Me.cloRate.Name = "cloRate"
        Me.cloRate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cloRate.ToolTipText = "Original Rate Before Adjusting Brokerage and Rounding"
        Me.cloRate.Width = 60
        '
        'clComT
        '
        Me.clComT.DataPropertyName = "ComT"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        Me.clComT.DefaultCellStyle = DataGridViewCellStyle7
        Me.clComT.HeaderText = "Commission"
        Me.clComT.Name = "clComT"
        Me.clComT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clComT.Width = 70
        '
        'clTk
        '
        Me.clTk.DataPropertyName = "Tk"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        Me.clTk.DefaultCellStyle = DataGridViewCellStyle8
        Me.clTk.HeaderText = "Tk_Occupied"
        Me.clTk.Name = "clTk"
        Me.clTk.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clTk.Width = 85
        '
        'clBOID
        '
        Me.clBOID.DataPropertyName = "BOID"
        Me.clBOID.HeaderText = "BOID"
        Me.clBOID.Name = "clBOID"
        Me.clBOID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'clRemark
        '
        Me.clRemark.DataPropertyName = "Remark"
        Me.clRemark.HeaderText = "Remark"
        Me.clRemark.Name = "clRemark"
        Me.clRemark.Width = 150
        '
        'cmbCNam
        '
        Me.cmbCNam.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCNam.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCNam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCNam.FormattingEnabled = True
        Me.cmbCNam.Location = New System.Drawing.Point(332, 28)
        Me.cmbCNam.Name = "cmbCNam"
        Me.cmbCNam.Size = New System.Drawing.Size(104, 21)
        Me.cmbCNam.TabIndex = 3
        '
        'DTP
        '
        Me.DTP.CustomFormat = "dd/MM/yyyy"
        Me.DTP.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP.Location = New System.Drawing.Point(129, 28)
        Me.DTP.Name = "DTP"
        Me.DTP.Size = New System.Drawing.Size(90, 20)
        Me.DTP.TabIndex = 1
        '
        'txtRate
        '
        Me.txtRate.Location = New System.Drawing.Point(531, 28)
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Size = New System.Drawing.Size(87, 20)
        Me.txtRate.TabIndex = 5
        Me.txtRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbBS
        '
        Me.cmbBS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBS.FormattingEnabled = True
        Me.cmbBS.Items.AddRange(New Object() {"B", "S", "BO", "SO", "P"})
        Me.cmbBS.Location = New System.Drawing.Point(227, 28)
        Me.cmbBS.Name = "cmbBS"
        Me.cmbBS.Size = New System.Drawing.Size(98, 21)
        Me.cmbBS.TabIndex = 2
        '
        'lblQt
        '
        Me.lblQt.AutoSize = True
        Me.lblQt.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQt.ForeColor = System.Drawing.Color.Black
        Me.lblQt.Location = New System.Drawing.Point(441, 13)
        Me.lblQt.Name = "lblQt"
        Me.lblQt.Size = New System.Drawing.Size(54, 13)
        Me.lblQt.TabIndex = 39
        Me.lblQt.Text = "Quantity"
        '
        'lblScrip
        '
        Me.lblScrip.AutoSize = True
        Me.lblScrip.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScrip.ForeColor = System.Drawing.Color.Black
        Me.lblScrip.Location = New System.Drawing.Point(329, 13)
        Me.lblScrip.Name = "lblScrip"
        Me.lblScrip.Size = New System.Drawing.Size(36, 13)
        Me.lblScrip.TabIndex = 38
        Me.lblScrip.Text = "Name"
        '
        'lblRt
        '
        Me.lblRt.AutoSize = True
        Me.lblRt.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRt.ForeColor = System.Drawing.Color.Black
        Me.lblRt.Location = New System.Drawing.Point(529, 13)
        Me.lblRt.Name = "lblRt"
        Me.lblRt.Size = New System.Drawing.Size(34, 13)
        Me.lblRt.TabIndex = 41
        Me.lblRt.Text = "Rate"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(225, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 13)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "Buy/Sell"
        '
        'chkBrok
        '
        Me.chkBrok.Checked = True
        Me.chkBrok.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBrok.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBrok.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chkBrok.Location = New System.Drawing.Point(623, 21)
        Me.chkBrok.Name = "chkBrok"
        Me.chkBrok.Size = New System.Drawing.Size(91, 35)
        Me.chkBrok.TabIndex = 6
        Me.chkBrok.Text = "After Brokerage : Rate+ ("
        Me.chkBrok.UseVisualStyleBackColor = True
        '
        'cmbAcc
        '
        Me.cmbAcc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAcc.DropDownWidth = 122
        Me.cmbAcc.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAcc.FormattingEnabled = True
        Me.cmbAcc.Location = New System.Drawing.Point(14, 27)
        Me.cmbAcc.Name = "cmbAcc"
        Me.cmbAcc.Size = New System.Drawing.Size(108, 21)
        Me.cmbAcc.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(14, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(54, 13)
        Me.Label14.TabIndex = 80
        Me.Label14.Text = "Account"
        '
        'btnImport
        '
        Me.btnImport.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnImport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnImport.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImport.Location = New System.Drawing.Point(8, 188)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(111, 26)
        Me.btnImport.TabIndex = 11
        Me.btnImport.Text = "Import"
        Me.btnImport.UseVisualStyleBackColor = False
        '
        'btnExport
        '
        Me.btnExport.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExport.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.Location = New System.Drawing.Point(8, 154)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(111, 26)
        Me.btnExport.TabIndex = 10
        Me.btnExport.Text = "Export"
        Me.btnExport.UseVisualStyleBackColor = False
        '
        'dlgFolder
        '
        Me.dlgFolder.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'dlgOpen
        '
        Me.dlgOpen.FileName = "dlgOpen"
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.BackColor = System.Drawing.Color.PeachPuff
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAdd.Image = CType(ImageResources.AddImage, System.Drawing.Image)
        Me.btnAdd.Location = New System.Drawing.Point(936, 69)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(72, 32)
        Me.btnAdd.TabIndex = 8
        Me.btnAdd.Text = "Add"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.BackColor = System.Drawing.Color.PeachPuff
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(936, 197)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(72, 32)
        Me.btnExit.TabIndex = 19
        Me.btnExit.Text = "Exit"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'btnDel
        '
        Me.btnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDel.BackColor = System.Drawing.Color.PeachPuff
        Me.btnDel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDel.Image = CType(ImageResources.DeleteImage, System.Drawing.Image)
        Me.btnDel.Location = New System.Drawing.Point(936, 133)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(72, 32)
        Me.btnDel.TabIndex = 9
        Me.btnDel.Text = "Delete"
        Me.btnDel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDel.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(12, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(354, 22)
        Me.Label1.TabIndex = 88
        Me.Label1.Text = "Please Recalculate Holdings in Main Menu after Data Entries."
        '
        'btnPrint1
        '
        Me.btnPrint1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPrint1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPrint1.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint1.Location = New System.Drawing.Point(8, 234)
        Me.btnPrint1.Name = "btnPrint1"
        Me.btnPrint1.Size = New System.Drawing.Size(111, 26)
        Me.btnPrint1.TabIndex = 12
        Me.btnPrint1.Text = "Print List"
        Me.btnPrint1.UseVisualStyleBackColor = False
        '
        'btnExHTML
        '
        Me.btnExHTML.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExHTML.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExHTML.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExHTML.Location = New System.Drawing.Point(8, 268)
        Me.btnExHTML.Name = "btnExHTML"
        Me.btnExHTML.Size = New System.Drawing.Size(111, 26)
        Me.btnExHTML.TabIndex = 16
        Me.btnExHTML.Text = "Export to HTML"
        Me.btnExHTML.UseVisualStyleBackColor = False
        '
        'txtRemark
        '
        Me.txtRemark.Location = New System.Drawing.Point(723, 28)
        Me.txtRemark.MaxLength = 50
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Size = New System.Drawing.Size(157, 20)
        Me.txtRemark.TabIndex = 7
        '
        'lblRemark
        '
        Me.lblRemark.AutoSize = True
        Me.lblRemark.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark.ForeColor = System.Drawing.Color.Black
        Me.lblRemark.Location = New System.Drawing.Point(721, 13)
        Me.lblRemark.Name = "lblRemark"
        Me.lblRemark.Size = New System.Drawing.Size(50, 13)
        Me.lblRemark.TabIndex = 92
        Me.lblRemark.Text = "Remark"
        '
        'btnSet
        '
        Me.btnSet.BackColor = System.Drawing.Color.Honeydew
        Me.btnSet.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSet.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSet.Location = New System.Drawing.Point(8, 314)
        Me.btnSet.Name = "btnSet"
        Me.btnSet.Size = New System.Drawing.Size(111, 26)
        Me.btnSet.TabIndex = 17
        Me.btnSet.Text = "Settings"
        Me.btnSet.UseVisualStyleBackColor = False
        '
        'frmPFEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(1014, 612)
        Me.Controls.Add(Me.txtRate)
        Me.Controls.Add(Me.cmbCNam)
        Me.Controls.Add(Me.chkBrok)
        Me.Controls.Add(Me.txtQt)
        Me.Controls.Add(Me.btnSet)
        Me.Controls.Add(Me.txtRemark)
        Me.Controls.Add(Me.lblScrip)
        Me.Controls.Add(Me.lblRemark)
        Me.Controls.Add(Me.lblQt)
        Me.Controls.Add(Me.btnExHTML)
        Me.Controls.Add(Me.lblRt)
        Me.Controls.Add(Me.btnPrint1)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.cmbAcc)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.cmbBS)
        Me.Controls.Add(Me.DTP)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmPFEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Syreren : Portfolio Entry"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtQt As System.Windows.Forms.TextBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents cmbCNam As System.Windows.Forms.ComboBox
    Friend WithEvents DTP As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtRate As System.Windows.Forms.TextBox
    Friend WithEvents cmbBS As System.Windows.Forms.ComboBox
    Friend WithEvents lblQt As System.Windows.Forms.Label
    Friend WithEvents lblScrip As System.Windows.Forms.Label
    Friend WithEvents lblRt As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents chkBrok As System.Windows.Forms.CheckBox
    Friend WithEvents cmbAcc As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents dlgFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnPrint1 As System.Windows.Forms.Button
    Friend WithEvents btnExHTML As System.Windows.Forms.Button
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents lblRemark As System.Windows.Forms.Label
    Friend WithEvents btnSet As System.Windows.Forms.Button
    Friend WithEvents clID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clTrdID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clDt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clCNam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clQt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clBSD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clRate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cloRate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clComT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clTk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clBOID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clRemark As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
