<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIndList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIndList))
        Me.IndList = New System.Windows.Forms.ListBox
        Me.SelectButton = New System.Windows.Forms.Button
        Me.ExitButton = New System.Windows.Forms.Button
        Me.ReferenceLabel = New System.Windows.Forms.Label
        Me.FirstTextBox = New System.Windows.Forms.TextBox
        Me.ThirdTextBox = New System.Windows.Forms.TextBox
        Me.SecondTextBox = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'IndList
        '
        Me.IndList.ColumnWidth = 200
        Me.IndList.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndList.FormattingEnabled = True
        Me.IndList.ItemHeight = 16
        Me.IndList.Location = New System.Drawing.Point(5, 12)
        Me.IndList.MultiColumn = True
        Me.IndList.Name = "lstInd"
        Me.IndList.Size = New System.Drawing.Size(404, 436)
        Me.IndList.TabIndex = 0
        '
        'SelectButton
        '
        Me.SelectButton.Image = CType(ImageResources.Prev, System.Drawing.Image)
        Me.SelectButton.Location = New System.Drawing.Point(14, 454)
        Me.SelectButton.Name = "btnSelect"
        Me.SelectButton.Size = New System.Drawing.Size(72, 24)
        Me.SelectButton.TabIndex = 1
        Me.SelectButton.Text = "Select"
        Me.SelectButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SelectButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.SelectButton.UseVisualStyleBackColor = True
        '
        'ExitButton
        '
        Me.ExitButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ExitButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.Image = CType(ImageResources.Bataql, System.Drawing.Image)
        Me.ExitButton.Location = New System.Drawing.Point(87, 454)
        Me.ExitButton.Name = "btnExit"
        Me.ExitButton.Size = New System.Drawing.Size(72, 24)
        Me.ExitButton.TabIndex = 5
        Me.ExitButton.Text = "Exit"
        Me.ExitButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExitButton.UseVisualStyleBackColor = True
        '
        'ReferenceLabel
        '
        Me.ReferenceLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReferenceLabel.Location = New System.Drawing.Point(204, 457)
        Me.ReferenceLabel.Name = "Label12"
        Me.ReferenceLabel.Size = New System.Drawing.Size(82, 20)
        Me.ReferenceLabel.TabIndex = 128
        Me.ReferenceLabel.Text = "Parametrs"
        '
        'FirstTextBox
        '
        Me.FirstTextBox.Location = New System.Drawing.Point(279, 455)
        Me.FirstTextBox.Name = "txtP1"
        Me.FirstTextBox.Size = New System.Drawing.Size(32, 20)
        Me.FirstTextBox.TabIndex = 2
        Me.FirstTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ThirdTextBox
        '
        Me.ThirdTextBox.Location = New System.Drawing.Point(376, 455)
        Me.ThirdTextBox.Name = "txtP3"
        Me.ThirdTextBox.Size = New System.Drawing.Size(32, 20)
        Me.ThirdTextBox.TabIndex = 4
        Me.ThirdTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SecondTextBox
        '
        Me.SecondTextBox.Location = New System.Drawing.Point(327, 455)
        Me.SecondTextBox.Name = "txtP2"
        Me.SecondTextBox.Size = New System.Drawing.Size(32, 20)
        Me.SecondTextBox.TabIndex = 3
        Me.SecondTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmIndList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(414, 488)
        Me.Controls.Add(Me.FirstTextBox)
        Me.Controls.Add(Me.ThirdTextBox)
        Me.Controls.Add(Me.SecondTextBox)
        Me.Controls.Add(Me.SelectButton)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.IndList)
        Me.Controls.Add(Me.ReferenceLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmIndList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Indekser "
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents IndList As System.Windows.Forms.ListBox
    Friend WithEvents SelectButton As System.Windows.Forms.Button
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents ReferenceLabel As System.Windows.Forms.Label
    Friend WithEvents FirstTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ThirdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SecondTextBox As System.Windows.Forms.TextBox
End Class
