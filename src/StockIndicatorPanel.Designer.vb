<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StockIndicatorPanel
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
        Me.ChartViewer = New ChartDirector.WinChartViewer()
        Me.ScripCombo = New System.Windows.Forms.ComboBox()
        Me.IndicatorCombo = New System.Windows.Forms.ComboBox()
        Me.TypeCombo = New System.Windows.Forms.ComboBox()
        Me.IntraCombo = New System.Windows.Forms.ComboBox()
        Me.RangeCombo = New System.Windows.Forms.ComboBox()
        CType(Me.ChartViewer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChartViewer
        '
        Me.ChartViewer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ChartViewer.Location = New System.Drawing.Point(0, 27)
        Me.ChartViewer.Name = Global.Syreren.My.Resources.Message0
        Me.ChartViewer.Size = New System.Drawing.Size(459, 292)
        Me.ChartViewer.TabIndex = 51
        Me.ChartViewer.TabStop = False
        '
        'ScripCombo
        '
        Me.ScripCombo.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ScripCombo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ScripCombo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ScripCombo.BackColor = System.Drawing.Color.White
        Me.ScripCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ScripCombo.Font = New System.Drawing.Font(Global.Syreren.My.Resources.Message1, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScripCombo.ForeColor = System.Drawing.Color.Black
        Me.ScripCombo.FormattingEnabled = True
        Me.ScripCombo.Location = New System.Drawing.Point(1, 0)
        Me.ScripCombo.Name = Global.Syreren.My.Resources.Message2
        Me.ScripCombo.Size = New System.Drawing.Size(93, 21)
        Me.ScripCombo.TabIndex = 0
        '
        'IndicatorCombo
        '
        Me.IndicatorCombo.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.IndicatorCombo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.IndicatorCombo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.IndicatorCombo.BackColor = System.Drawing.Color.White
        Me.IndicatorCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IndicatorCombo.Font = New System.Drawing.Font(Global.Syreren.My.Resources.Message1, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndicatorCombo.ForeColor = System.Drawing.Color.Black
        Me.IndicatorCombo.FormattingEnabled = True
        Me.IndicatorCombo.Location = New System.Drawing.Point(94, 0)
        Me.IndicatorCombo.Name = Global.Syreren.My.Resources.Message3
        Me.IndicatorCombo.Size = New System.Drawing.Size(130, 21)
        Me.IndicatorCombo.TabIndex = 1
        '
        'TypeCombo
        '
        Me.TypeCombo.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.TypeCombo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TypeCombo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.TypeCombo.BackColor = System.Drawing.Color.White
        Me.TypeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TypeCombo.DropDownWidth = 115
        Me.TypeCombo.Font = New System.Drawing.Font(Global.Syreren.My.Resources.Message1, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeCombo.ForeColor = System.Drawing.Color.Black
        Me.TypeCombo.FormattingEnabled = True
        Me.TypeCombo.Items.AddRange(New Object() {Global.Syreren.My.Resources.Message4, Global.Syreren.My.Resources.Message5})
        Me.TypeCombo.Location = New System.Drawing.Point(224, 0)
        Me.TypeCombo.Name = Global.Syreren.My.Resources.Message6
        Me.TypeCombo.Size = New System.Drawing.Size(85, 21)
        Me.TypeCombo.TabIndex = 2
        '
        'IntraCombo
        '
        Me.IntraCombo.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.IntraCombo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.IntraCombo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.IntraCombo.BackColor = System.Drawing.Color.White
        Me.IntraCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IntraCombo.Font = New System.Drawing.Font(Global.Syreren.My.Resources.Message1, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IntraCombo.ForeColor = System.Drawing.Color.Black
        Me.IntraCombo.FormattingEnabled = True
        Me.IntraCombo.Items.AddRange(New Object() {Global.Syreren.My.Resources.Message7, Global.Syreren.My.Resources.Message8})
        Me.IntraCombo.Location = New System.Drawing.Point(309, 0)
        Me.IntraCombo.Name = Global.Syreren.My.Resources.Message9
        Me.IntraCombo.Size = New System.Drawing.Size(74, 21)
        Me.IntraCombo.TabIndex = 3
        '
        'RangeCombo
        '
        Me.RangeCombo.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.RangeCombo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.RangeCombo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RangeCombo.BackColor = System.Drawing.Color.White
        Me.RangeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RangeCombo.Font = New System.Drawing.Font(Global.Syreren.My.Resources.Message1, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RangeCombo.ForeColor = System.Drawing.Color.Black
        Me.RangeCombo.FormattingEnabled = True
        Me.RangeCombo.Items.AddRange(New Object() {Global.Syreren.My.Resources.Message10, Global.Syreren.My.Resources.Message11, Global.Syreren.My.Resources.Message12})
        Me.RangeCombo.Location = New System.Drawing.Point(383, 0)
        Me.RangeCombo.Name = Global.Syreren.My.Resources.Message13
        Me.RangeCombo.Size = New System.Drawing.Size(74, 21)
        Me.RangeCombo.TabIndex = 4
        '
        'StockIndicatorPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.Controls.Add(Me.RangeCombo)
        Me.Controls.Add(Me.IntraCombo)
        Me.Controls.Add(Me.TypeCombo)
        Me.Controls.Add(Me.IndicatorCombo)
        Me.Controls.Add(Me.ScripCombo)
        Me.Controls.Add(Me.ChartViewer)
        Me.Name = Global.Syreren.My.Resources.Message14
        Me.Size = New System.Drawing.Size(459, 319)
        CType(Me.ChartViewer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ChartViewer As ChartDirector.WinChartViewer
    Friend WithEvents ScripCombo As System.Windows.Forms.ComboBox
    Friend WithEvents IndicatorCombo As System.Windows.Forms.ComboBox
    Friend WithEvents TypeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents IntraCombo As System.Windows.Forms.ComboBox
    Friend WithEvents RangeCombo As System.Windows.Forms.ComboBox

End Class
