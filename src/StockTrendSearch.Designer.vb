<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StockTrendSearch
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle
        Me.btnSearch = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.optAdjust = New System.Windows.Forms.RadioButton
        Me.optSup = New System.Windows.Forms.RadioButton
        Me.optShort = New System.Windows.Forms.RadioButton
        Me.optActual = New System.Windows.Forms.RadioButton
        Me.panFind = New System.Windows.Forms.Panel
        Me.btnHelp = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.optLong = New System.Windows.Forms.RadioButton
        Me.optMed = New System.Windows.Forms.RadioButton
        Me.btnFind = New System.Windows.Forms.Button
        Me.cmbCat = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbSector = New System.Windows.Forms.ComboBox
        Me.lblstat = New System.Windows.Forms.Label
        Me.DGA = New System.Windows.Forms.DataGridView
        Me.CNam = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmnDLTP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmntc1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmntc2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmntc3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmntc4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmntc5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmnPDir = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmnVol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.optRes = New System.Windows.Forms.RadioButton
        Me.optDir = New System.Windows.Forms.RadioButton
        Me.panFind.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.BackColor = System.Drawing.Color.DarkSlateBlue
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSearch.Font = New System.Drawing.Font(StringTable.om(-339737619), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.ForeColor = System.Drawing.Color.White
        Me.btnSearch.Location = New System.Drawing.Point(-1, 232)
        Me.btnSearch.Margin = New System.Windows.Forms.Padding(1)
        Me.btnSearch.Name = StringTable.om(-339715922)
        Me.btnSearch.Size = New System.Drawing.Size(75, 22)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Text = StringTable.om(-339713181)
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 6000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        '
        'optAdjust
        '
        Me.optAdjust.AutoSize = True
        Me.optAdjust.Checked = True
        Me.optAdjust.Font = New System.Drawing.Font(StringTable.om(-339737619), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAdjust.ForeColor = System.Drawing.Color.Blue
        Me.optAdjust.Location = New System.Drawing.Point(90, 92)
        Me.optAdjust.Name = StringTable.om(-339714654)
        Me.optAdjust.Size = New System.Drawing.Size(107, 17)
        Me.optAdjust.TabIndex = 2
        Me.optAdjust.TabStop = True
        Me.optAdjust.Text = StringTable.om(-339738142)
        Me.ToolTip1.SetToolTip(Me.optAdjust, StringTable.om(-339714638))
        Me.optAdjust.UseVisualStyleBackColor = True
        '
        'optSup
        '
        Me.optSup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.optSup.AutoSize = True
        Me.optSup.BackColor = System.Drawing.Color.PapayaWhip
        Me.optSup.Font = New System.Drawing.Font(StringTable.om(-339737619), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSup.ForeColor = System.Drawing.Color.Blue
        Me.optSup.Location = New System.Drawing.Point(81, 235)
        Me.optSup.Name = StringTable.om(-339650336)
        Me.optSup.Size = New System.Drawing.Size(69, 17)
        Me.optSup.TabIndex = 1
        Me.optSup.Text = StringTable.om(-339650317)
        Me.optSup.UseVisualStyleBackColor = False
        '
        'optShort
        '
        Me.optShort.AutoSize = True
        Me.optShort.Font = New System.Drawing.Font(StringTable.om(-339737619), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optShort.ForeColor = System.Drawing.Color.Blue
        Me.optShort.Location = New System.Drawing.Point(5, 26)
        Me.optShort.Name = StringTable.om(-339650307)
        Me.optShort.Size = New System.Drawing.Size(55, 17)
        Me.optShort.TabIndex = 0
        Me.optShort.Text = StringTable.om(-339650354)
        Me.optShort.UseVisualStyleBackColor = True
        '
        'optActual
        '
        Me.optActual.AutoSize = True
        Me.optActual.Font = New System.Drawing.Font(StringTable.om(-339737619), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optActual.ForeColor = System.Drawing.Color.Blue
        Me.optActual.Location = New System.Drawing.Point(90, 115)
        Me.optActual.Name = StringTable.om(-339714619)
        Me.optActual.Size = New System.Drawing.Size(94, 17)
        Me.optActual.TabIndex = 3
        Me.optActual.Text = StringTable.om(-339661195)
        Me.optActual.UseVisualStyleBackColor = True
        '
        'panFind
        '
        Me.panFind.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.panFind.BackColor = System.Drawing.Color.PapayaWhip
        Me.panFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panFind.Controls.Add(Me.btnHelp)
        Me.panFind.Controls.Add(Me.Label1)
        Me.panFind.Controls.Add(Me.GroupBox2)
        Me.panFind.Controls.Add(Me.optActual)
        Me.panFind.Controls.Add(Me.optAdjust)
        Me.panFind.Controls.Add(Me.btnFind)
        Me.panFind.Controls.Add(Me.cmbCat)
        Me.panFind.Controls.Add(Me.Label4)
        Me.panFind.Controls.Add(Me.cmbSector)
        Me.panFind.Location = New System.Drawing.Point(0, 0)
        Me.panFind.Name = StringTable.om(-339711359)
        Me.panFind.Size = New System.Drawing.Size(233, 232)
        Me.panFind.TabIndex = 186
        '
        'btnHelp
        '
        Me.btnHelp.Font = New System.Drawing.Font(StringTable.om(-339737619), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.Image = CType(ImageResources.ny(), System.Drawing.Image)
        Me.btnHelp.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnHelp.Location = New System.Drawing.Point(24, 161)
        Me.btnHelp.Name = StringTable.om(-339650342)
        Me.btnHelp.Size = New System.Drawing.Size(43, 38)
        Me.btnHelp.TabIndex = 5
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHelp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font(StringTable.om(-339737619), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(87, 50)
        Me.Label1.Name = StringTable.om(-339736424)
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 200
        Me.Label1.Text = StringTable.om(-339716599)
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.optLong)
        Me.GroupBox2.Controls.Add(Me.optMed)
        Me.GroupBox2.Controls.Add(Me.optShort)
        Me.GroupBox2.Font = New System.Drawing.Font(StringTable.om(-339737619), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(9, 8)
        Me.GroupBox2.Name = StringTable.om(-339735019)
        Me.GroupBox2.Size = New System.Drawing.Size(75, 124)
        Me.GroupBox2.TabIndex = 198
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = StringTable.om(-339709504)
        '
        'optLong
        '
        Me.optLong.AutoSize = True
        Me.optLong.Font = New System.Drawing.Font(StringTable.om(-339737619), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLong.ForeColor = System.Drawing.Color.Blue
        Me.optLong.Location = New System.Drawing.Point(5, 80)
        Me.optLong.Name = StringTable.om(-339650524)
        Me.optLong.Size = New System.Drawing.Size(53, 17)
        Me.optLong.TabIndex = 2
        Me.optLong.Text = StringTable.om(-339650506)
        Me.optLong.UseVisualStyleBackColor = True
        '
        'optMed
        '
        Me.optMed.AutoSize = True
        Me.optMed.Font = New System.Drawing.Font(StringTable.om(-339737619), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMed.ForeColor = System.Drawing.Color.Blue
        Me.optMed.Location = New System.Drawing.Point(5, 53)
        Me.optMed.Name = StringTable.om(-339650557)
        Me.optMed.Size = New System.Drawing.Size(68, 17)
        Me.optMed.TabIndex = 1
        Me.optMed.Text = StringTable.om(-339650546)
        Me.optMed.UseVisualStyleBackColor = True
        '
        'btnFind
        '
        Me.btnFind.Font = New System.Drawing.Font(StringTable.om(-339737619), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFind.Image = CType(ImageResources.nj(), System.Drawing.Image)
        Me.btnFind.Location = New System.Drawing.Point(123, 172)
        Me.btnFind.Name = StringTable.om(-339711524)
        Me.btnFind.Size = New System.Drawing.Size(74, 27)
        Me.btnFind.TabIndex = 4
        Me.btnFind.Text = StringTable.om(-339711698)
        Me.btnFind.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFind.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'cmbCat
        '
        Me.cmbCat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCat.Font = New System.Drawing.Font(StringTable.om(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCat.FormattingEnabled = True
        Me.cmbCat.Items.AddRange(New Object() {StringTable.om(-339716588), StringTable.om(-339716098), StringTable.om(-339716154), StringTable.om(-339716146), StringTable.om(-339716138), StringTable.om(-339716130)})
        Me.cmbCat.Location = New System.Drawing.Point(91, 25)
        Me.cmbCat.Name = StringTable.om(-339716310)
        Me.cmbCat.Size = New System.Drawing.Size(66, 21)
        Me.cmbCat.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font(StringTable.om(-339737619), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(89, 9)
        Me.Label4.Name = StringTable.om(-339734812)
        Me.Label4.Size = New System.Drawing.Size(57, 13)
        Me.Label4.TabIndex = 120
        Me.Label4.Text = StringTable.om(-339716115)
        '
        'cmbSector
        '
        Me.cmbSector.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSector.DropDownWidth = 200
        Me.cmbSector.Font = New System.Drawing.Font(StringTable.om(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSector.FormattingEnabled = True
        Me.cmbSector.Location = New System.Drawing.Point(90, 66)
        Me.cmbSector.Name = StringTable.om(-339712106)
        Me.cmbSector.Size = New System.Drawing.Size(134, 21)
        Me.cmbSector.TabIndex = 1
        '
        'lblstat
        '
        Me.lblstat.BackColor = System.Drawing.Color.PapayaWhip
        Me.lblstat.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblstat.Font = New System.Drawing.Font(StringTable.om(-339737619), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstat.ForeColor = System.Drawing.Color.Maroon
        Me.lblstat.Location = New System.Drawing.Point(0, 233)
        Me.lblstat.Name = StringTable.om(-339661048)
        Me.lblstat.Size = New System.Drawing.Size(508, 21)
        Me.lblstat.TabIndex = 1
        Me.lblstat.Text = StringTable.om(-339694134)
        Me.lblstat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.DGA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGA.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGA.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.IndianRed
        DataGridViewCellStyle3.Font = New System.Drawing.Font(StringTable.om(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGA.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGA.ColumnHeadersHeight = 22
        Me.DGA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGA.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CNam, Me.clmnDLTP, Me.clmntc1, Me.clmntc2, Me.clmntc3, Me.clmntc4, Me.clmntc5, Me.clmnPDir, Me.clmnVol})
        Me.DGA.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGA.EnableHeadersVisualStyles = False
        Me.DGA.GridColor = System.Drawing.Color.Black
        Me.DGA.Location = New System.Drawing.Point(0, 1)
        Me.DGA.MultiSelect = False
        Me.DGA.Name = StringTable.om(-339731551)
        Me.DGA.RowHeadersVisible = False
        Me.DGA.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGA.ShowCellToolTips = False
        Me.DGA.Size = New System.Drawing.Size(505, 230)
        Me.DGA.TabIndex = 2
        '
        'CNam
        '
        Me.CNam.DataPropertyName = StringTable.om(-339737096)
        Me.CNam.Frozen = True
        Me.CNam.HeaderText = StringTable.om(-339737096)
        Me.CNam.Name = StringTable.om(-339737096)
        Me.CNam.Width = 60
        '
        'clmnDLTP
        '
        Me.clmnDLTP.DataPropertyName = StringTable.om(-339737302)
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = StringTable.om(-339731480)
        Me.clmnDLTP.DefaultCellStyle = DataGridViewCellStyle4
        Me.clmnDLTP.HeaderText = StringTable.om(-339737302)
        Me.clmnDLTP.Name = StringTable.om(-339657776)
        Me.clmnDLTP.Width = 59
        '
        'clmntc1
        '
        Me.clmntc1.DataPropertyName = StringTable.om(-339650535)
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = StringTable.om(-339737272)
        DataGridViewCellStyle5.NullValue = Nothing
        Me.clmntc1.DefaultCellStyle = DataGridViewCellStyle5
        Me.clmntc1.HeaderText = StringTable.om(-339650457)
        Me.clmntc1.Name = StringTable.om(-339650446)
        Me.clmntc1.Width = 69
        '
        'clmntc2
        '
        Me.clmntc2.DataPropertyName = StringTable.om(-339650436)
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = StringTable.om(-339737272)
        Me.clmntc2.DefaultCellStyle = DataGridViewCellStyle6
        Me.clmntc2.HeaderText = StringTable.om(-339716284)
        Me.clmntc2.Name = StringTable.om(-339650486)
        Me.clmntc2.Width = 70
        '
        'clmntc3
        '
        Me.clmntc3.DataPropertyName = StringTable.om(-339650476)
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = StringTable.om(-339737272)
        DataGridViewCellStyle7.NullValue = Nothing
        Me.clmntc3.DefaultCellStyle = DataGridViewCellStyle7
        Me.clmntc3.HeaderText = StringTable.om(-339654617)
        Me.clmntc3.Name = StringTable.om(-339650142)
        Me.clmntc3.Width = 70
        '
        'clmntc4
        '
        Me.clmntc4.DataPropertyName = StringTable.om(-339650132)
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = StringTable.om(-339737272)
        DataGridViewCellStyle8.NullValue = Nothing
        Me.clmntc4.DefaultCellStyle = DataGridViewCellStyle8
        Me.clmntc4.HeaderText = StringTable.om(-339654607)
        Me.clmntc4.Name = StringTable.om(-339650118)
        Me.clmntc4.Width = 70
        '
        'clmntc5
        '
        Me.clmntc5.DataPropertyName = StringTable.om(-339650172)
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = StringTable.om(-339737272)
        Me.clmntc5.DefaultCellStyle = DataGridViewCellStyle9
        Me.clmntc5.HeaderText = StringTable.om(-339652804)
        Me.clmntc5.Name = StringTable.om(-339650158)
        Me.clmntc5.Width = 71
        '
        'clmnPDir
        '
        Me.clmnPDir.DataPropertyName = StringTable.om(-339650148)
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = StringTable.om(-339737272)
        DataGridViewCellStyle10.NullValue = Nothing
        Me.clmnPDir.DefaultCellStyle = DataGridViewCellStyle10
        Me.clmnPDir.HeaderText = StringTable.om(-339654116)
        Me.clmnPDir.Name = StringTable.om(-339650071)
        Me.clmnPDir.Width = 73
        '
        'clmnVol
        '
        Me.clmnVol.DataPropertyName = StringTable.om(-339650054)
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = StringTable.om(-339737272)
        Me.clmnVol.DefaultCellStyle = DataGridViewCellStyle2
        Me.clmnVol.HeaderText = StringTable.om(-339710383)
        Me.clmnVol.Name = StringTable.om(-339650106)
        Me.clmnVol.ToolTipText = StringTable.om(-339650096)
        Me.clmnVol.Width = 83
        '
        'optRes
        '
        Me.optRes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.optRes.AutoSize = True
        Me.optRes.BackColor = System.Drawing.Color.PapayaWhip
        Me.optRes.Font = New System.Drawing.Font(StringTable.om(-339737619), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRes.ForeColor = System.Drawing.Color.Blue
        Me.optRes.Location = New System.Drawing.Point(151, 235)
        Me.optRes.Name = StringTable.om(-339650257)
        Me.optRes.Size = New System.Drawing.Size(88, 17)
        Me.optRes.TabIndex = 2
        Me.optRes.Text = StringTable.om(-339650246)
        Me.optRes.UseVisualStyleBackColor = False
        '
        'optDir
        '
        Me.optDir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.optDir.AutoSize = True
        Me.optDir.BackColor = System.Drawing.Color.PapayaWhip
        Me.optDir.Font = New System.Drawing.Font(StringTable.om(-339737619), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDir.ForeColor = System.Drawing.Color.Blue
        Me.optDir.Location = New System.Drawing.Point(241, 235)
        Me.optDir.Name = StringTable.om(-339650295)
        Me.optDir.Size = New System.Drawing.Size(76, 17)
        Me.optDir.TabIndex = 3
        Me.optDir.Text = StringTable.om(-339654116)
        Me.optDir.UseVisualStyleBackColor = False
        '
        'StockTrendSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.optDir)
        Me.Controls.Add(Me.optRes)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.optSup)
        Me.Controls.Add(Me.panFind)
        Me.Controls.Add(Me.lblstat)
        Me.Controls.Add(Me.DGA)
        Me.Name = StringTable.om(-339650284)
        Me.Size = New System.Drawing.Size(508, 254)
        Me.panFind.ResumeLayout(False)
        Me.panFind.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DGA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents optAdjust As System.Windows.Forms.RadioButton
    Friend WithEvents optActual As System.Windows.Forms.RadioButton
    Friend WithEvents panFind As System.Windows.Forms.Panel
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents cmbCat As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblstat As System.Windows.Forms.Label
    Friend WithEvents DGA As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents optRes As System.Windows.Forms.RadioButton
    Friend WithEvents optSup As System.Windows.Forms.RadioButton
    Friend WithEvents optLong As System.Windows.Forms.RadioButton
    Friend WithEvents optMed As System.Windows.Forms.RadioButton
    Friend WithEvents optShort As System.Windows.Forms.RadioButton
    Friend WithEvents cmbSector As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents optDir As System.Windows.Forms.RadioButton
    Friend WithEvents CNam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnDLTP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmntc1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmntc2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmntc3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmntc4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmntc5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnPDir As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmnVol As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
