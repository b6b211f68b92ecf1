<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMChart
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMChart))
        Me.FirstChart = New StockIndicatorPanel()
        Me.SecondChart = New StockIndicatorPanel()
        Me.ThirdChart = New StockIndicatorPanel()
        Me.FourthChart = New StockIndicatorPanel()
        Me.SuspendLayout()
        '
        'FirstChart
        '
        Me.FirstChart.BackColor = System.Drawing.Color.Silver
        Me.FirstChart.Location = New System.Drawing.Point(85, 12)
        Me.FirstChart.Name = "FirstChart"
        Me.FirstChart.Size = New System.Drawing.Size(459, 319)
        Me.FirstChart.TabIndex = 0
        '
        'SecondChart
        '
        Me.SecondChart.BackColor = System.Drawing.Color.Silver
        Me.SecondChart.Location = New System.Drawing.Point(550, 12)
        Me.SecondChart.Name = "SecondChart"
        Me.SecondChart.Size = New System.Drawing.Size(459, 319)
        Me.SecondChart.TabIndex = 1
        '
        'ThirdChart
        '
        Me.ThirdChart.BackColor = System.Drawing.Color.Silver
        Me.ThirdChart.Location = New System.Drawing.Point(85, 337)
        Me.ThirdChart.Name = "ThirdChart"
        Me.ThirdChart.Size = New System.Drawing.Size(459, 319)
        Me.ThirdChart.TabIndex = 2
        '
        'FourthChart
        '
        Me.FourthChart.BackColor = System.Drawing.Color.Silver
        Me.FourthChart.Location = New System.Drawing.Point(550, 337)
        Me.FourthChart.Name = "FourthChart"
        Me.FourthChart.Size = New System.Drawing.Size(459, 319)
        Me.FourthChart.TabIndex = 3
        '
        'frmMChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.ClientSize = New System.Drawing.Size(1016, 668)
        Me.Controls.Add(Me.FourthChart)
        Me.Controls.Add(Me.ThirdChart)
        Me.Controls.Add(Me.SecondChart)
        Me.Controls.Add(Me.FirstChart)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMChart"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Chart"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FirstChart As StockIndicatorPanel
    Friend WithEvents SecondChart As StockIndicatorPanel
    Friend WithEvents ThirdChart As StockIndicatorPanel
    Friend WithEvents FourthChart As StockIndicatorPanel
End Class
