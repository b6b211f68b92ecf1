Partial Public Class ConfigurationPanel
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConfigurationPanel))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        SetTextBox12(New System.Windows.Forms.TextBox)
        SetTextBox2(New System.Windows.Forms.TextBox)
        SetTextBox10(New System.Windows.Forms.TextBox)
        SetCheckBox1(New System.Windows.Forms.CheckBox)
        SetCheckBox2(New System.Windows.Forms.CheckBox)
        SetButton12(New System.Windows.Forms.Button)
        SetComboBox1(New System.Windows.Forms.ComboBox)
        SetComboBox2(New System.Windows.Forms.ComboBox)
        SetTextBox4(New System.Windows.Forms.TextBox)
        SetLabel1(New System.Windows.Forms.Label)
        SetLabel2(New System.Windows.Forms.Label)
        SetDataGrid(New System.Windows.Forms.DataGridView)
        SetTextColumn1(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn2(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn3(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn4(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn5(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn6(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn7(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn8(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn9(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn10(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn11(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn12(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn13(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn14(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn15(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn16(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn17(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn18(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn19(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn20(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn21(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn22(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn23(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn24(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn25(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn26(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn27(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn28(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn29(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn30(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn31(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn32(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn33(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn34(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextColumn35(New System.Windows.Forms.DataGridViewTextBoxColumn)
        SetTextBox52(New System.Windows.Forms.TextBox)
        SetCheckBox12(New System.Windows.Forms.CheckBox)
        SetCheckBox4(New System.Windows.Forms.CheckBox)
        SetTextBox6(New System.Windows.Forms.TextBox)
        SetTextBox72(New System.Windows.Forms.TextBox)
        SetCheckBox52(New System.Windows.Forms.CheckBox)
        SetCheckBox6(New System.Windows.Forms.CheckBox)
        SetCheckBox7(New System.Windows.Forms.CheckBox)
        SetTextBox82(New System.Windows.Forms.TextBox)
        SetTextBox92(New System.Windows.Forms.TextBox)
        SetCheckBox22(New System.Windows.Forms.CheckBox)
        SetTextBox1(New System.Windows.Forms.TextBox)
        SetCheckBox32(New System.Windows.Forms.CheckBox)
        SetTextBox11(New System.Windows.Forms.TextBox)
        SetTextBox3(New System.Windows.Forms.TextBox)
        SetButton1(New System.Windows.Forms.Button)
        SetCheckBox3(New System.Windows.Forms.CheckBox)
        SetButton2(New System.Windows.Forms.Button)
        SetToolTip1(New System.Windows.Forms.ToolTip(Me._components))
        SetRadioButton1(New System.Windows.Forms.RadioButton)
        SetTextBox42(New System.Windows.Forms.TextBox)
        SetRadioButton2(New System.Windows.Forms.RadioButton)
        SetTextBox5(New System.Windows.Forms.TextBox)
        SetDateTimePicker1(New System.Windows.Forms.DateTimePicker)
        SetPanel1(New System.Windows.Forms.Panel)
        SetLabel13(New System.Windows.Forms.Label)
        SetTextBox62(New System.Windows.Forms.TextBox)
        SetLabel22(New System.Windows.Forms.Label)
        SetTextBox7(New System.Windows.Forms.TextBox)
        SetCheckBox42(New System.Windows.Forms.CheckBox)
        SetCheckBox5(New System.Windows.Forms.CheckBox)
        SetCheckBox62(New System.Windows.Forms.CheckBox)
        SetTextBox8(New System.Windows.Forms.TextBox)
        SetTextBox9(New System.Windows.Forms.TextBox)
        SetLabel3(New System.Windows.Forms.Label)
        SetPanel2(New System.Windows.Forms.Panel)
        SetComboBox15(New System.Windows.Forms.ComboBox)
        SetComboBox22(New System.Windows.Forms.ComboBox)
        SetButton3(New System.Windows.Forms.Button)
        SetComboBox3(New System.Windows.Forms.ComboBox)
        SetLabel4(New System.Windows.Forms.Label)
        SetComboBox4(New System.Windows.Forms.ComboBox)
        SetButton4(New System.Windows.Forms.Button)
        SetComboBox5(New System.Windows.Forms.ComboBox)
        SetComboBox6(New System.Windows.Forms.ComboBox)
        SetComboBox7(New System.Windows.Forms.ComboBox)
        SetComboBox8(New System.Windows.Forms.ComboBox)
        SetComboBox9(New System.Windows.Forms.ComboBox)
        SetLabel5(New System.Windows.Forms.Label)
        SetLabel6(New System.Windows.Forms.Label)
        SetComboBox10(New System.Windows.Forms.ComboBox)
        SetLabel7(New System.Windows.Forms.Label)
        SetComboBox11(New System.Windows.Forms.ComboBox)
        SetLabel8(New System.Windows.Forms.Label)
        SetLabel9(New System.Windows.Forms.Label)
        SetLabel10(New System.Windows.Forms.Label)
        SetComboBox12(New System.Windows.Forms.ComboBox)
        SetLabel11(New System.Windows.Forms.Label)
        SetComboBox13(New System.Windows.Forms.ComboBox)
        SetComboBox14(New System.Windows.Forms.ComboBox)
        SetLabel12(New System.Windows.Forms.Label)
        CType(GetDataGrid(), System.ComponentModel.ISupportInitialize).BeginInit()
        GetPanel1().SuspendLayout()
        GetPanel2().SuspendLayout()
        Me.SuspendLayout()
        GetTextBox12().Location = New System.Drawing.Point(312, 147)
        GetTextBox12().Name = StringTable.GetString(-339663063)
        GetTextBox12().Size = New System.Drawing.Size(23, 20)
        GetTextBox12().TabIndex = 28
        GetTextBox12().Text = StringTable.GetString(-339663052)
        GetTextBox12().TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        GetTextBox2().Location = New System.Drawing.Point(71, 49)
        GetTextBox2().Name = StringTable.GetString(-339663101)
        GetTextBox2().Size = New System.Drawing.Size(23, 20)
        GetTextBox2().TabIndex = 4
        GetTextBox2().Text = StringTable.GetString(-339663090)
        GetTextBox2().TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        GetTextBox10().Location = New System.Drawing.Point(210, 117)
        GetTextBox10().Name = StringTable.GetString(-339663083)
        GetTextBox10().Size = New System.Drawing.Size(23, 20)
        GetTextBox10().TabIndex = 20
        GetTextBox10().Text = StringTable.GetString(-339663008)
        GetTextBox10().TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        GetCheckBox12().AutoSize = True
        GetCheckBox12().Checked = True
        GetCheckBox12().CheckState = System.Windows.Forms.CheckState.Checked
        GetCheckBox12().Location = New System.Drawing.Point(166, 51)
        GetCheckBox12().Name = StringTable.GetString(-339662993)
        GetCheckBox12().Size = New System.Drawing.Size(81, 17)
        GetCheckBox12().TabIndex = 7
        GetCheckBox12().Text = StringTable.GetString(-339662977)
        GetCheckBox12().UseVisualStyleBackColor = True
        GetCheckBox2().AutoSize = True
        GetCheckBox2().Checked = True
        GetCheckBox2().CheckState = System.Windows.Forms.CheckState.Checked
        GetCheckBox2().Location = New System.Drawing.Point(17, 51)
        GetCheckBox2().Name = StringTable.GetString(-339663027)
        GetCheckBox2().Size = New System.Drawing.Size(57, 17)
        GetCheckBox2().TabIndex = 3
        GetCheckBox2().Text = StringTable.GetString(-339700265)
        GetCheckBox2().UseVisualStyleBackColor = True
        GetButton1().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetButton1().Image = CType(resources.GetObject(StringTable.GetString(-339663009)), System.Drawing.Image)
        GetButton1().Location = New System.Drawing.Point(273, 207)
        GetButton1().Name = StringTable.GetString(-339711524)
        GetButton1().Size = New System.Drawing.Size(82, 25)
        GetButton1().TabIndex = 34
        GetButton1().Text = StringTable.GetString(-339711698)
        GetButton1().TextAlign = System.Drawing.ContentAlignment.MiddleRight
        GetButton1().TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        GetButton1().UseVisualStyleBackColor = True
        GetComboBox15().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        GetComboBox15().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetComboBox15().FormattingEnabled = True
        GetComboBox15().Items.AddRange(New Object() {StringTable.GetString(-339716588), StringTable.GetString(-339663693), StringTable.GetString(-339663688), StringTable.GetString(-339663736), StringTable.GetString(-339663724), StringTable.GetString(-339663648), StringTable.GetString(-339663626)})
        GetComboBox15().Location = New System.Drawing.Point(145, 17)
        GetComboBox15().Name = StringTable.GetString(-339663679)
        GetComboBox15().Size = New System.Drawing.Size(95, 21)
        GetComboBox15().TabIndex = 2
        GetComboBox22().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        GetComboBox22().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetComboBox22().FormattingEnabled = True
        GetComboBox22().Items.AddRange(New Object() {StringTable.GetString(-339716588), StringTable.GetString(-339716098), StringTable.GetString(-339716154), StringTable.GetString(-339716146), StringTable.GetString(-339716138), StringTable.GetString(-339716130)})
        GetComboBox22().Location = New System.Drawing.Point(91, 17)
        GetComboBox22().Name = StringTable.GetString(-339716310)
        GetComboBox22().Size = New System.Drawing.Size(51, 21)
        GetComboBox22().TabIndex = 1
        GetTextBox4().Location = New System.Drawing.Point(97, 49)
        GetTextBox4().Name = StringTable.GetString(-339663662)
        GetTextBox4().Size = New System.Drawing.Size(23, 20)
        GetTextBox4().TabIndex = 5
        GetTextBox4().Text = StringTable.GetString(-339663651)
        GetTextBox4().TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        GetLabel13().AutoSize = True
        GetLabel13().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetLabel13().ForeColor = System.Drawing.Color.Black
        GetLabel13().Location = New System.Drawing.Point(88, 1)
        GetLabel13().Name = StringTable.GetString(-339734812)
        GetLabel13().Size = New System.Drawing.Size(26, 13)
        GetLabel13().TabIndex = 120
        GetLabel13().Text = StringTable.GetString(-339709211)
        GetLabel22().AutoSize = True
        GetLabel22().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetLabel22().ForeColor = System.Drawing.Color.Blue
        GetLabel22().Location = New System.Drawing.Point(143, 2)
        GetLabel22().Name = StringTable.GetString(-339737654)
        GetLabel22().Size = New System.Drawing.Size(36, 13)
        GetLabel22().TabIndex = 119
        GetLabel22().Text = StringTable.GetString(-339737379)
        GetDataGrid().AllowUserToAddRows = False
        GetDataGrid().AllowUserToDeleteRows = False
        GetDataGrid().AllowUserToOrderColumns = True
        GetDataGrid().AllowUserToResizeColumns = False
        GetDataGrid().AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        GetDataGrid().AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        GetDataGrid().Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        GetDataGrid().AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        GetDataGrid().ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.IndianRed
        DataGridViewCellStyle2.Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        GetDataGrid().ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        GetDataGrid().ColumnHeadersHeight = 22
        GetDataGrid().ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        GetDataGrid().Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {GetTextColumn1(), GetTextColumn2(), GetTextColumn3(), GetTextColumn4(), GetTextColumn5(), GetTextColumn6(), GetTextColumn7(), GetTextColumn8(), GetTextColumn9(), GetTextColumn10(), GetTextColumn11(), GetTextColumn12(), GetTextColumn13(), GetTextColumn14(), GetTextColumn15(), GetTextColumn16(), GetTextColumn17(), GetTextColumn18(), GetTextColumn19(), GetTextColumn20(), GetTextColumn21(), GetTextColumn22(), GetTextColumn23(), GetTextColumn24(), GetTextColumn25(), GetTextColumn26(), GetTextColumn27(), GetTextColumn28(), GetTextColumn29(), GetTextColumn30(), GetTextColumn31(), GetTextColumn32(), GetTextColumn33(), GetTextColumn34(), GetTextColumn35()})
        GetDataGrid().EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        GetDataGrid().EnableHeadersVisualStyles = False
        GetDataGrid().GridColor = System.Drawing.Color.Black
        GetDataGrid().Location = New System.Drawing.Point(0, 24)
        GetDataGrid().MultiSelect = False
        GetDataGrid().Name = StringTable.GetString(-339731551)
        GetDataGrid().RowHeadersVisible = False
        GetDataGrid().SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        GetDataGrid().ShowCellToolTips = False
        GetDataGrid().Size = New System.Drawing.Size(684, 307)
        GetDataGrid().TabIndex = 184
        GetTextColumn1().DataPropertyName = StringTable.GetString(-339737096)
        GetTextColumn1().Frozen = True
        GetTextColumn1().HeaderText = StringTable.GetString(-339737096)
        GetTextColumn1().Name = StringTable.GetString(-339737096)
        GetTextColumn1().Width = 60
        GetTextColumn2().DataPropertyName = StringTable.GetString(-339737302)
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = StringTable.GetString(-339731480)
        GetTextColumn2().DefaultCellStyle = DataGridViewCellStyle3
        GetTextColumn2().HeaderText = StringTable.GetString(-339737302)
        GetTextColumn2().Name = StringTable.GetString(-339737257)
        GetTextColumn2().Width = 59
        GetTextColumn3().DataPropertyName = StringTable.GetString(-339663836)
        GetTextColumn3().HeaderText = StringTable.GetString(-339663824)
        GetTextColumn3().Name = StringTable.GetString(-339663811)
        GetTextColumn3().Visible = False
        GetTextColumn3().Width = 55
        GetTextColumn4().DataPropertyName = StringTable.GetString(-339663864)
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = StringTable.GetString(-339663852)
        DataGridViewCellStyle4.NullValue = Nothing
        GetTextColumn4().DefaultCellStyle = DataGridViewCellStyle4
        GetTextColumn4().HeaderText = StringTable.GetString(-339663773)
        GetTextColumn4().Name = StringTable.GetString(-339663767)
        GetTextColumn4().Width = 49
        GetTextColumn5().DataPropertyName = StringTable.GetString(-339663756)
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = StringTable.GetString(-339663852)
        DataGridViewCellStyle5.NullValue = Nothing
        GetTextColumn5().DefaultCellStyle = DataGridViewCellStyle5
        GetTextColumn5().HeaderText = StringTable.GetString(-339663808)
        GetTextColumn5().Name = StringTable.GetString(-339663790)
        GetTextColumn5().Width = 64
        GetTextColumn6().DataPropertyName = StringTable.GetString(-339663779)
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = StringTable.GetString(-339663852)
        GetTextColumn6().DefaultCellStyle = DataGridViewCellStyle6
        GetTextColumn6().HeaderText = StringTable.GetString(-339700571)
        GetTextColumn6().Name = StringTable.GetString(-339663447)
        GetTextColumn6().Width = 49
        GetTextColumn7().DataPropertyName = StringTable.GetString(-339663435)
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = StringTable.GetString(-339663852)
        GetTextColumn7().DefaultCellStyle = DataGridViewCellStyle7
        GetTextColumn7().HeaderText = StringTable.GetString(-339663487)
        GetTextColumn7().Name = StringTable.GetString(-339663471)
        GetTextColumn7().Width = 84
        GetTextColumn8().DataPropertyName = StringTable.GetString(-339663459)
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = StringTable.GetString(-339737272)
        GetTextColumn8().DefaultCellStyle = DataGridViewCellStyle8
        GetTextColumn8().HeaderText = StringTable.GetString(-339663383)
        GetTextColumn8().Name = StringTable.GetString(-339663372)
        GetTextColumn8().Width = 69
        GetTextColumn9().DataPropertyName = StringTable.GetString(-339663417)
        GetTextColumn9().HeaderText = StringTable.GetString(-339663406)
        GetTextColumn9().Name = StringTable.GetString(-339663394)
        GetTextColumn9().Visible = False
        GetTextColumn9().Width = 68
        GetTextColumn10().DataPropertyName = StringTable.GetString(-339663576)
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = StringTable.GetString(-339663852)
        GetTextColumn10().DefaultCellStyle = DataGridViewCellStyle9
        GetTextColumn10().HeaderText = StringTable.GetString(-339700265)
        GetTextColumn10().Name = StringTable.GetString(-339663557)
        GetTextColumn10().Width = 62
        GetTextColumn11().DataPropertyName = StringTable.GetString(-339663612)
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = StringTable.GetString(-339663852)
        GetTextColumn11().DefaultCellStyle = DataGridViewCellStyle10
        GetTextColumn11().HeaderText = StringTable.GetString(-339663593)
        GetTextColumn11().Name = StringTable.GetString(-339663518)
        GetTextColumn11().Width = 66
        GetTextColumn12().DataPropertyName = StringTable.GetString(-339663508)
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        GetTextColumn12().DefaultCellStyle = DataGridViewCellStyle11
        GetTextColumn12().HeaderText = StringTable.GetString(-339663491)
        GetTextColumn12().Name = StringTable.GetString(-339663544)
        GetTextColumn12().Width = 64
        GetTextColumn13().DataPropertyName = StringTable.GetString(-339663521)
        GetTextColumn13().HeaderText = StringTable.GetString(-339662167)
        GetTextColumn13().Name = StringTable.GetString(-339662156)
        GetTextColumn13().Visible = False
        GetTextColumn13().Width = 65
        GetTextColumn14().DataPropertyName = StringTable.GetString(-339662197)
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = StringTable.GetString(-339663852)
        GetTextColumn14().DefaultCellStyle = DataGridViewCellStyle12
        GetTextColumn14().HeaderText = StringTable.GetString(-339662187)
        GetTextColumn14().Name = StringTable.GetString(-339662106)
        GetTextColumn14().Width = 77
        GetTextColumn15().DataPropertyName = StringTable.GetString(-339662090)
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = StringTable.GetString(-339663852)
        GetTextColumn15().DefaultCellStyle = DataGridViewCellStyle13
        GetTextColumn15().HeaderText = StringTable.GetString(-339662143)
        GetTextColumn15().Name = StringTable.GetString(-339662127)
        GetTextColumn15().Width = 75
        GetTextColumn16().DataPropertyName = StringTable.GetString(-339662304)
        GetTextColumn16().HeaderText = StringTable.GetString(-339662292)
        GetTextColumn16().Name = StringTable.GetString(-339662279)
        GetTextColumn16().Visible = False
        GetTextColumn16().Width = 59
        GetTextColumn17().DataPropertyName = StringTable.GetString(-339662326)
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = StringTable.GetString(-339663852)
        GetTextColumn17().DefaultCellStyle = DataGridViewCellStyle14
        GetTextColumn17().HeaderText = StringTable.GetString(-339662314)
        GetTextColumn17().Name = StringTable.GetString(-339662234)
        GetTextColumn17().Width = 81
        GetTextColumn18().DataPropertyName = StringTable.GetString(-339662217)
        GetTextColumn18().HeaderText = StringTable.GetString(-339662269)
        GetTextColumn18().Name = StringTable.GetString(-339662264)
        GetTextColumn18().Visible = False
        GetTextColumn18().Width = 54
        GetTextColumn19().DataPropertyName = StringTable.GetString(-339662247)
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = StringTable.GetString(-339737272)
        GetTextColumn19().DefaultCellStyle = DataGridViewCellStyle15
        GetTextColumn19().HeaderText = StringTable.GetString(-339661915)
        GetTextColumn19().Name = StringTable.GetString(-339661901)
        GetTextColumn19().Width = 48
        GetTextColumn20().DataPropertyName = StringTable.GetString(-339661892)
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = StringTable.GetString(-339737272)
        DataGridViewCellStyle16.NullValue = Nothing
        GetTextColumn20().DefaultCellStyle = DataGridViewCellStyle16
        GetTextColumn20().HeaderText = StringTable.GetString(-339661939)
        GetTextColumn20().Name = StringTable.GetString(-339661922)
        GetTextColumn20().Width = 77
        GetTextColumn21().DataPropertyName = StringTable.GetString(-339661843)
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = StringTable.GetString(-339737272)
        GetTextColumn21().DefaultCellStyle = DataGridViewCellStyle17
        GetTextColumn21().HeaderText = StringTable.GetString(-339661830)
        GetTextColumn21().Name = StringTable.GetString(-339661882)
        GetTextColumn21().Width = 57
        GetTextColumn22().DataPropertyName = StringTable.GetString(-339661871)
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = StringTable.GetString(-339737272)
        GetTextColumn22().DefaultCellStyle = DataGridViewCellStyle18
        GetTextColumn22().HeaderText = StringTable.GetString(-339661860)
        GetTextColumn22().Name = StringTable.GetString(-339662035)
        GetTextColumn22().Width = 72
        GetTextColumn23().DataPropertyName = StringTable.GetString(-339662018)
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = StringTable.GetString(-339737272)
        GetTextColumn23().DefaultCellStyle = DataGridViewCellStyle19
        GetTextColumn23().HeaderText = StringTable.GetString(-339662070)
        GetTextColumn23().Name = StringTable.GetString(-339662059)
        GetTextColumn23().Width = 63
        GetTextColumn24().DataPropertyName = StringTable.GetString(-339661977)
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = StringTable.GetString(-339737272)
        GetTextColumn24().DefaultCellStyle = DataGridViewCellStyle20
        GetTextColumn24().HeaderText = StringTable.GetString(-339661966)
        GetTextColumn24().Name = StringTable.GetString(-339662013)
        GetTextColumn24().Width = 72
        GetTextColumn25().DataPropertyName = StringTable.GetString(-339662004)
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = StringTable.GetString(-339737272)
        GetTextColumn25().DefaultCellStyle = DataGridViewCellStyle21
        GetTextColumn25().HeaderText = StringTable.GetString(-339661985)
        GetTextColumn25().Name = StringTable.GetString(-339662679)
        GetTextColumn25().Width = 69
        GetTextColumn26().DataPropertyName = StringTable.GetString(-339662662)
        GetTextColumn26().HeaderText = StringTable.GetString(-339662715)
        GetTextColumn26().Name = StringTable.GetString(-339662702)
        GetTextColumn26().Visible = False
        GetTextColumn26().Width = 60
        GetTextColumn27().DataPropertyName = StringTable.GetString(-339662621)
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = StringTable.GetString(-339737272)
        DataGridViewCellStyle22.NullValue = Nothing
        GetTextColumn27().DefaultCellStyle = DataGridViewCellStyle22
        GetTextColumn27().HeaderText = StringTable.GetString(-339662610)
        GetTextColumn27().Name = StringTable.GetString(-339662597)
        GetTextColumn27().Width = 60
        GetTextColumn28().DataPropertyName = StringTable.GetString(-339662652)
        GetTextColumn28().HeaderText = StringTable.GetString(-339662634)
        GetTextColumn28().Name = StringTable.GetString(-339662814)
        GetTextColumn28().Visible = False
        GetTextColumn28().Width = 66
        GetTextColumn29().DataPropertyName = StringTable.GetString(-339662798)
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = StringTable.GetString(-339737272)
        DataGridViewCellStyle23.NullValue = Nothing
        GetTextColumn29().DefaultCellStyle = DataGridViewCellStyle23
        GetTextColumn29().HeaderText = StringTable.GetString(-339662787)
        GetTextColumn29().Name = StringTable.GetString(-339662838)
        GetTextColumn29().Width = 60
        GetTextColumn30().DataPropertyName = StringTable.GetString(-339662821)
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = StringTable.GetString(-339737272)
        DataGridViewCellStyle24.NullValue = Nothing
        GetTextColumn30().DefaultCellStyle = DataGridViewCellStyle24
        GetTextColumn30().HeaderText = StringTable.GetString(-339662746)
        GetTextColumn30().Name = StringTable.GetString(-339662733)
        GetTextColumn30().Width = 60
        GetTextColumn31().DataPropertyName = StringTable.GetString(-339662724)
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Format = StringTable.GetString(-339737272)
        DataGridViewCellStyle25.NullValue = Nothing
        GetTextColumn31().DefaultCellStyle = DataGridViewCellStyle25
        GetTextColumn31().HeaderText = StringTable.GetString(-339662765)
        GetTextColumn31().Name = StringTable.GetString(-339662756)
        GetTextColumn31().Width = 76
        GetTextColumn32().DataPropertyName = StringTable.GetString(-339662415)
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Format = StringTable.GetString(-339737272)
        GetTextColumn32().DefaultCellStyle = DataGridViewCellStyle26
        GetTextColumn32().HeaderText = StringTable.GetString(-339662464)
        GetTextColumn32().Name = StringTable.GetString(-339662447)
        GetTextColumn32().Width = 76
        GetTextColumn33().DataPropertyName = StringTable.GetString(-339662362)
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = StringTable.GetString(-339731480)
        DataGridViewCellStyle27.NullValue = Nothing
        GetTextColumn33().DefaultCellStyle = DataGridViewCellStyle27
        GetTextColumn33().HeaderText = StringTable.GetString(-339662350)
        GetTextColumn33().Name = StringTable.GetString(-339662344)
        GetTextColumn33().Width = 48
        GetTextColumn34().DataPropertyName = StringTable.GetString(-339662390)
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Format = StringTable.GetString(-339731480)
        DataGridViewCellStyle28.NullValue = Nothing
        GetTextColumn34().DefaultCellStyle = DataGridViewCellStyle28
        GetTextColumn34().HeaderText = StringTable.GetString(-339662378)
        GetTextColumn34().Name = StringTable.GetString(-339662372)
        GetTextColumn34().Width = 45
        GetTextColumn35().DataPropertyName = StringTable.GetString(-339662546)
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = StringTable.GetString(-339731480)
        DataGridViewCellStyle29.NullValue = Nothing
        GetTextColumn35().DefaultCellStyle = DataGridViewCellStyle29
        GetTextColumn35().HeaderText = StringTable.GetString(-339662534)
        GetTextColumn35().Name = StringTable.GetString(-339662592)
        GetTextColumn35().Width = 53
        GetTextBox5().Location = New System.Drawing.Point(124, 49)
        GetTextBox5().Name = StringTable.GetString(-339662574)
        GetTextBox5().Size = New System.Drawing.Size(23, 20)
        GetTextBox5().TabIndex = 6
        GetTextBox5().Text = StringTable.GetString(-339699907)
        GetTextBox5().TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        GetCheckBox3().AutoSize = True
        GetCheckBox3().Checked = True
        GetCheckBox3().CheckState = System.Windows.Forms.CheckState.Checked
        GetCheckBox3().Location = New System.Drawing.Point(166, 119)
        GetCheckBox3().Name = StringTable.GetString(-339662563)
        GetCheckBox3().Size = New System.Drawing.Size(44, 17)
        GetCheckBox3().TabIndex = 19
        GetCheckBox3().Text = StringTable.GetString(-339663773)
        GetCheckBox3().UseVisualStyleBackColor = True
        GetCheckBox42().AutoSize = True
        GetCheckBox42().Checked = True
        GetCheckBox42().CheckState = System.Windows.Forms.CheckState.Checked
        GetCheckBox42().Location = New System.Drawing.Point(166, 150)
        GetCheckBox42().Name = StringTable.GetString(-339662488)
        GetCheckBox42().Size = New System.Drawing.Size(44, 17)
        GetCheckBox42().TabIndex = 25
        GetCheckBox42().Text = StringTable.GetString(-339700571)
        GetCheckBox42().UseVisualStyleBackColor = True
        GetTextBox6().Location = New System.Drawing.Point(210, 147)
        GetTextBox6().Name = StringTable.GetString(-339662469)
        GetTextBox6().Size = New System.Drawing.Size(23, 20)
        GetTextBox6().TabIndex = 26
        GetTextBox6().Text = StringTable.GetString(-339663008)
        GetTextBox6().TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        GetTextBox72().Location = New System.Drawing.Point(302, 84)
        GetTextBox72().Name = StringTable.GetString(-339662522)
        GetTextBox72().Size = New System.Drawing.Size(23, 20)
        GetTextBox72().TabIndex = 16
        GetTextBox72().Text = StringTable.GetString(-339712961)
        GetTextBox72().TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        GetCheckBox52().AutoSize = True
        GetCheckBox52().Checked = True
        GetCheckBox52().CheckState = System.Windows.Forms.CheckState.Checked
        GetCheckBox52().Location = New System.Drawing.Point(255, 150)
        GetCheckBox52().Name = StringTable.GetString(-339662511)
        GetCheckBox52().Size = New System.Drawing.Size(59, 17)
        GetCheckBox52().TabIndex = 27
        GetCheckBox52().Text = StringTable.GetString(-339663808)
        GetCheckBox52().UseVisualStyleBackColor = True
        GetCheckBox6().AutoSize = True
        GetCheckBox6().Location = New System.Drawing.Point(255, 86)
        GetCheckBox6().Name = StringTable.GetString(-339661152)
        GetCheckBox6().Size = New System.Drawing.Size(43, 17)
        GetCheckBox6().TabIndex = 15
        GetCheckBox6().Text = StringTable.GetString(-339661915)
        GetCheckBox6().UseVisualStyleBackColor = True
        GetCheckBox7().AutoSize = True
        GetCheckBox7().Location = New System.Drawing.Point(166, 86)
        GetCheckBox7().Name = StringTable.GetString(-339661133)
        GetCheckBox7().Size = New System.Drawing.Size(40, 17)
        GetCheckBox7().TabIndex = 13
        GetCheckBox7().Text = StringTable.GetString(-339661121)
        GetCheckBox7().UseVisualStyleBackColor = True
        GetTextBox82().Location = New System.Drawing.Point(332, 49)
        GetTextBox82().Name = StringTable.GetString(-339661178)
        GetTextBox82().Size = New System.Drawing.Size(23, 20)
        GetTextBox82().TabIndex = 9
        GetTextBox82().Text = StringTable.GetString(-339661163)
        GetTextBox82().TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        GetTextBox9().Location = New System.Drawing.Point(210, 84)
        GetTextBox9().Name = StringTable.GetString(-339661156)
        GetTextBox9().Size = New System.Drawing.Size(23, 20)
        GetTextBox9().TabIndex = 14
        GetTextBox9().Text = StringTable.GetString(-339712961)
        GetTextBox9().TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        GetCheckBox1().AutoSize = True
        GetCheckBox1().Checked = True
        GetCheckBox1().CheckState = System.Windows.Forms.CheckState.Checked
        GetCheckBox1().Location = New System.Drawing.Point(255, 51)
        GetCheckBox1().Name = StringTable.GetString(-339661080)
        GetCheckBox1().Size = New System.Drawing.Size(79, 17)
        GetCheckBox1().TabIndex = 8
        GetCheckBox1().Text = StringTable.GetString(-339661057)
        GetCheckBox1().UseVisualStyleBackColor = True
        GetTextBox1().Location = New System.Drawing.Point(302, 117)
        GetTextBox1().Name = StringTable.GetString(-339661106)
        GetTextBox1().Size = New System.Drawing.Size(23, 20)
        GetTextBox1().TabIndex = 178
        GetTextBox1().Text = StringTable.GetString(-339712961)
        GetTextBox1().TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        GetCheckBox22().AutoSize = True
        GetCheckBox22().Location = New System.Drawing.Point(255, 119)
        GetCheckBox22().Name = StringTable.GetString(-339661095)
        GetCheckBox22().Size = New System.Drawing.Size(48, 17)
        GetCheckBox22().TabIndex = 177
        GetCheckBox22().Text = StringTable.GetString(-339662534)
        GetCheckBox22().UseVisualStyleBackColor = True
        GetTextBox11().Location = New System.Drawing.Point(124, 149)
        GetTextBox11().Name = StringTable.GetString(-339661276)
        GetTextBox11().Size = New System.Drawing.Size(23, 20)
        GetTextBox11().TabIndex = 24
        GetTextBox11().Text = StringTable.GetString(-339715591)
        GetTextBox11().TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        GetTextBox3().Location = New System.Drawing.Point(71, 149)
        GetTextBox3().Name = StringTable.GetString(-339661258)
        GetTextBox3().Size = New System.Drawing.Size(23, 20)
        GetTextBox3().TabIndex = 23
        GetTextBox3().Text = StringTable.GetString(-339730053)
        GetTextBox3().TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        GetButton12().BackColor = System.Drawing.Color.DarkSlateBlue
        GetButton12().FlatStyle = System.Windows.Forms.FlatStyle.Popup
        GetButton12().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetButton12().ForeColor = System.Drawing.Color.White
        GetButton12().Location = New System.Drawing.Point(0, 0)
        GetButton12().Margin = New System.Windows.Forms.Padding(1)
        GetButton12().Name = StringTable.GetString(-339715922)
        GetButton12().Size = New System.Drawing.Size(75, 22)
        GetButton12().TabIndex = 0
        GetButton12().Text = StringTable.GetString(-339713181)
        GetButton12().UseVisualStyleBackColor = False
        GetCheckBox32().AutoSize = True
        GetCheckBox32().Checked = True
        GetCheckBox32().CheckState = System.Windows.Forms.CheckState.Checked
        GetCheckBox32().Location = New System.Drawing.Point(17, 151)
        GetCheckBox32().Name = StringTable.GetString(-339661312)
        GetCheckBox32().Size = New System.Drawing.Size(49, 17)
        GetCheckBox32().TabIndex = 21
        GetCheckBox32().Text = StringTable.GetString(-339661293)
        GetCheckBox32().UseVisualStyleBackColor = True
        GetButton2().BackColor = System.Drawing.Color.SaddleBrown
        GetButton2().FlatStyle = System.Windows.Forms.FlatStyle.Popup
        GetButton2().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetButton2().ForeColor = System.Drawing.Color.White
        GetButton2().Location = New System.Drawing.Point(75, 0)
        GetButton2().Margin = New System.Windows.Forms.Padding(1)
        GetButton2().Name = StringTable.GetString(-339661287)
        GetButton2().Size = New System.Drawing.Size(75, 22)
        GetButton2().TabIndex = 1
        GetButton2().Text = StringTable.GetString(-339715363)
        GetButton2().UseVisualStyleBackColor = False
        GetToolTip1().AutoPopDelay = 6000
        GetToolTip1().InitialDelay = 500
        GetToolTip1().IsBalloon = True
        GetToolTip1().ReshowDelay = 100
        GetToolTip1().ShowAlways = True
        GetRadioButton1().AutoSize = True
        GetRadioButton1().Checked = True
        GetRadioButton1().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetRadioButton1().ForeColor = System.Drawing.Color.Blue
        GetRadioButton1().Location = New System.Drawing.Point(17, 209)
        GetRadioButton1().Name = StringTable.GetString(-339714654)
        GetRadioButton1().Size = New System.Drawing.Size(107, 17)
        GetRadioButton1().TabIndex = 32
        GetRadioButton1().TabStop = True
        GetRadioButton1().Text = StringTable.GetString(-339738142)
        GetToolTip1().SetToolTip(GetRadioButton1(), StringTable.GetString(-339714638))
        GetRadioButton1().UseVisualStyleBackColor = True
        GetTextBox42().Location = New System.Drawing.Point(97, 149)
        GetTextBox42().Name = StringTable.GetString(-339661205)
        GetTextBox42().Size = New System.Drawing.Size(23, 20)
        GetTextBox42().TabIndex = 176
        GetTextBox42().Text = StringTable.GetString(-339712826)
        GetTextBox42().TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        GetRadioButton2().AutoSize = True
        GetRadioButton2().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetRadioButton2().ForeColor = System.Drawing.Color.Blue
        GetRadioButton2().Location = New System.Drawing.Point(134, 209)
        GetRadioButton2().Name = StringTable.GetString(-339714619)
        GetRadioButton2().Size = New System.Drawing.Size(94, 17)
        GetRadioButton2().TabIndex = 33
        GetRadioButton2().Text = StringTable.GetString(-339661195)
        GetRadioButton2().UseVisualStyleBackColor = True
        GetTextBox52().Location = New System.Drawing.Point(149, 179)
        GetTextBox52().Name = StringTable.GetString(-339661238)
        GetTextBox52().Size = New System.Drawing.Size(28, 20)
        GetTextBox52().TabIndex = 30
        GetTextBox52().Text = StringTable.GetString(-339661221)
        GetTextBox52().TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        GetDateTimePicker1().CustomFormat = StringTable.GetString(-339687332)
        GetDateTimePicker1().Format = System.Windows.Forms.DateTimePickerFormat.Custom
        GetDateTimePicker1().Location = New System.Drawing.Point(3, 17)
        GetDateTimePicker1().Name = StringTable.GetString(-339734882)
        GetDateTimePicker1().Size = New System.Drawing.Size(85, 20)
        GetDateTimePicker1().TabIndex = 0
        GetPanel1().Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        GetPanel1().BackColor = System.Drawing.Color.PapayaWhip
        GetPanel1().BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        GetPanel1().Controls.Add(GetComboBox14())
        GetPanel1().Controls.Add(GetLabel12())
        GetPanel1().Controls.Add(GetTextBox1())
        GetPanel1().Controls.Add(GetCheckBox22())
        GetPanel1().Controls.Add(GetTextBox12())
        GetPanel1().Controls.Add(GetTextBox11())
        GetPanel1().Controls.Add(GetTextBox3())
        GetPanel1().Controls.Add(GetCheckBox32())
        GetPanel1().Controls.Add(GetTextBox42())
        GetPanel1().Controls.Add(GetRadioButton2())
        GetPanel1().Controls.Add(GetRadioButton1())
        GetPanel1().Controls.Add(GetTextBox52())
        GetPanel1().Controls.Add(GetTextBox2())
        GetPanel1().Controls.Add(GetTextBox10())
        GetPanel1().Controls.Add(GetDateTimePicker1())
        GetPanel1().Controls.Add(GetLabel1())
        GetPanel1().Controls.Add(GetTextBox62())
        GetPanel1().Controls.Add(GetLabel2())
        GetPanel1().Controls.Add(GetTextBox7())
        GetPanel1().Controls.Add(GetCheckBox12())
        GetPanel1().Controls.Add(GetCheckBox2())
        GetPanel1().Controls.Add(GetButton1())
        GetPanel1().Controls.Add(GetComboBox15())
        GetPanel1().Controls.Add(GetCheckBox4())
        GetPanel1().Controls.Add(GetLabel22())
        GetPanel1().Controls.Add(GetComboBox22())
        GetPanel1().Controls.Add(GetCheckBox5())
        GetPanel1().Controls.Add(GetLabel13())
        GetPanel1().Controls.Add(GetTextBox4())
        GetPanel1().Controls.Add(GetTextBox5())
        GetPanel1().Controls.Add(GetCheckBox3())
        GetPanel1().Controls.Add(GetCheckBox42())
        GetPanel1().Controls.Add(GetTextBox6())
        GetPanel1().Controls.Add(GetTextBox72())
        GetPanel1().Controls.Add(GetCheckBox52())
        GetPanel1().Controls.Add(GetCheckBox6())
        GetPanel1().Controls.Add(GetCheckBox7())
        GetPanel1().Controls.Add(GetTextBox82())
        GetPanel1().Controls.Add(GetTextBox9())
        GetPanel1().Controls.Add(GetCheckBox1())
        GetPanel1().Controls.Add(GetCheckBox62())
        GetPanel1().Controls.Add(GetTextBox8())
        GetPanel1().Controls.Add(GetTextBox92())
        GetPanel1().Location = New System.Drawing.Point(0, 22)
        GetPanel1().Name = StringTable.GetString(-339711359)
        GetPanel1().Size = New System.Drawing.Size(370, 310)
        GetPanel1().TabIndex = 186
        GetLabel1().AutoSize = True
        GetLabel1().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetLabel1().ForeColor = System.Drawing.Color.Black
        GetLabel1().Location = New System.Drawing.Point(0, 1)
        GetLabel1().Name = StringTable.GetString(-339727710)
        GetLabel1().Size = New System.Drawing.Size(79, 13)
        GetLabel1().TabIndex = 168
        GetLabel1().Text = StringTable.GetString(-339660895)
        GetTextBox62().Location = New System.Drawing.Point(239, 179)
        GetTextBox62().Name = StringTable.GetString(-339660874)
        GetTextBox62().Size = New System.Drawing.Size(24, 20)
        GetTextBox62().TabIndex = 31
        GetTextBox62().Text = StringTable.GetString(-339728707)
        GetTextBox62().TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        GetLabel2().AutoSize = True
        GetLabel2().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetLabel2().ForeColor = System.Drawing.Color.Black
        GetLabel2().Location = New System.Drawing.Point(175, 182)
        GetLabel2().Name = StringTable.GetString(-339734861)
        GetLabel2().Size = New System.Drawing.Size(101, 13)
        GetLabel2().TabIndex = 173
        GetLabel2().Text = StringTable.GetString(-339660921)
        GetTextBox7().Location = New System.Drawing.Point(97, 117)
        GetTextBox7().Name = StringTable.GetString(-339660831)
        GetTextBox7().Size = New System.Drawing.Size(23, 20)
        GetTextBox7().TabIndex = 18
        GetTextBox7().Text = StringTable.GetString(-339663008)
        GetTextBox7().TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        GetCheckBox4().AutoSize = True
        GetCheckBox4().Checked = True
        GetCheckBox4().CheckState = System.Windows.Forms.CheckState.Checked
        GetCheckBox4().Location = New System.Drawing.Point(17, 182)
        GetCheckBox4().Name = StringTable.GetString(-339660815)
        GetCheckBox4().Size = New System.Drawing.Size(136, 17)
        GetCheckBox4().TabIndex = 29
        GetCheckBox4().Text = StringTable.GetString(-339714386)
        GetCheckBox4().UseVisualStyleBackColor = True
        GetCheckBox5().AutoSize = True
        GetCheckBox5().Checked = True
        GetCheckBox5().CheckState = System.Windows.Forms.CheckState.Checked
        GetCheckBox5().Location = New System.Drawing.Point(17, 119)
        GetCheckBox5().Name = StringTable.GetString(-339660862)
        GetCheckBox5().Size = New System.Drawing.Size(72, 17)
        GetCheckBox5().TabIndex = 17
        GetCheckBox5().Text = StringTable.GetString(-339661939)
        GetCheckBox5().UseVisualStyleBackColor = True
        GetCheckBox62().AutoSize = True
        GetCheckBox62().Location = New System.Drawing.Point(17, 86)
        GetCheckBox62().Name = StringTable.GetString(-339660846)
        GetCheckBox62().Size = New System.Drawing.Size(80, 17)
        GetCheckBox62().TabIndex = 10
        GetCheckBox62().Text = StringTable.GetString(-339661022)
        GetCheckBox62().UseVisualStyleBackColor = True
        GetTextBox8().Location = New System.Drawing.Point(124, 84)
        GetTextBox8().Name = StringTable.GetString(-339661007)
        GetTextBox8().Size = New System.Drawing.Size(23, 20)
        GetTextBox8().TabIndex = 12
        GetTextBox8().Text = StringTable.GetString(-339715591)
        GetTextBox8().TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        GetTextBox92().Location = New System.Drawing.Point(97, 84)
        GetTextBox92().Name = StringTable.GetString(-339660996)
        GetTextBox92().Size = New System.Drawing.Size(23, 20)
        GetTextBox92().TabIndex = 11
        GetTextBox92().Text = StringTable.GetString(-339663008)
        GetTextBox92().TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        GetLabel3().BackColor = System.Drawing.Color.PapayaWhip
        GetLabel3().Dock = System.Windows.Forms.DockStyle.Top
        GetLabel3().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetLabel3().ForeColor = System.Drawing.Color.Maroon
        GetLabel3().Location = New System.Drawing.Point(0, 0)
        GetLabel3().Name = StringTable.GetString(-339661048)
        GetLabel3().Size = New System.Drawing.Size(684, 21)
        GetLabel3().TabIndex = 185
        GetLabel3().Text = StringTable.GetString(-339694134)
        GetLabel3().TextAlign = System.Drawing.ContentAlignment.MiddleRight
        GetPanel2().BackColor = System.Drawing.Color.PapayaWhip
        GetPanel2().Controls.Add(GetComboBox1())
        GetPanel2().Controls.Add(GetComboBox2())
        GetPanel2().Controls.Add(GetButton3())
        GetPanel2().Controls.Add(GetComboBox3())
        GetPanel2().Controls.Add(GetLabel4())
        GetPanel2().Controls.Add(GetComboBox4())
        GetPanel2().Controls.Add(GetButton4())
        GetPanel2().Controls.Add(GetComboBox5())
        GetPanel2().Controls.Add(GetComboBox6())
        GetPanel2().Controls.Add(GetComboBox7())
        GetPanel2().Controls.Add(GetComboBox8())
        GetPanel2().Controls.Add(GetComboBox9())
        GetPanel2().Controls.Add(GetLabel5())
        GetPanel2().Controls.Add(GetLabel6())
        GetPanel2().Controls.Add(GetComboBox10())
        GetPanel2().Controls.Add(GetLabel7())
        GetPanel2().Controls.Add(GetComboBox11())
        GetPanel2().Controls.Add(GetLabel8())
        GetPanel2().Controls.Add(GetLabel9())
        GetPanel2().Controls.Add(GetLabel10())
        GetPanel2().Controls.Add(GetComboBox12())
        GetPanel2().Controls.Add(GetLabel11())
        GetPanel2().Controls.Add(GetComboBox13())
        GetPanel2().Location = New System.Drawing.Point(397, 55)
        GetPanel2().Name = StringTable.GetString(-339661030)
        GetPanel2().Size = New System.Drawing.Size(351, 257)
        GetPanel2().TabIndex = 179
        GetPanel2().Visible = False
        GetComboBox1().AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        GetComboBox1().AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        GetComboBox1().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        GetComboBox1().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetComboBox1().FormattingEnabled = True
        GetComboBox1().Items.AddRange(New Object() {StringTable.GetString(-339716588), StringTable.GetString(-339660950), StringTable.GetString(-339660936), StringTable.GetString(-339660984)})
        GetComboBox1().Location = New System.Drawing.Point(213, 54)
        GetComboBox1().Name = StringTable.GetString(-339660966)
        GetComboBox1().Size = New System.Drawing.Size(85, 21)
        GetComboBox1().TabIndex = 6
        GetComboBox2().AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        GetComboBox2().AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        GetComboBox2().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        GetComboBox2().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetComboBox2().FormattingEnabled = True
        GetComboBox2().Items.AddRange(New Object() {StringTable.GetString(-339716588), StringTable.GetString(-339660984), StringTable.GetString(-339661655)})
        GetComboBox2().Location = New System.Drawing.Point(41, 54)
        GetComboBox2().Name = StringTable.GetString(-339661638)
        GetComboBox2().Size = New System.Drawing.Size(85, 21)
        GetComboBox2().TabIndex = 4
        GetButton3().Enabled = False
        GetButton3().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetButton3().Image = ImageResources.edit
        GetButton3().Location = New System.Drawing.Point(103, 163)
        GetButton3().Name = StringTable.GetString(-339661686)
        GetButton3().Size = New System.Drawing.Size(71, 30)
        GetButton3().TabIndex = 13
        GetButton3().Text = StringTable.GetString(-339661670)
        GetButton3().TextAlign = System.Drawing.ContentAlignment.MiddleRight
        GetButton3().TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        GetButton3().UseVisualStyleBackColor = True
        GetComboBox3().AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        GetComboBox3().AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        GetComboBox3().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        GetComboBox3().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetComboBox3().FormattingEnabled = True
        GetComboBox3().Items.AddRange(New Object() {StringTable.GetString(-339716588), StringTable.GetString(-339661596), StringTable.GetString(-339661583), StringTable.GetString(-339661628), StringTable.GetString(-339661602), StringTable.GetString(-339661778), StringTable.GetString(-339661763), StringTable.GetString(-339661801), StringTable.GetString(-339661717), StringTable.GetString(-339661704), StringTable.GetString(-339661745), StringTable.GetString(-339661397), StringTable.GetString(-339661439), StringTable.GetString(-339661414), StringTable.GetString(-339661331), StringTable.GetString(-339661374), StringTable.GetString(-339661359), StringTable.GetString(-339661531), StringTable.GetString(-339661508), StringTable.GetString(-339661547), StringTable.GetString(-339661459)})
        GetComboBox3().Location = New System.Drawing.Point(213, 85)
        GetComboBox3().Name = StringTable.GetString(-339661497)
        GetComboBox3().Size = New System.Drawing.Size(132, 21)
        GetComboBox3().TabIndex = 9
        GetLabel4().AutoSize = True
        GetLabel4().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetLabel4().ForeColor = System.Drawing.Color.Black
        GetLabel4().Location = New System.Drawing.Point(175, 89)
        GetLabel4().Name = StringTable.GetString(-339734879)
        GetLabel4().Size = New System.Drawing.Size(40, 13)
        GetLabel4().TabIndex = 169
        GetLabel4().Text = StringTable.GetString(-339663491)
        GetComboBox4().AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        GetComboBox4().AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        GetComboBox4().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        GetComboBox4().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetComboBox4().FormattingEnabled = True
        GetComboBox4().Items.AddRange(New Object() {StringTable.GetString(-339716588), StringTable.GetString(-339660950), StringTable.GetString(-339660936), StringTable.GetString(-339660984)})
        GetComboBox4().Location = New System.Drawing.Point(41, 85)
        GetComboBox4().Name = StringTable.GetString(-339661477)
        GetComboBox4().Size = New System.Drawing.Size(85, 21)
        GetComboBox4().TabIndex = 8
        GetButton4().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetButton4().Image = ImageResources.save
        GetButton4().Location = New System.Drawing.Point(185, 163)
        GetButton4().Name = StringTable.GetString(-339734919)
        GetButton4().Size = New System.Drawing.Size(71, 30)
        GetButton4().TabIndex = 14
        GetButton4().Text = StringTable.GetString(-339734966)
        GetButton4().TextAlign = System.Drawing.ContentAlignment.MiddleRight
        GetButton4().TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        GetButton4().UseVisualStyleBackColor = True
        GetComboBox5().AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        GetComboBox5().AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        GetComboBox5().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        GetComboBox5().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetComboBox5().FormattingEnabled = True
        GetComboBox5().Items.AddRange(New Object() {StringTable.GetString(-339716588), StringTable.GetString(-339700026), StringTable.GetString(-339700019)})
        GetComboBox5().Location = New System.Drawing.Point(298, 54)
        GetComboBox5().Name = StringTable.GetString(-339660118)
        GetComboBox5().Size = New System.Drawing.Size(46, 21)
        GetComboBox5().TabIndex = 7
        GetComboBox6().AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        GetComboBox6().AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        GetComboBox6().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        GetComboBox6().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetComboBox6().FormattingEnabled = True
        GetComboBox6().Items.AddRange(New Object() {StringTable.GetString(-339716588), StringTable.GetString(-339660950), StringTable.GetString(-339660936), StringTable.GetString(-339660984)})
        GetComboBox6().Location = New System.Drawing.Point(213, 116)
        GetComboBox6().Name = StringTable.GetString(-339660102)
        GetComboBox6().Size = New System.Drawing.Size(85, 21)
        GetComboBox6().TabIndex = 12
        GetComboBox7().AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        GetComboBox7().AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        GetComboBox7().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        GetComboBox7().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetComboBox7().FormattingEnabled = True
        GetComboBox7().Items.AddRange(New Object() {StringTable.GetString(-339716588), StringTable.GetString(-339700026), StringTable.GetString(-339700019)})
        GetComboBox7().Location = New System.Drawing.Point(126, 116)
        GetComboBox7().Name = StringTable.GetString(-339660151)
        GetComboBox7().Size = New System.Drawing.Size(46, 21)
        GetComboBox7().TabIndex = 11
        GetComboBox8().AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        GetComboBox8().AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        GetComboBox8().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        GetComboBox8().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetComboBox8().FormattingEnabled = True
        GetComboBox8().Items.AddRange(New Object() {StringTable.GetString(-339716588), StringTable.GetString(-339660950), StringTable.GetString(-339660936), StringTable.GetString(-339660984)})
        GetComboBox8().Location = New System.Drawing.Point(213, 23)
        GetComboBox8().Name = StringTable.GetString(-339660135)
        GetComboBox8().Size = New System.Drawing.Size(85, 21)
        GetComboBox8().TabIndex = 2
        GetComboBox9().AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        GetComboBox9().AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        GetComboBox9().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        GetComboBox9().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetComboBox9().FormattingEnabled = True
        GetComboBox9().Items.AddRange(New Object() {StringTable.GetString(-339716588), StringTable.GetString(-339660950), StringTable.GetString(-339660936), StringTable.GetString(-339660984), StringTable.GetString(-339661655)})
        GetComboBox9().Location = New System.Drawing.Point(41, 116)
        GetComboBox9().Name = StringTable.GetString(-339660056)
        GetComboBox9().Size = New System.Drawing.Size(85, 21)
        GetComboBox9().TabIndex = 10
        GetLabel5().AutoSize = True
        GetLabel5().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetLabel5().ForeColor = System.Drawing.Color.Black
        GetLabel5().Location = New System.Drawing.Point(4, 58)
        GetLabel5().Name = StringTable.GetString(-339736204)
        GetLabel5().Size = New System.Drawing.Size(38, 13)
        GetLabel5().TabIndex = 158
        GetLabel5().Text = StringTable.GetString(-339700265)
        GetLabel6().AutoSize = True
        GetLabel6().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetLabel6().ForeColor = System.Drawing.Color.Black
        GetLabel6().Location = New System.Drawing.Point(7, 120)
        GetLabel6().Name = StringTable.GetString(-339736241)
        GetLabel6().Size = New System.Drawing.Size(35, 13)
        GetLabel6().TabIndex = 164
        GetLabel6().Text = StringTable.GetString(-339660033)
        GetComboBox10().AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        GetComboBox10().AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        GetComboBox10().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        GetComboBox10().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetComboBox10().FormattingEnabled = True
        GetComboBox10().Items.AddRange(New Object() {StringTable.GetString(-339716588), StringTable.GetString(-339700026), StringTable.GetString(-339700019)})
        GetComboBox10().Location = New System.Drawing.Point(298, 23)
        GetComboBox10().Name = StringTable.GetString(-339660085)
        GetComboBox10().Size = New System.Drawing.Size(46, 21)
        GetComboBox10().TabIndex = 3
        GetLabel7().AutoSize = True
        GetLabel7().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetLabel7().ForeColor = System.Drawing.Color.Black
        GetLabel7().Location = New System.Drawing.Point(2, 89)
        GetLabel7().Name = StringTable.GetString(-339736473)
        GetLabel7().Size = New System.Drawing.Size(40, 13)
        GetLabel7().TabIndex = 151
        GetLabel7().Text = StringTable.GetString(-339663808)
        GetComboBox11().AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        GetComboBox11().AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        GetComboBox11().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        GetComboBox11().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetComboBox11().FormattingEnabled = True
        GetComboBox11().Items.AddRange(New Object() {StringTable.GetString(-339716588), StringTable.GetString(-339660950), StringTable.GetString(-339660936), StringTable.GetString(-339660984)})
        GetComboBox11().Location = New System.Drawing.Point(41, 23)
        GetComboBox11().Name = StringTable.GetString(-339660069)
        GetComboBox11().Size = New System.Drawing.Size(85, 21)
        GetComboBox11().TabIndex = 0
        GetLabel8().AutoSize = True
        GetLabel8().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetLabel8().ForeColor = System.Drawing.Color.Black
        GetLabel8().Location = New System.Drawing.Point(190, 120)
        GetLabel8().Name = StringTable.GetString(-339736273)
        GetLabel8().Size = New System.Drawing.Size(25, 13)
        GetLabel8().TabIndex = 153
        GetLabel8().Text = StringTable.GetString(-339700571)
        GetLabel9().AutoSize = True
        GetLabel9().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetLabel9().ForeColor = System.Drawing.Color.Black
        GetLabel9().Location = New System.Drawing.Point(191, 27)
        GetLabel9().Name = StringTable.GetString(-339736293)
        GetLabel9().Size = New System.Drawing.Size(24, 13)
        GetLabel9().TabIndex = 155
        GetLabel9().Text = StringTable.GetString(-339661915)
        GetLabel10().AutoSize = True
        GetLabel10().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetLabel10().ForeColor = System.Drawing.Color.Black
        GetLabel10().Location = New System.Drawing.Point(17, 27)
        GetLabel10().Name = StringTable.GetString(-339738443)
        GetLabel10().Size = New System.Drawing.Size(25, 13)
        GetLabel10().TabIndex = 148
        GetLabel10().Text = StringTable.GetString(-339663773)
        GetComboBox12().AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        GetComboBox12().AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        GetComboBox12().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        GetComboBox12().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetComboBox12().FormattingEnabled = True
        GetComboBox12().Items.AddRange(New Object() {StringTable.GetString(-339716588), StringTable.GetString(-339700026), StringTable.GetString(-339700019)})
        GetComboBox12().Location = New System.Drawing.Point(126, 54)
        GetComboBox12().Name = StringTable.GetString(-339660246)
        GetComboBox12().Size = New System.Drawing.Size(46, 21)
        GetComboBox12().TabIndex = 5
        GetLabel11().AutoSize = True
        GetLabel11().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetLabel11().ForeColor = System.Drawing.Color.Black
        GetLabel11().Location = New System.Drawing.Point(173, 58)
        GetLabel11().Name = StringTable.GetString(-339736562)
        GetLabel11().Size = New System.Drawing.Size(42, 13)
        GetLabel11().TabIndex = 161
        GetLabel11().Text = StringTable.GetString(-339660229)
        GetComboBox13().AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        GetComboBox13().AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        GetComboBox13().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        GetComboBox13().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetComboBox13().FormattingEnabled = True
        GetComboBox13().Items.AddRange(New Object() {StringTable.GetString(-339716588), StringTable.GetString(-339700026), StringTable.GetString(-339700019)})
        GetComboBox13().Location = New System.Drawing.Point(126, 23)
        GetComboBox13().Name = StringTable.GetString(-339660283)
        GetComboBox13().Size = New System.Drawing.Size(46, 21)
        GetComboBox13().TabIndex = 1
        GetComboBox14().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        GetComboBox14().DropDownWidth = 200
        GetComboBox14().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetComboBox14().FormattingEnabled = True
        GetComboBox14().Location = New System.Drawing.Point(243, 17)
        GetComboBox14().Name = StringTable.GetString(-339712106)
        GetComboBox14().Size = New System.Drawing.Size(119, 21)
        GetComboBox14().TabIndex = 179
        GetLabel12().AutoSize = True
        GetLabel12().Font = New System.Drawing.Font(StringTable.GetString(-339737619), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GetLabel12().ForeColor = System.Drawing.Color.Blue
        GetLabel12().Location = New System.Drawing.Point(240, 1)
        GetLabel12().Name = StringTable.GetString(-339736424)
        GetLabel12().Size = New System.Drawing.Size(44, 13)
        GetLabel12().TabIndex = 180
        GetLabel12().Text = StringTable.GetString(-339716599)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(GetPanel2())
        Me.Controls.Add(GetButton12())
        Me.Controls.Add(GetPanel1())
        Me.Controls.Add(GetDataGrid())
        Me.Controls.Add(GetButton2())
        Me.Controls.Add(GetLabel3())
        Me.Name = StringTable.GetString(-339660267)
        Me.Size = New System.Drawing.Size(684, 333)
        CType(GetDataGrid(), System.ComponentModel.ISupportInitialize).EndInit()
        GetPanel1().ResumeLayout(False)
        GetPanel1().PerformLayout()
        GetPanel2().ResumeLayout(False)
        GetPanel2().PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    ' The controls InitializeComponent creates, under the names the code uses, and the accessors it
    ' creates and reads them through. Label1 to Label13 and ToolTip1 are declared in
    ' ConfigurationPanel.Designer.vb.
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' TextBox2 sits in Panel1 at x=71 on the y=49 row. It is the first of three 23-pixel,
    ''' right-aligned boxes after CheckBox2; the next two start at 97 and 124, leaving gaps of 3 and
    ''' then 4 pixels (71+23=94, 97+23=120). Its tab index of 4 follows CheckBox2's 3, so Tab moves
    ''' along that row from left to right.
    ''' </summary>
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' TextBox10 sits at (210,117), to the right of CheckBox3 at x=166. Its starting text comes
    ''' from the same StringTable entry as TextBox6, TextBox7 and TextBox92, so changing that one
    ''' entry changes all four defaults.
    ''' </summary>
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' CheckBox1 starts checked through both Checked and the matching CheckState, at (255,51) on
    ''' the first option row. TextBox82 at x=332, tab index 9, is the only control after it on that
    ''' row.
    ''' </summary>
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' CheckBox2 starts checked and leads the y=51 row at x=17. Its caption is read from the same
    ''' StringTable entry as TextColumn10's header and Label5's text, so all three show the same
    ''' words.
    ''' </summary>
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Button12 sits on the user control itself rather than on a panel, at (0,0) and 75 pixels
    ''' wide, so it ends exactly where Button2 starts at x=75. With FlatStyle Popup and
    ''' UseVisualStyleBackColor False, its own BackColor and white bold text are drawn instead of
    ''' the theme colors.
    ''' </summary>
    Friend WithEvents Button12 As System.Windows.Forms.Button
    ''' <summary>
    ''' ComboBox1 belongs to Panel2 at (213,54). As a DropDownList it accepts only its four listed
    ''' items, and SuggestAppend over ListItems completes typed text against that list. ComboBox4,
    ''' 6, 8 and 11 are filled from the same four StringTable entries in the same order, so a given
    ''' SelectedIndex names the same entry in each of them.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' ComboBox2 holds three items. The first is the entry that opens every preset list in this
    ''' control, the second is the last entry of ComboBox1's list, and the third appears elsewhere
    ''' only as ComboBox9's fifth item. Code that maps SelectedIndex to a value must use this list,
    ''' not ComboBox1's.
    ''' </summary>
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' DataGrid is anchored to all four sides, so it stretches with the control; at (0,24) and
    ''' 684x307 it ends at y=331, inside the control's 333-pixel height. InitializeComponent wraps
    ''' its setup in BeginInit/EndInit so the column and style settings are applied together. Users
    ''' cannot add or delete rows, EditProgrammatically keeps cells from being edited through the
    ''' UI, and selection covers one whole row at a time.
    ''' </summary>
    Friend WithEvents DataGrid As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' TextColumn1 is the first of the 35 columns added to DataGrid in TextColumn1 to TextColumn35
    ''' order, so Columns index n holds TextColumn(n+1). Users may reorder columns, but that changes
    ''' only DisplayIndex, not this index. The column is Frozen so it stays in view during
    ''' horizontal scrolling, and its bound property, header and Name all come from one StringTable
    ''' entry.
    ''' </summary>
    Friend WithEvents TextColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' TextColumn2 is right-aligned and uses a format string it shares with TextColumn33, 34 and
    ''' 35. Unlike TextColumn1, its Name comes from a different entry than its DataPropertyName, so
    ''' a lookup by Name and a lookup by bound property use different keys.
    ''' </summary>
    Friend WithEvents TextColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' TextColumn3 is bound but hidden. Seven columns are hidden this way (3, 9, 13, 16, 18, 26 and
    ''' 28), so 28 of the 35 are shown; the hidden cells still hold values that code can read.
    ''' </summary>
    Friend WithEvents TextColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' TextColumn4 uses the format shared by columns 4, 5, 6, 7, 10, 11, 14, 15 and 17. Columns 8,
    ''' 19 to 25, 27 and 29 to 32 share a second format, and columns 2, 33, 34 and 35 share a third.
    ''' This column's header entry is also CheckBox3's caption and Label10's text.
    ''' </summary>
    Friend WithEvents TextColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' TextColumn5 sets NullValue to Nothing, as do columns 4, 20, 27, 29, 30, 31, 33, 34 and 35.
    ''' The other formatted columns keep the cell style's default NullValue, so null cells can
    ''' display differently between the two groups. Its header entry is shared with CheckBox52 and
    ''' Label7.
    ''' </summary>
    Friend WithEvents TextColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' TextColumn6's header entry is also CheckBox42's caption and Label8's text.
    ''' </summary>
    Friend WithEvents TextColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The Width values set in InitializeComponent, such as 84 here, are only starting sizes.
    ''' DataGrid's AutoSizeColumnsMode is AllCells, so widths are recomputed from header and cell
    ''' content, and AllowUserToResizeColumns is False.
    ''' </summary>
    Friend WithEvents TextColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' TextColumn10's header entry is shared with CheckBox2's caption and Label5's text.
    ''' </summary>
    Friend WithEvents TextColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' TextColumn12 is the only visible column with an explicit MiddleLeft alignment and no format
    ''' string. Its header entry is also Label4's text in Panel2.
    ''' </summary>
    Friend WithEvents TextColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' TextColumn19's header entry is shared with CheckBox6's caption and Label9's text.
    ''' </summary>
    Friend WithEvents TextColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' TextColumn20's header entry is shared with CheckBox5's caption.
    ''' </summary>
    Friend WithEvents TextColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextColumn33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextColumn34 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' TextColumn35 is added last, so it is the rightmost column until a user reorders them. Its
    ''' header entry is CheckBox22's caption.
    ''' </summary>
    Friend WithEvents TextColumn35 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' TextBox52 sits at (149,179) and is 28 pixels wide, wider than the 23-pixel boxes in the rows
    ''' above. Label2 at x=175 separates it from TextBox62 at x=239, which is 24 wide.
    ''' </summary>
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' CheckBox12 starts checked at (166,51), between TextBox5 and CheckBox1.
    ''' </summary>
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' CheckBox4 starts checked and, at 136 pixels wide, leads the y=182 row with tab index 29.
    ''' TextBox52 (30) and TextBox62 (31) follow it.
    ''' </summary>
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox72 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox52 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Of the 13 check boxes in Panel1, only CheckBox6, CheckBox7, CheckBox22 and CheckBox62 are
    ''' not given Checked = True, so they start cleared while the other nine start checked.
    ''' </summary>
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox82 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox92 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' CheckBox22, TextBox1 and TextBox42 have tab indexes 177, 178 and 176, well above the 0 to 34
    ''' run used by the rest of Panel1. Tab therefore reaches them only after Button1 (34), in the
    ''' order TextBox42, CheckBox22, TextBox1, and then ComboBox14 (179).
    ''' </summary>
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox32 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Button1 sits in Panel1 at (273,207) with bold text. Its image is loaded from the control's
    ''' resources and placed before the text, which is aligned right. Its tab index of 34 closes the
    ''' main tab sequence of Panel1.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Button2 sits on the user control next to Button12 and uses the same popup flat style, so its
    ''' BackColor is also drawn in place of the theme color.
    ''' </summary>
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' Both radio buttons are children of Panel1, so they form one group: checking one clears the
    ''' other. RadioButton1 starts checked, and it is the only control given a tooltip through
    ''' ToolTip1.
    ''' </summary>
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' DateTimePicker1's CustomFormat takes effect only because Format is set to Custom; both
    ''' settings are needed. Its tab index of 0 makes it the first stop in Panel1.
    ''' </summary>
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' Panel1 is anchored top, bottom and left, so it grows in height with the control but keeps
    ''' its 370-pixel width. It sits at (0,22), over the left part of DataGrid, which starts at
    ''' (0,24). Because Panel1 is added to Controls before DataGrid, it is higher in z-order and
    ''' covers those grid columns while it is visible.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBox62 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label22 is the blue bold caption at (143,2), just above ComboBox15 at (145,17).
    ''' </summary>
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox42 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' CheckBox5 starts checked at (17,119) and leads the y=119 row, followed by TextBox7,
    ''' CheckBox3, TextBox10, CheckBox22 and TextBox1.
    ''' </summary>
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox62 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Panel2 starts hidden (Visible False) and is not anchored, so it keeps its position at
    ''' (397,55) and its 351x257 size. It holds eight labels, thirteen combo boxes, Button3 and
    ''' Button4. It is added first to Controls, which puts it at the top of the z-order, so when
    ''' shown it is drawn over DataGrid.
    ''' </summary>
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' ComboBox15 has seven items and ComboBox22 has six. Both are DropDownList boxes whose first
    ''' item is the shared leading entry, and unlike the Panel2 combo boxes they have no
    ''' autocomplete.
    ''' </summary>
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox22 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Button3 starts disabled and shows the edit image from ImageResources. Button3 (tab 13) and
    ''' Button4 (tab 14) come after Panel2's combo boxes, which use tab indexes 0 to 12.
    ''' </summary>
    Friend WithEvents Button3 As System.Windows.Forms.Button
    ''' <summary>
    ''' ComboBox3 is 132 pixels wide and is the widest list in Panel2, with 21 items that begin with
    ''' the shared leading entry. Its y=85 row has no 46-pixel combo box, so it spans from x=213 to
    ''' 345.
    ''' </summary>
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    ''' <summary>
    ''' ComboBox5, 7, 10, 12 and 13 share the same three items and are each 46 pixels wide. Each
    ''' sits at x=126 or x=298, directly after an 85-pixel combo box (41+85=126, 213+85=298), so
    ''' every pair touches.
    ''' </summary>
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' ComboBox9 has five items: ComboBox1's four plus the extra entry that ComboBox2 also
    ''' contains.
    ''' </summary>
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' ComboBox14 sits in Panel1 and gets no items in InitializeComponent. Its DropDownWidth of 200
    ''' is wider than its 119-pixel width, so the open list can show longer entries than the closed
    ''' box.
    ''' </summary>
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Each control is reached through a Friend Get function and a Private Set sub.
    ''' InitializeComponent creates every control through its Set sub before reading it back through
    ''' Get, so any Get called before InitializeComponent runs returns Nothing.
    ''' </summary>
    Friend Function GetTextBox12() As System.Windows.Forms.TextBox
        Return TextBox12
    End Function
    ''' <summary>
    ''' Each Set sub writes a WithEvents field. In VB, assigning a WithEvents field detaches
    ''' Handles-clause handlers from the old object and attaches them to the new one, so replacing a
    ''' control through its Set sub keeps its event wiring.
    ''' </summary>
    Private Sub SetTextBox12(ByVal value As System.Windows.Forms.TextBox)
        TextBox12 = value
    End Sub
    Friend Function GetTextBox2() As System.Windows.Forms.TextBox
        Return TextBox2
    End Function
    Private Sub SetTextBox2(ByVal value As System.Windows.Forms.TextBox)
        TextBox2 = value
    End Sub
    Friend Function GetTextBox10() As System.Windows.Forms.TextBox
        Return TextBox10
    End Function
    Private Sub SetTextBox10(ByVal value As System.Windows.Forms.TextBox)
        TextBox10 = value
    End Sub
    Friend Function GetCheckBox1() As System.Windows.Forms.CheckBox
        Return CheckBox1
    End Function
    Private Sub SetCheckBox1(ByVal value As System.Windows.Forms.CheckBox)
        CheckBox1 = value
    End Sub
    Friend Function GetCheckBox2() As System.Windows.Forms.CheckBox
        Return CheckBox2
    End Function
    Private Sub SetCheckBox2(ByVal value As System.Windows.Forms.CheckBox)
        CheckBox2 = value
    End Sub
    Friend Function GetButton12() As System.Windows.Forms.Button
        Return Button12
    End Function
    Private Sub SetButton12(ByVal value As System.Windows.Forms.Button)
        Button12 = value
    End Sub
    Friend Function GetComboBox1() As System.Windows.Forms.ComboBox
        Return ComboBox1
    End Function
    Private Sub SetComboBox1(ByVal value As System.Windows.Forms.ComboBox)
        ComboBox1 = value
    End Sub
    Friend Function GetComboBox2() As System.Windows.Forms.ComboBox
        Return ComboBox2
    End Function
    Private Sub SetComboBox2(ByVal value As System.Windows.Forms.ComboBox)
        ComboBox2 = value
    End Sub
    Friend Function GetTextBox4() As System.Windows.Forms.TextBox
        Return TextBox4
    End Function
    Private Sub SetTextBox4(ByVal value As System.Windows.Forms.TextBox)
        TextBox4 = value
    End Sub
    Friend Function GetLabel1() As System.Windows.Forms.Label
        Return Label1
    End Function
    Private Sub SetLabel1(ByVal value As System.Windows.Forms.Label)
        Label1 = value
    End Sub
    Friend Function GetLabel2() As System.Windows.Forms.Label
        Return Label2
    End Function
    Private Sub SetLabel2(ByVal value As System.Windows.Forms.Label)
        Label2 = value
    End Sub
    ''' <summary>
    ''' InitializeComponent casts this return value to ISupportInitialize for BeginInit and EndInit,
    ''' so the getter must return the same grid instance for both calls.
    ''' </summary>
    Friend Function GetDataGrid() As System.Windows.Forms.DataGridView
        Return DataGrid
    End Function
    ''' <summary>
    ''' The grid's Columns.AddRange runs only after all 35 SetTextColumn calls, so every
    ''' GetTextColumn must already return a column when the grid reads them.
    ''' </summary>
    Private Sub SetDataGrid(ByVal value As System.Windows.Forms.DataGridView)
        DataGrid = value
    End Sub
    Friend Function GetTextColumn1() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn1
    End Function
    Private Sub SetTextColumn1(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn1 = value
    End Sub
    Friend Function GetTextColumn2() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn2
    End Function
    Private Sub SetTextColumn2(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn2 = value
    End Sub
    Friend Function GetTextColumn3() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn3
    End Function
    Private Sub SetTextColumn3(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn3 = value
    End Sub
    Friend Function GetTextColumn4() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn4
    End Function
    Private Sub SetTextColumn4(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn4 = value
    End Sub
    Friend Function GetTextColumn5() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn5
    End Function
    Private Sub SetTextColumn5(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn5 = value
    End Sub
    Friend Function GetTextColumn6() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn6
    End Function
    Private Sub SetTextColumn6(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn6 = value
    End Sub
    Friend Function GetTextColumn7() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn7
    End Function
    Private Sub SetTextColumn7(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn7 = value
    End Sub
    Friend Function GetTextColumn8() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn8
    End Function
    Private Sub SetTextColumn8(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn8 = value
    End Sub
    Friend Function GetTextColumn9() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn9
    End Function
    Private Sub SetTextColumn9(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn9 = value
    End Sub
    Friend Function GetTextColumn10() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn10
    End Function
    Private Sub SetTextColumn10(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn10 = value
    End Sub
    Friend Function GetTextColumn11() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn11
    End Function
    Private Sub SetTextColumn11(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn11 = value
    End Sub
    Friend Function GetTextColumn12() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn12
    End Function
    Private Sub SetTextColumn12(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn12 = value
    End Sub
    Friend Function GetTextColumn13() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn13
    End Function
    Private Sub SetTextColumn13(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn13 = value
    End Sub
    Friend Function GetTextColumn14() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn14
    End Function
    Private Sub SetTextColumn14(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn14 = value
    End Sub
    Friend Function GetTextColumn15() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn15
    End Function
    Private Sub SetTextColumn15(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn15 = value
    End Sub
    Friend Function GetTextColumn16() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn16
    End Function
    Private Sub SetTextColumn16(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn16 = value
    End Sub
    Friend Function GetTextColumn17() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn17
    End Function
    Private Sub SetTextColumn17(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn17 = value
    End Sub
    Friend Function GetTextColumn18() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn18
    End Function
    Private Sub SetTextColumn18(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn18 = value
    End Sub
    Friend Function GetTextColumn19() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn19
    End Function
    Private Sub SetTextColumn19(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn19 = value
    End Sub
    Friend Function GetTextColumn20() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn20
    End Function
    Private Sub SetTextColumn20(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn20 = value
    End Sub
    Friend Function GetTextColumn21() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn21
    End Function
    Private Sub SetTextColumn21(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn21 = value
    End Sub
    Friend Function GetTextColumn22() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn22
    End Function
    Private Sub SetTextColumn22(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn22 = value
    End Sub
    Friend Function GetTextColumn23() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn23
    End Function
    Private Sub SetTextColumn23(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn23 = value
    End Sub
    Friend Function GetTextColumn24() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn24
    End Function
    Private Sub SetTextColumn24(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn24 = value
    End Sub
    Friend Function GetTextColumn25() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn25
    End Function
    Private Sub SetTextColumn25(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn25 = value
    End Sub
    Friend Function GetTextColumn26() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn26
    End Function
    Private Sub SetTextColumn26(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn26 = value
    End Sub
    Friend Function GetTextColumn27() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn27
    End Function
    Private Sub SetTextColumn27(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn27 = value
    End Sub
    Friend Function GetTextColumn28() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn28
    End Function
    Private Sub SetTextColumn28(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn28 = value
    End Sub
    Friend Function GetTextColumn29() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn29
    End Function
    Private Sub SetTextColumn29(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn29 = value
    End Sub
    Friend Function GetTextColumn30() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn30
    End Function
    Private Sub SetTextColumn30(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn30 = value
    End Sub
    Friend Function GetTextColumn31() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn31
    End Function
    Private Sub SetTextColumn31(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn31 = value
    End Sub
    Friend Function GetTextColumn32() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn32
    End Function
    Private Sub SetTextColumn32(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn32 = value
    End Sub
    Friend Function GetTextColumn33() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn33
    End Function
    Private Sub SetTextColumn33(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn33 = value
    End Sub
    Friend Function GetTextColumn34() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn34
    End Function
    Private Sub SetTextColumn34(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn34 = value
    End Sub
    Friend Function GetTextColumn35() As System.Windows.Forms.DataGridViewTextBoxColumn
        Return TextColumn35
    End Function
    Private Sub SetTextColumn35(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
        TextColumn35 = value
    End Sub
    Friend Function GetTextBox52() As System.Windows.Forms.TextBox
        Return TextBox52
    End Function
    Private Sub SetTextBox52(ByVal value As System.Windows.Forms.TextBox)
        TextBox52 = value
    End Sub
    Friend Function GetCheckBox12() As System.Windows.Forms.CheckBox
        Return CheckBox12
    End Function
    Private Sub SetCheckBox12(ByVal value As System.Windows.Forms.CheckBox)
        CheckBox12 = value
    End Sub
    Friend Function GetCheckBox4() As System.Windows.Forms.CheckBox
        Return CheckBox4
    End Function
    Private Sub SetCheckBox4(ByVal value As System.Windows.Forms.CheckBox)
        CheckBox4 = value
    End Sub
    Friend Function GetTextBox6() As System.Windows.Forms.TextBox
        Return TextBox6
    End Function
    Private Sub SetTextBox6(ByVal value As System.Windows.Forms.TextBox)
        TextBox6 = value
    End Sub
    Friend Function GetTextBox72() As System.Windows.Forms.TextBox
        Return TextBox72
    End Function
    Private Sub SetTextBox72(ByVal value As System.Windows.Forms.TextBox)
        TextBox72 = value
    End Sub
    Friend Function GetCheckBox52() As System.Windows.Forms.CheckBox
        Return CheckBox52
    End Function
    Private Sub SetCheckBox52(ByVal value As System.Windows.Forms.CheckBox)
        CheckBox52 = value
    End Sub
    Friend Function GetCheckBox6() As System.Windows.Forms.CheckBox
        Return CheckBox6
    End Function
    Private Sub SetCheckBox6(ByVal value As System.Windows.Forms.CheckBox)
        CheckBox6 = value
    End Sub
    Friend Function GetCheckBox7() As System.Windows.Forms.CheckBox
        Return CheckBox7
    End Function
    Private Sub SetCheckBox7(ByVal value As System.Windows.Forms.CheckBox)
        CheckBox7 = value
    End Sub
    Friend Function GetTextBox82() As System.Windows.Forms.TextBox
        Return TextBox82
    End Function
    Private Sub SetTextBox82(ByVal value As System.Windows.Forms.TextBox)
        TextBox82 = value
    End Sub
    Friend Function GetTextBox92() As System.Windows.Forms.TextBox
        Return TextBox92
    End Function
    Private Sub SetTextBox92(ByVal value As System.Windows.Forms.TextBox)
        TextBox92 = value
    End Sub
    Friend Function GetCheckBox22() As System.Windows.Forms.CheckBox
        Return CheckBox22
    End Function
    Private Sub SetCheckBox22(ByVal value As System.Windows.Forms.CheckBox)
        CheckBox22 = value
    End Sub
    Friend Function GetTextBox1() As System.Windows.Forms.TextBox
        Return TextBox1
    End Function
    Private Sub SetTextBox1(ByVal value As System.Windows.Forms.TextBox)
        TextBox1 = value
    End Sub
    Friend Function GetCheckBox32() As System.Windows.Forms.CheckBox
        Return CheckBox32
    End Function
    Private Sub SetCheckBox32(ByVal value As System.Windows.Forms.CheckBox)
        CheckBox32 = value
    End Sub
    Friend Function GetTextBox11() As System.Windows.Forms.TextBox
        Return TextBox11
    End Function
    Private Sub SetTextBox11(ByVal value As System.Windows.Forms.TextBox)
        TextBox11 = value
    End Sub
    Friend Function GetTextBox3() As System.Windows.Forms.TextBox
        Return TextBox3
    End Function
    Private Sub SetTextBox3(ByVal value As System.Windows.Forms.TextBox)
        TextBox3 = value
    End Sub
    Friend Function GetButton1() As System.Windows.Forms.Button
        Return Button1
    End Function
    Private Sub SetButton1(ByVal value As System.Windows.Forms.Button)
        Button1 = value
    End Sub
    Friend Function GetCheckBox3() As System.Windows.Forms.CheckBox
        Return CheckBox3
    End Function
    Private Sub SetCheckBox3(ByVal value As System.Windows.Forms.CheckBox)
        CheckBox3 = value
    End Sub
    Friend Function GetButton2() As System.Windows.Forms.Button
        Return Button2
    End Function
    Private Sub SetButton2(ByVal value As System.Windows.Forms.Button)
        Button2 = value
    End Sub
    ''' <summary>
    ''' ToolTip1 is constructed with the _components container, so it is disposed together with that
    ''' container. It appears as a balloon after 500 ms, stays for 6000 ms and reshows after 100 ms,
    ''' and ShowAlways lets it appear even when the control is inactive.
    ''' </summary>
    Friend Function GetToolTip1() As System.Windows.Forms.ToolTip
        Return ToolTip1
    End Function
    Private Sub SetToolTip1(ByVal value As System.Windows.Forms.ToolTip)
        ToolTip1 = value
    End Sub
    Friend Function GetRadioButton1() As System.Windows.Forms.RadioButton
        Return RadioButton1
    End Function
    Private Sub SetRadioButton1(ByVal value As System.Windows.Forms.RadioButton)
        RadioButton1 = value
    End Sub
    Friend Function GetTextBox42() As System.Windows.Forms.TextBox
        Return TextBox42
    End Function
    Private Sub SetTextBox42(ByVal value As System.Windows.Forms.TextBox)
        TextBox42 = value
    End Sub
    Friend Function GetRadioButton2() As System.Windows.Forms.RadioButton
        Return RadioButton2
    End Function
    Private Sub SetRadioButton2(ByVal value As System.Windows.Forms.RadioButton)
        RadioButton2 = value
    End Sub
    Friend Function GetTextBox5() As System.Windows.Forms.TextBox
        Return TextBox5
    End Function
    Private Sub SetTextBox5(ByVal value As System.Windows.Forms.TextBox)
        TextBox5 = value
    End Sub
    Friend Function GetDateTimePicker1() As System.Windows.Forms.DateTimePicker
        Return DateTimePicker1
    End Function
    Private Sub SetDateTimePicker1(ByVal value As System.Windows.Forms.DateTimePicker)
        DateTimePicker1 = value
    End Sub
    ''' <summary>
    ''' InitializeComponent brackets Panel1's setup with SuspendLayout, then ResumeLayout(False) and
    ''' PerformLayout, all through this getter. The 43 child controls are therefore laid out once,
    ''' after they are all added.
    ''' </summary>
    Friend Function GetPanel1() As System.Windows.Forms.Panel
        Return Panel1
    End Function
    Private Sub SetPanel1(ByVal value As System.Windows.Forms.Panel)
        Panel1 = value
    End Sub
    Friend Function GetLabel13() As System.Windows.Forms.Label
        Return Label13
    End Function
    Private Sub SetLabel13(ByVal value As System.Windows.Forms.Label)
        Label13 = value
    End Sub
    Friend Function GetTextBox62() As System.Windows.Forms.TextBox
        Return TextBox62
    End Function
    Private Sub SetTextBox62(ByVal value As System.Windows.Forms.TextBox)
        TextBox62 = value
    End Sub
    Friend Function GetLabel22() As System.Windows.Forms.Label
        Return Label22
    End Function
    Private Sub SetLabel22(ByVal value As System.Windows.Forms.Label)
        Label22 = value
    End Sub
    Friend Function GetTextBox7() As System.Windows.Forms.TextBox
        Return TextBox7
    End Function
    Private Sub SetTextBox7(ByVal value As System.Windows.Forms.TextBox)
        TextBox7 = value
    End Sub
    Friend Function GetCheckBox42() As System.Windows.Forms.CheckBox
        Return CheckBox42
    End Function
    Private Sub SetCheckBox42(ByVal value As System.Windows.Forms.CheckBox)
        CheckBox42 = value
    End Sub
    Friend Function GetCheckBox5() As System.Windows.Forms.CheckBox
        Return CheckBox5
    End Function
    Private Sub SetCheckBox5(ByVal value As System.Windows.Forms.CheckBox)
        CheckBox5 = value
    End Sub
    Friend Function GetCheckBox62() As System.Windows.Forms.CheckBox
        Return CheckBox62
    End Function
    Private Sub SetCheckBox62(ByVal value As System.Windows.Forms.CheckBox)
        CheckBox62 = value
    End Sub
    Friend Function GetTextBox8() As System.Windows.Forms.TextBox
        Return TextBox8
    End Function
    Private Sub SetTextBox8(ByVal value As System.Windows.Forms.TextBox)
        TextBox8 = value
    End Sub
    Friend Function GetTextBox9() As System.Windows.Forms.TextBox
        Return TextBox9
    End Function
    Private Sub SetTextBox9(ByVal value As System.Windows.Forms.TextBox)
        TextBox9 = value
    End Sub
    Friend Function GetLabel3() As System.Windows.Forms.Label
        Return Label3
    End Function
    Private Sub SetLabel3(ByVal value As System.Windows.Forms.Label)
        Label3 = value
    End Sub
    ''' <summary>
    ''' Panel2 goes through the same SuspendLayout, ResumeLayout(False) and PerformLayout bracket as
    ''' Panel1, so this getter must keep returning the same panel for the whole of
    ''' InitializeComponent.
    ''' </summary>
    Friend Function GetPanel2() As System.Windows.Forms.Panel
        Return Panel2
    End Function
    Private Sub SetPanel2(ByVal value As System.Windows.Forms.Panel)
        Panel2 = value
    End Sub
    Friend Function GetComboBox15() As System.Windows.Forms.ComboBox
        Return ComboBox15
    End Function
    Private Sub SetComboBox15(ByVal value As System.Windows.Forms.ComboBox)
        ComboBox15 = value
    End Sub
    Friend Function GetComboBox22() As System.Windows.Forms.ComboBox
        Return ComboBox22
    End Function
    Private Sub SetComboBox22(ByVal value As System.Windows.Forms.ComboBox)
        ComboBox22 = value
    End Sub
    ''' <summary>
    ''' Button3 is returned in its initial disabled state; nothing in InitializeComponent enables
    ''' it.
    ''' </summary>
    Friend Function GetButton3() As System.Windows.Forms.Button
        Return Button3
    End Function
    Private Sub SetButton3(ByVal value As System.Windows.Forms.Button)
        Button3 = value
    End Sub
    Friend Function GetComboBox3() As System.Windows.Forms.ComboBox
        Return ComboBox3
    End Function
    Private Sub SetComboBox3(ByVal value As System.Windows.Forms.ComboBox)
        ComboBox3 = value
    End Sub
    Friend Function GetLabel4() As System.Windows.Forms.Label
        Return Label4
    End Function
    Private Sub SetLabel4(ByVal value As System.Windows.Forms.Label)
        Label4 = value
    End Sub
    Friend Function GetComboBox4() As System.Windows.Forms.ComboBox
        Return ComboBox4
    End Function
    Private Sub SetComboBox4(ByVal value As System.Windows.Forms.ComboBox)
        ComboBox4 = value
    End Sub
    ''' <summary>
    ''' Button4 shows the save image from ImageResources, sits at (185,163) next to Button3, and
    ''' unlike Button3 starts enabled.
    ''' </summary>
    Friend Function GetButton4() As System.Windows.Forms.Button
        Return Button4
    End Function
    Private Sub SetButton4(ByVal value As System.Windows.Forms.Button)
        Button4 = value
    End Sub
    Friend Function GetComboBox5() As System.Windows.Forms.ComboBox
        Return ComboBox5
    End Function
    Private Sub SetComboBox5(ByVal value As System.Windows.Forms.ComboBox)
        ComboBox5 = value
    End Sub
    Friend Function GetComboBox6() As System.Windows.Forms.ComboBox
        Return ComboBox6
    End Function
    Private Sub SetComboBox6(ByVal value As System.Windows.Forms.ComboBox)
        ComboBox6 = value
    End Sub
    Friend Function GetComboBox7() As System.Windows.Forms.ComboBox
        Return ComboBox7
    End Function
    Private Sub SetComboBox7(ByVal value As System.Windows.Forms.ComboBox)
        ComboBox7 = value
    End Sub
    Friend Function GetComboBox8() As System.Windows.Forms.ComboBox
        Return ComboBox8
    End Function
    Private Sub SetComboBox8(ByVal value As System.Windows.Forms.ComboBox)
        ComboBox8 = value
    End Sub
    Friend Function GetComboBox9() As System.Windows.Forms.ComboBox
        Return ComboBox9
    End Function
    Private Sub SetComboBox9(ByVal value As System.Windows.Forms.ComboBox)
        ComboBox9 = value
    End Sub
    Friend Function GetLabel5() As System.Windows.Forms.Label
        Return Label5
    End Function
    Private Sub SetLabel5(ByVal value As System.Windows.Forms.Label)
        Label5 = value
    End Sub
    Friend Function GetLabel6() As System.Windows.Forms.Label
        Return Label6
    End Function
    Private Sub SetLabel6(ByVal value As System.Windows.Forms.Label)
        Label6 = value
    End Sub
    Friend Function GetComboBox10() As System.Windows.Forms.ComboBox
        Return ComboBox10
    End Function
    Private Sub SetComboBox10(ByVal value As System.Windows.Forms.ComboBox)
        ComboBox10 = value
    End Sub
    Friend Function GetLabel7() As System.Windows.Forms.Label
        Return Label7
    End Function
    Private Sub SetLabel7(ByVal value As System.Windows.Forms.Label)
        Label7 = value
    End Sub
    Friend Function GetComboBox11() As System.Windows.Forms.ComboBox
        Return ComboBox11
    End Function
    Private Sub SetComboBox11(ByVal value As System.Windows.Forms.ComboBox)
        ComboBox11 = value
    End Sub
    Friend Function GetLabel8() As System.Windows.Forms.Label
        Return Label8
    End Function
    Private Sub SetLabel8(ByVal value As System.Windows.Forms.Label)
        Label8 = value
    End Sub
    Friend Function GetLabel9() As System.Windows.Forms.Label
        Return Label9
    End Function
    Private Sub SetLabel9(ByVal value As System.Windows.Forms.Label)
        Label9 = value
    End Sub
    Friend Function GetLabel10() As System.Windows.Forms.Label
        Return Label10
    End Function
    Private Sub SetLabel10(ByVal value As System.Windows.Forms.Label)
        Label10 = value
    End Sub
    Friend Function GetComboBox12() As System.Windows.Forms.ComboBox
        Return ComboBox12
    End Function
    Private Sub SetComboBox12(ByVal value As System.Windows.Forms.ComboBox)
        ComboBox12 = value
    End Sub
    Friend Function GetLabel11() As System.Windows.Forms.Label
        Return Label11
    End Function
    Private Sub SetLabel11(ByVal value As System.Windows.Forms.Label)
        Label11 = value
    End Sub
    Friend Function GetComboBox13() As System.Windows.Forms.ComboBox
        Return ComboBox13
    End Function
    Private Sub SetComboBox13(ByVal value As System.Windows.Forms.ComboBox)
        ComboBox13 = value
    End Sub
    ''' <summary>
    ''' ComboBox14 has tab index 179, the highest in Panel1, so Tab reaches it last.
    ''' </summary>
    Friend Function GetComboBox14() As System.Windows.Forms.ComboBox
        Return ComboBox14
    End Function
    Private Sub SetComboBox14(ByVal value As System.Windows.Forms.ComboBox)
        ComboBox14 = value
    End Sub
    ''' <summary>
    ''' Label12 is the blue bold caption at (240,1), just above ComboBox14 at (243,17).
    ''' </summary>
    Friend Function GetLabel12() As System.Windows.Forms.Label
        Return Label12
    End Function
    ''' <summary>
    ''' SetLabel12 is the last Set call in InitializeComponent's creation sequence; the property
    ''' setup that follows relies on every control having been created by this point.
    ''' </summary>
    Private Sub SetLabel12(ByVal value As System.Windows.Forms.Label)
        Label12 = value
    End Sub
End Class
