<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpdate))
        Me.DetailLabel = New System.Windows.Forms.Label
        Me.NewsRadio = New System.Windows.Forms.RadioButton
        Me.UpdateButton = New System.Windows.Forms.Button
        Me.ExitButton = New System.Windows.Forms.Button
        Me.PriceRadio = New System.Windows.Forms.RadioButton
        Me.AbCheckBox = New System.Windows.Forms.CheckBox
        Me.SoftRadio = New System.Windows.Forms.RadioButton
        Me.FinPerformRadio = New System.Windows.Forms.RadioButton
        Me.OptionsGroup = New System.Windows.Forms.GroupBox
        Me.DurationText = New System.Windows.Forms.TextBox
        Me.CriteriaCombo = New System.Windows.Forms.ComboBox
        Me.RemoveButton = New System.Windows.Forms.Button
        Me.RemainingLabel = New System.Windows.Forms.Label
        Me.DataSourceCombo = New System.Windows.Forms.ComboBox
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.ProxyCheck = New System.Windows.Forms.CheckBox
        Me.OptionsGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'DetailLabel
        '
        Me.DetailLabel.BackColor = System.Drawing.Color.Black
        Me.DetailLabel.ForeColor = System.Drawing.Color.White
        Me.DetailLabel.Location = New System.Drawing.Point(-1, 213)
        Me.DetailLabel.Name = "lblDet"
        Me.DetailLabel.Size = New System.Drawing.Size(353, 21)
        Me.DetailLabel.TabIndex = 11
        '
        'NewsRadio
        '
        Me.NewsRadio.AutoSize = True
        Me.NewsRadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewsRadio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.NewsRadio.Location = New System.Drawing.Point(110, 39)
        Me.NewsRadio.Name = "rbNews"
        Me.NewsRadio.Size = New System.Drawing.Size(119, 20)
        Me.NewsRadio.TabIndex = 1
        Me.NewsRadio.Text = "Download News"
        Me.NewsRadio.UseVisualStyleBackColor = True
        '
        'UpdateButton
        '
        Me.UpdateButton.BackColor = System.Drawing.Color.PeachPuff
        Me.UpdateButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.UpdateButton.Image = Global.ImageResources.button_ok
        Me.UpdateButton.Location = New System.Drawing.Point(99, 183)
        Me.UpdateButton.Name = "btnUpdate"
        Me.UpdateButton.Size = New System.Drawing.Size(69, 24)
        Me.UpdateButton.TabIndex = 6
        Me.UpdateButton.Text = "&Update"
        Me.UpdateButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UpdateButton.UseVisualStyleBackColor = False
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.Color.PeachPuff
        Me.ExitButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ExitButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ExitButton.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.ExitButton.Location = New System.Drawing.Point(174, 183)
        Me.ExitButton.Name = "btnExit"
        Me.ExitButton.Size = New System.Drawing.Size(69, 24)
        Me.ExitButton.TabIndex = 7
        Me.ExitButton.Text = "E&xit"
        Me.ExitButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExitButton.UseVisualStyleBackColor = False
        '
        'PriceRadio
        '
        Me.PriceRadio.AutoSize = True
        Me.PriceRadio.Checked = True
        Me.PriceRadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PriceRadio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PriceRadio.Location = New System.Drawing.Point(110, 14)
        Me.PriceRadio.Name = "rbPrice"
        Me.PriceRadio.Size = New System.Drawing.Size(117, 20)
        Me.PriceRadio.TabIndex = 0
        Me.PriceRadio.TabStop = True
        Me.PriceRadio.Text = "Download Price"
        Me.PriceRadio.UseVisualStyleBackColor = True
        '
        'AbCheckBox
        '
        Me.AbCheckBox.AutoSize = True
        Me.AbCheckBox.Location = New System.Drawing.Point(111, 122)
        Me.AbCheckBox.Name = "chkAB"
        Me.AbCheckBox.Size = New System.Drawing.Size(117, 17)
        Me.AbCheckBox.TabIndex = 4
        Me.AbCheckBox.Text = "Show price board"
        Me.AbCheckBox.UseVisualStyleBackColor = True
        '
        'SoftRadio
        '
        Me.SoftRadio.AutoSize = True
        Me.SoftRadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoftRadio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SoftRadio.Location = New System.Drawing.Point(110, 91)
        Me.SoftRadio.Name = "rbSoft"
        Me.SoftRadio.Size = New System.Drawing.Size(160, 20)
        Me.SoftRadio.TabIndex = 3
        Me.SoftRadio.Text = "Download Software"
        Me.SoftRadio.UseVisualStyleBackColor = True
        '
        'FinPerformRadio
        '
        Me.FinPerformRadio.AutoSize = True
        Me.FinPerformRadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FinPerformRadio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FinPerformRadio.Location = New System.Drawing.Point(110, 65)
        Me.FinPerformRadio.Name = "rbFinPerform"
        Me.FinPerformRadio.Size = New System.Drawing.Size(181, 20)
        Me.FinPerformRadio.TabIndex = 2
        Me.FinPerformRadio.Text = "Download Fin. Performance"
        Me.FinPerformRadio.UseVisualStyleBackColor = True
        '
        'OptionsGroup
        '
        Me.OptionsGroup.Controls.Add(Me.DurationText)
        Me.OptionsGroup.Controls.Add(Me.CriteriaCombo)
        Me.OptionsGroup.Controls.Add(Me.RemoveButton)
        Me.OptionsGroup.Controls.Add(Me.RemainingLabel)
        Me.OptionsGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionsGroup.Location = New System.Drawing.Point(7, 244)
        Me.OptionsGroup.Name = "GroupBox1"
        Me.OptionsGroup.Size = New System.Drawing.Size(327, 60)
        Me.OptionsGroup.TabIndex = 33
        Me.OptionsGroup.TabStop = False
        Me.OptionsGroup.Text = "Reminder"
        '
        'DurationText
        '
        Me.DurationText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DurationText.Location = New System.Drawing.Point(145, 24)
        Me.DurationText.Name = "txtDur"
        Me.DurationText.Size = New System.Drawing.Size(25, 20)
        Me.DurationText.TabIndex = 1
        Me.DurationText.Text = "1"
        Me.DurationText.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CriteriaCombo
        '
        Me.CriteriaCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CriteriaCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CriteriaCombo.FormattingEnabled = True
        Me.CriteriaCombo.Items.AddRange(New Object() {"day(s).", "month(s)."})
        Me.CriteriaCombo.Location = New System.Drawing.Point(207, 24)
        Me.CriteriaCombo.Name = "cmbCrit"
        Me.CriteriaCombo.Size = New System.Drawing.Size(85, 21)
        Me.CriteriaCombo.TabIndex = 2
        '
        'RemoveButton
        '
        Me.RemoveButton.BackColor = System.Drawing.Color.PeachPuff
        Me.RemoveButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RemoveButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemoveButton.Image = Global.ImageResources.clock
        Me.RemoveButton.Location = New System.Drawing.Point(33, 21)
        Me.RemoveButton.Name = "btnRem"
        Me.RemoveButton.Size = New System.Drawing.Size(77, 24)
        Me.RemoveButton.TabIndex = 0
        Me.RemoveButton.Text = "Remind me"
        Me.RemoveButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RemoveButton.UseVisualStyleBackColor = False
        '
        'RemainingLabel
        '
        Me.RemainingLabel.AutoSize = True
        Me.RemainingLabel.Location = New System.Drawing.Point(114, 26)
        Me.RemainingLabel.Name = "lblRem"
        Me.RemainingLabel.Size = New System.Drawing.Size(96, 13)
        Me.RemainingLabel.TabIndex = 0
        Me.RemainingLabel.Text = "update after every"
        '
        'DataSourceCombo
        '
        Me.DataSourceCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DataSourceCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataSourceCombo.FormattingEnabled = True
        Me.DataSourceCombo.Items.AddRange(New Object() {"Budapest Stock Exchange", "Vienna Stock Exchange"})
        Me.DataSourceCombo.Location = New System.Drawing.Point(144, 152)
        Me.DataSourceCombo.Name = "cmbDtSrc"
        Me.DataSourceCombo.Size = New System.Drawing.Size(121, 21)
        Me.DataSourceCombo.TabIndex = 5
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TitleLabel.Location = New System.Drawing.Point(85, 153)
        Me.TitleLabel.Name = "Label1"
        Me.TitleLabel.Size = New System.Drawing.Size(56, 15)
        Me.TitleLabel.TabIndex = 35
        Me.TitleLabel.Text = "Data path"
        '
        'ProxyCheck
        '
        Me.ProxyCheck.AutoSize = True
        Me.ProxyCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProxyCheck.Location = New System.Drawing.Point(60, 321)
        Me.ProxyCheck.Name = "chkProxy"
        Me.ProxyCheck.Size = New System.Drawing.Size(231, 17)
        Me.ProxyCheck.TabIndex = 36
        Me.ProxyCheck.Text = "Use a proxy to access the public Websites"
        Me.ProxyCheck.UseVisualStyleBackColor = True
        '
        'frmUpdate
        '
        Me.AcceptButton = Me.UpdateButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Azure
        Me.CancelButton = Me.ExitButton
        Me.ClientSize = New System.Drawing.Size(342, 344)
        Me.Controls.Add(Me.ProxyCheck)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.DataSourceCombo)
        Me.Controls.Add(Me.OptionsGroup)
        Me.Controls.Add(Me.FinPerformRadio)
        Me.Controls.Add(Me.SoftRadio)
        Me.Controls.Add(Me.AbCheckBox)
        Me.Controls.Add(Me.PriceRadio)
        Me.Controls.Add(Me.NewsRadio)
        Me.Controls.Add(Me.DetailLabel)
        Me.Controls.Add(Me.UpdateButton)
        Me.Controls.Add(Me.ExitButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmUpdate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Update Database"
        Me.OptionsGroup.ResumeLayout(False)
        Me.OptionsGroup.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UpdateButton As System.Windows.Forms.Button
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents DetailLabel As System.Windows.Forms.Label
    Friend WithEvents NewsRadio As System.Windows.Forms.RadioButton
    Friend WithEvents PriceRadio As System.Windows.Forms.RadioButton
    Friend WithEvents AbCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SoftRadio As System.Windows.Forms.RadioButton
    Friend WithEvents FinPerformRadio As System.Windows.Forms.RadioButton
    Friend WithEvents OptionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents DurationText As System.Windows.Forms.TextBox
    Friend WithEvents CriteriaCombo As System.Windows.Forms.ComboBox
    Friend WithEvents RemoveButton As System.Windows.Forms.Button
    Friend WithEvents RemainingLabel As System.Windows.Forms.Label
    Friend WithEvents DataSourceCombo As System.Windows.Forms.ComboBox
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents ProxyCheck As System.Windows.Forms.CheckBox
End Class
