<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChartEditorControl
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
        Me.opt5 = New System.Windows.Forms.RadioButton()
        Me.opt4 = New System.Windows.Forms.RadioButton()
        Me.opt3 = New System.Windows.Forms.RadioButton()
        Me.opt2 = New System.Windows.Forms.RadioButton()
        Me.opt1 = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.picChart = New System.Windows.Forms.PictureBox()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.btnLay = New System.Windows.Forms.Button()
        Me.txtLay = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnAFL = New System.Windows.Forms.Button()
        CType(Me.picChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'opt5
        '
        Me.opt5.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt5.AutoSize = True
        Me.opt5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt5.Location = New System.Drawing.Point(555, 1)
        Me.opt5.Name = "opt5"
        Me.opt5.Size = New System.Drawing.Size(24, 23)
        Me.opt5.TabIndex = 6
        Me.opt5.TabStop = True
        Me.opt5.Text = "2Y"
        Me.opt5.UseVisualStyleBackColor = True
        '
        'opt4
        '
        Me.opt4.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt4.AutoSize = True
        Me.opt4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt4.Location = New System.Drawing.Point(531, 1)
        Me.opt4.Name = "opt4"
        Me.opt4.Size = New System.Drawing.Size(24, 23)
        Me.opt4.TabIndex = 5
        Me.opt4.TabStop = True
        Me.opt4.Text = "1M"
        Me.opt4.UseVisualStyleBackColor = True
        '
        'opt3
        '
        Me.opt3.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt3.AutoSize = True
        Me.opt3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt3.Location = New System.Drawing.Point(507, 1)
        Me.opt3.Name = "opt3"
        Me.opt3.Size = New System.Drawing.Size(24, 23)
        Me.opt3.TabIndex = 4
        Me.opt3.TabStop = True
        Me.opt3.Text = "6M"
        Me.opt3.UseVisualStyleBackColor = True
        '
        'opt2
        '
        Me.opt2.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt2.AutoSize = True
        Me.opt2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt2.Location = New System.Drawing.Point(483, 1)
        Me.opt2.Name = "opt2"
        Me.opt2.Size = New System.Drawing.Size(24, 23)
        Me.opt2.TabIndex = 3
        Me.opt2.TabStop = True
        Me.opt2.Text = "1W"
        Me.opt2.UseVisualStyleBackColor = True
        '
        'opt1
        '
        Me.opt1.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt1.AutoSize = True
        Me.opt1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt1.Location = New System.Drawing.Point(459, 1)
        Me.opt1.Name = "opt1"
        Me.opt1.Size = New System.Drawing.Size(24, 23)
        Me.opt1.TabIndex = 2
        Me.opt1.TabStop = True
        Me.opt1.Text = "1D"
        Me.opt1.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(419, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 207
        Me.Label6.Text = "Render"
        '
        'picChart
        '
        Me.picChart.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.picChart.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picChart.Location = New System.Drawing.Point(3, 25)
        Me.picChart.Name = "picChart"
        Me.picChart.Size = New System.Drawing.Size(579, 216)
        Me.picChart.TabIndex = 205
        Me.picChart.TabStop = False
        '
        'btnLay
        '
        Me.btnLay.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLay.Location = New System.Drawing.Point(380, 0)
        Me.btnLay.Name = "btnLay"
        Me.btnLay.Size = New System.Drawing.Size(27, 25)
        Me.btnLay.TabIndex = 1
        Me.btnLay.Text = "..."
        Me.btnLay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLay.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnLay.UseVisualStyleBackColor = True
        '
        'txtLay
        '
        Me.txtLay.Location = New System.Drawing.Point(48, 3)
        Me.txtLay.Name = "txtLay"
        Me.txtLay.ReadOnly = True
        Me.txtLay.Size = New System.Drawing.Size(326, 20)
        Me.txtLay.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 210
        Me.Label1.Text = "Import:"
        '
        'btnAFL
        '
        Me.btnAFL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAFL.Location = New System.Drawing.Point(627, 0)
        Me.btnAFL.Name = "btnAFL"
        Me.btnAFL.Size = New System.Drawing.Size(78, 25)
        Me.btnAFL.TabIndex = 7
        Me.btnAFL.Text = "AFL > "
        Me.btnAFL.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAFL.UseVisualStyleBackColor = True
        '
        'pnlChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Controls.Add(Me.btnAFL)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnLay)
        Me.Controls.Add(Me.txtLay)
        Me.Controls.Add(Me.opt5)
        Me.Controls.Add(Me.opt4)
        Me.Controls.Add(Me.opt3)
        Me.Controls.Add(Me.opt2)
        Me.Controls.Add(Me.opt1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.picChart)
        Me.DoubleBuffered = True
        Me.Name = "pnlChart"
        Me.Size = New System.Drawing.Size(708, 242)
        CType(Me.picChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents opt5 As System.Windows.Forms.RadioButton
    Friend WithEvents opt4 As System.Windows.Forms.RadioButton
    Friend WithEvents opt3 As System.Windows.Forms.RadioButton
    Friend WithEvents opt2 As System.Windows.Forms.RadioButton
    Friend WithEvents opt1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents picChart As System.Windows.Forms.PictureBox
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnLay As System.Windows.Forms.Button
    Friend WithEvents txtLay As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAFL As System.Windows.Forms.Button

End Class
