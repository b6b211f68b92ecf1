<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChartDashboard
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
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.YearlyGrid = New System.Windows.Forms.DataGridView
        Me.YearDateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YearValueColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LpeGrid = New System.Windows.Forms.DataGridView
        Me.LpeDateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LpeValueColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ShareGrid = New System.Windows.Forms.DataGridView
        Me.SharePeriodColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ShareDateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ShareColumnD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ShareColumnF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ShareColumnG = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ShareColumnI = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ShareColumnP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.MainTabControl = New System.Windows.Forms.TabControl
        Me.OverviewTab = New System.Windows.Forms.TabPage
        Me.ChartsTab = New System.Windows.Forms.TabPage
        Me.ShareChart = New ChartDirector.WinChartViewer
        Me.YearlyChart = New ChartDirector.WinChartViewer
        Me.LpeChart = New ChartDirector.WinChartViewer
        Me.CustomerLabel = New System.Windows.Forms.Label
        CType(Me.YearlyGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LpeGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShareGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainTabControl.SuspendLayout()
        Me.OverviewTab.SuspendLayout()
        Me.ChartsTab.SuspendLayout()
        CType(Me.ShareChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YearlyChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LpeChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'YearlyGrid
        '
        Me.YearlyGrid.AllowUserToAddRows = False
        Me.YearlyGrid.AllowUserToDeleteRows = False
        Me.YearlyGrid.AllowUserToOrderColumns = True
        Me.YearlyGrid.AllowUserToResizeColumns = False
        Me.YearlyGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        Me.YearlyGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.YearlyGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Indigo
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.YearlyGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.YearlyGrid.ColumnHeadersHeight = 22
        Me.YearlyGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.YearlyGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.YearDateColumn, Me.YearValueColumn})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.YearlyGrid.DefaultCellStyle = DataGridViewCellStyle7
        Me.YearlyGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.YearlyGrid.EnableHeadersVisualStyles = False
        Me.YearlyGrid.GridColor = System.Drawing.Color.Black
        Me.YearlyGrid.Location = New System.Drawing.Point(245, 32)
        Me.YearlyGrid.MultiSelect = False
        Me.YearlyGrid.Name = "YearlyGrid"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.YearlyGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.YearlyGrid.RowHeadersVisible = False
        Me.YearlyGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.YearlyGrid.ShowCellToolTips = False
        Me.YearlyGrid.Size = New System.Drawing.Size(177, 195)
        Me.YearlyGrid.TabIndex = 164
        '
        'YearDateColumn
        '
        Me.YearDateColumn.DataPropertyName = "Contract"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.Format = "MMM-yy"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.YearDateColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.YearDateColumn.HeaderText = "DATE"
        Me.YearDateColumn.Name = "YearDateColumn"
        Me.YearDateColumn.Width = 75
        '
        'YearValueColumn
        '
        Me.YearValueColumn.DataPropertyName = "EPS"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.YearValueColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.YearValueColumn.HeaderText = "Share"
        Me.YearValueColumn.Name = "YearValueColumn"
        Me.YearValueColumn.Width = 80
        '
        'LpeGrid
        '
        Me.LpeGrid.AllowUserToAddRows = False
        Me.LpeGrid.AllowUserToDeleteRows = False
        Me.LpeGrid.AllowUserToOrderColumns = True
        Me.LpeGrid.AllowUserToResizeColumns = False
        Me.LpeGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        Me.LpeGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.LpeGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Indigo
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.LpeGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.LpeGrid.ColumnHeadersHeight = 22
        Me.LpeGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.LpeGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LpeDateColumn, Me.LpeValueColumn})
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.LpeGrid.DefaultCellStyle = DataGridViewCellStyle14
        Me.LpeGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.LpeGrid.EnableHeadersVisualStyles = False
        Me.LpeGrid.GridColor = System.Drawing.Color.Black
        Me.LpeGrid.Location = New System.Drawing.Point(18, 32)
        Me.LpeGrid.MultiSelect = False
        Me.LpeGrid.Name = "LpeGrid"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.LpeGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.LpeGrid.RowHeadersVisible = False
        Me.LpeGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.LpeGrid.ShowCellToolTips = False
        Me.LpeGrid.Size = New System.Drawing.Size(177, 195)
        Me.LpeGrid.TabIndex = 163
        '
        'LpeDateColumn
        '
        Me.LpeDateColumn.DataPropertyName = "Contract"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "MMM-yy"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.LpeDateColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.LpeDateColumn.HeaderText = "DATE"
        Me.LpeDateColumn.Name = "LpeDateColumn"
        Me.LpeDateColumn.Width = 75
        '
        'LpeValueColumn
        '
        Me.LpeValueColumn.DataPropertyName = "EPS"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.LpeValueColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.LpeValueColumn.HeaderText = "Yearly EPS"
        Me.LpeValueColumn.Name = "LpeValueColumn"
        Me.LpeValueColumn.Width = 80
        '
        'ShareGrid
        '
        Me.ShareGrid.AllowUserToAddRows = False
        Me.ShareGrid.AllowUserToDeleteRows = False
        Me.ShareGrid.AllowUserToOrderColumns = True
        Me.ShareGrid.AllowUserToResizeColumns = False
        Me.ShareGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        Me.ShareGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.ShareGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Indigo
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ShareGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.ShareGrid.ColumnHeadersHeight = 22
        Me.ShareGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.ShareGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SharePeriodColumn, Me.ShareDateColumn, Me.ShareColumnD, Me.ShareColumnF, Me.ShareColumnG, Me.ShareColumnI, Me.ShareColumnP})
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ShareGrid.DefaultCellStyle = DataGridViewCellStyle17
        Me.ShareGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.ShareGrid.EnableHeadersVisualStyles = False
        Me.ShareGrid.GridColor = System.Drawing.Color.Black
        Me.ShareGrid.Location = New System.Drawing.Point(67, 235)
        Me.ShareGrid.MultiSelect = False
        Me.ShareGrid.Name = "ShareGrid"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ShareGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.ShareGrid.RowHeadersVisible = False
        Me.ShareGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ShareGrid.ShowCellToolTips = False
        Me.ShareGrid.Size = New System.Drawing.Size(301, 144)
        Me.ShareGrid.TabIndex = 162
        '
        'SharePeriodColumn
        '
        Me.SharePeriodColumn.DataPropertyName = "Bidāyat al-fitra al-māliyya"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SharePeriodColumn.DefaultCellStyle = DataGridViewCellStyle18
        Me.SharePeriodColumn.HeaderText = "Bidāyat al-fitra al-māliyya"
        Me.SharePeriodColumn.Name = "SharePeriodColumn"
        Me.SharePeriodColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SharePeriodColumn.Visible = False
        Me.SharePeriodColumn.Width = 80
        '
        'ShareDateColumn
        '
        Me.ShareDateColumn.DataPropertyName = "Contract"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Format = "MMM-yy"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.ShareDateColumn.DefaultCellStyle = DataGridViewCellStyle16
        Me.ShareDateColumn.HeaderText = "DATE"
        Me.ShareDateColumn.Name = "ShareDateColumn"
        Me.ShareDateColumn.Width = 75
        '
        'ShareColumnD
        '
        Me.ShareColumnD.DataPropertyName = "Ḥiṣṣa as-sūq"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "N2"
        DataGridViewCellStyle21.NullValue = Nothing
        Me.ShareColumnD.DefaultCellStyle = DataGridViewCellStyle21
        Me.ShareColumnD.HeaderText = "%"
        Me.ShareColumnD.Name = "ShareColumnD"
        Me.ShareColumnD.Width = 40
        '
        'ShareColumnF
        '
        Me.ShareColumnF.DataPropertyName = "Sahm as-sūq"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.ShareColumnF.DefaultCellStyle = DataGridViewCellStyle10
        Me.ShareColumnF.HeaderText = "M.Size"
        Me.ShareColumnF.Name = "ShareColumnF"
        Me.ShareColumnF.Width = 40
        '
        'ShareColumnG
        '
        Me.ShareColumnG.DataPropertyName = "Ḥiṣṣa al-ḍaraf"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.ShareColumnG.DefaultCellStyle = DataGridViewCellStyle11
        Me.ShareColumnG.HeaderText = "P.Size"
        Me.ShareColumnG.Name = "ShareColumnG"
        Me.ShareColumnG.Width = 40
        '
        'ShareColumnI
        '
        Me.ShareColumnI.DataPropertyName = "Bāʿā"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "N2"
        DataGridViewCellStyle22.NullValue = Nothing
        Me.ShareColumnI.DefaultCellStyle = DataGridViewCellStyle22
        Me.ShareColumnI.HeaderText = "Sold"
        Me.ShareColumnI.Name = "ShareColumnI"
        Me.ShareColumnI.Width = 40
        '
        'ShareColumnP
        '
        Me.ShareColumnP.DataPropertyName = "Sahm al-jamāhīriyya"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "N2"
        DataGridViewCellStyle23.NullValue = Nothing
        Me.ShareColumnP.DefaultCellStyle = DataGridViewCellStyle23
        Me.ShareColumnP.HeaderText = "P.Sh"
        Me.ShareColumnP.Name = "ShareColumnP"
        Me.ShareColumnP.Width = 40
        '
        'TitleLabel
        '
        Me.TitleLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.Black
        Me.TitleLabel.Location = New System.Drawing.Point(70, 3)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(319, 26)
        Me.TitleLabel.TabIndex = 166
        Me.TitleLabel.Text = "Yearly EPS  - Recurring Only"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MainTabControl
        '
        Me.MainTabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainTabControl.Controls.Add(Me.OverviewTab)
        Me.MainTabControl.Controls.Add(Me.ChartsTab)
        Me.MainTabControl.Location = New System.Drawing.Point(11, 1)
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(444, 406)
        Me.MainTabControl.TabIndex = 167
        '
        'OverviewTab
        '
        Me.OverviewTab.Controls.Add(Me.ShareGrid)
        Me.OverviewTab.Controls.Add(Me.TitleLabel)
        Me.OverviewTab.Controls.Add(Me.LpeGrid)
        Me.OverviewTab.Controls.Add(Me.YearlyGrid)
        Me.OverviewTab.Location = New System.Drawing.Point(4, 22)
        Me.OverviewTab.Name = "OverviewTab"
        Me.OverviewTab.Padding = New System.Windows.Forms.Padding(3)
        Me.OverviewTab.Size = New System.Drawing.Size(436, 380)
        Me.OverviewTab.TabIndex = 0
        Me.OverviewTab.Text = "Plitro Gene"
        Me.OverviewTab.UseVisualStyleBackColor = True
        '
        'ChartsTab
        '
        Me.ChartsTab.Controls.Add(Me.ShareChart)
        Me.ChartsTab.Controls.Add(Me.YearlyChart)
        Me.ChartsTab.Controls.Add(Me.LpeChart)
        Me.ChartsTab.Location = New System.Drawing.Point(4, 22)
        Me.ChartsTab.Name = "ChartsTab"
        Me.ChartsTab.Padding = New System.Windows.Forms.Padding(3)
        Me.ChartsTab.Size = New System.Drawing.Size(436, 380)
        Me.ChartsTab.TabIndex = 1
        Me.ChartsTab.Text = "Charts"
        Me.ChartsTab.UseVisualStyleBackColor = True
        '
        'ShareChart
        '
        Me.ShareChart.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ShareChart.Location = New System.Drawing.Point(0, 277)
        Me.ShareChart.Name = "ShareChart"
        Me.ShareChart.Size = New System.Drawing.Size(436, 131)
        Me.ShareChart.TabIndex = 54
        Me.ShareChart.TabStop = False
        '
        'YearlyChart
        '
        Me.YearlyChart.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.YearlyChart.Location = New System.Drawing.Point(0, 144)
        Me.YearlyChart.Name = "YearlyChart"
        Me.YearlyChart.Size = New System.Drawing.Size(436, 131)
        Me.YearlyChart.TabIndex = 53
        Me.YearlyChart.TabStop = False
        '
        'LpeChart
        '
        Me.LpeChart.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LpeChart.Location = New System.Drawing.Point(0, 1)
        Me.LpeChart.Name = "LpeChart"
        Me.LpeChart.Size = New System.Drawing.Size(436, 142)
        Me.LpeChart.TabIndex = 52
        Me.LpeChart.TabStop = False
        '
        'CustomerLabel
        '
        Me.CustomerLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CustomerLabel.AutoSize = True
        Me.CustomerLabel.BackColor = System.Drawing.Color.Transparent
        Me.CustomerLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerLabel.ForeColor = System.Drawing.Color.Black
        Me.CustomerLabel.Location = New System.Drawing.Point(238, 4)
        Me.CustomerLabel.Name = "CustomerLabel"
        Me.CustomerLabel.Size = New System.Drawing.Size(58, 13)
        Me.CustomerLabel.TabIndex = 168
        Me.CustomerLabel.Text = "lblCNam"
        Me.CustomerLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ChartDashboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Thistle
        Me.Controls.Add(Me.CustomerLabel)
        Me.Controls.Add(Me.MainTabControl)
        Me.Name = "ChartDashboard"
        Me.Size = New System.Drawing.Size(454, 409)
        CType(Me.YearlyGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LpeGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShareGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainTabControl.ResumeLayout(False)
        Me.OverviewTab.ResumeLayout(False)
        Me.OverviewTab.PerformLayout()
        Me.ChartsTab.ResumeLayout(False)
        CType(Me.ShareChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.YearlyChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LpeChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents YearlyGrid As System.Windows.Forms.DataGridView
    Friend WithEvents YearDateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YearValueColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LpeGrid As System.Windows.Forms.DataGridView
    Friend WithEvents LpeDateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LpeValueColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ShareGrid As System.Windows.Forms.DataGridView
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents SharePeriodColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ShareDateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ShareColumnD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ShareColumnF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ShareColumnG As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ShareColumnI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ShareColumnP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents OverviewTab As System.Windows.Forms.TabPage
    Friend WithEvents ChartsTab As System.Windows.Forms.TabPage
    Friend WithEvents YearlyChart As ChartDirector.WinChartViewer
    Friend WithEvents LpeChart As ChartDirector.WinChartViewer
    Friend WithEvents CustomerLabel As System.Windows.Forms.Label
    Friend WithEvents ShareChart As ChartDirector.WinChartViewer

End Class
