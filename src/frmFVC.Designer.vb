<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFVC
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFVC))
        Me.ScripComboBox = New System.Windows.Forms.ComboBox
        Me.ScripCaptionLabel = New System.Windows.Forms.Label
        Me.ExitButton = New System.Windows.Forms.Button
        Me.FileChangeButton = New System.Windows.Forms.Button
        Me.CurrentFileValueBox = New System.Windows.Forms.TextBox
        Me.CurrentFileValueCaption = New System.Windows.Forms.Label
        Me.NewFileValueBox = New System.Windows.Forms.TextBox
        Me.NewFileValueCaption = New System.Windows.Forms.Label
        Me.EntryDatePicker = New System.Windows.Forms.DateTimePicker
        Me.EntryDateCaption = New System.Windows.Forms.Label
        Me.NewNameBox = New System.Windows.Forms.TextBox
        Me.NewNameCaption = New System.Windows.Forms.Label
        Me.NameChangeButton = New System.Windows.Forms.Button
        Me.ScripGroup = New System.Windows.Forms.GroupBox
        Me.FileGroup = New System.Windows.Forms.GroupBox
        Me.MonthlyLimitBox = New System.Windows.Forms.TextBox
        Me.MonthlyLimitCaption = New System.Windows.Forms.Label
        Me.ValidationWarningLabel = New System.Windows.Forms.Label
        Me.TopWarningLabel = New System.Windows.Forms.Label
        Me.AutoButton = New System.Windows.Forms.Button
        Me.DeleteButton = New System.Windows.Forms.Button
        Me.ScripThreeGroup = New System.Windows.Forms.GroupBox
        Me.PriceChangeButton = New System.Windows.Forms.Button
        Me.ThreeGroupCaption = New System.Windows.Forms.Label
        Me.Scrip2ComboBox = New System.Windows.Forms.ComboBox
        Me.Scrip2Caption = New System.Windows.Forms.Label
        Me.Scrip3ComboBox = New System.Windows.Forms.ComboBox
        Me.Scrip3Caption = New System.Windows.Forms.Label
        Me.Scrip4ComboBox = New System.Windows.Forms.ComboBox
        Me.ScripGroup.SuspendLayout()
        Me.FileGroup.SuspendLayout()
        Me.ScripThreeGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'ScripComboBox
        '
        Me.ScripComboBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ScripComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ScripComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ScripComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScripComboBox.FormattingEnabled = True
        Me.ScripComboBox.Location = New System.Drawing.Point(80, 22)
        Me.ScripComboBox.Name = "cmbScrip"
        Me.ScripComboBox.Size = New System.Drawing.Size(96, 21)
        Me.ScripComboBox.TabIndex = 0
        '
        'ScripCaptionLabel
        '
        Me.ScripCaptionLabel.AutoSize = True
        Me.ScripCaptionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScripCaptionLabel.ForeColor = System.Drawing.Color.Green
        Me.ScripCaptionLabel.Location = New System.Drawing.Point(6, 26)
        Me.ScripCaptionLabel.Name = "Label1"
        Me.ScripCaptionLabel.Size = New System.Drawing.Size(76, 13)
        Me.ScripCaptionLabel.TabIndex = 103
        Me.ScripCaptionLabel.Text = "Scrip Details"
        '
        'ExitButton
        '
        Me.ExitButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExitButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ExitButton.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.ExitButton.Location = New System.Drawing.Point(452, 370)
        Me.ExitButton.Name = "btnExit"
        Me.ExitButton.Size = New System.Drawing.Size(79, 25)
        Me.ExitButton.TabIndex = 1
        Me.ExitButton.Text = "Close"
        Me.ExitButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExitButton.UseVisualStyleBackColor = True
        '
        'FileChangeButton
        '
        Me.FileChangeButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileChangeButton.Image = Global.ImageResources.nl
        Me.FileChangeButton.Location = New System.Drawing.Point(403, 107)
        Me.FileChangeButton.Name = "btnFChng"
        Me.FileChangeButton.Size = New System.Drawing.Size(105, 25)
        Me.FileChangeButton.TabIndex = 6
        Me.FileChangeButton.Text = "Add / Update"
        Me.FileChangeButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.FileChangeButton.UseVisualStyleBackColor = True
        '
        'CurrentFileValueBox
        '
        Me.CurrentFileValueBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurrentFileValueBox.Location = New System.Drawing.Point(266, 57)
        Me.CurrentFileValueBox.Name = "txtCFV"
        Me.CurrentFileValueBox.Size = New System.Drawing.Size(96, 20)
        Me.CurrentFileValueBox.TabIndex = 3
        Me.CurrentFileValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CurrentFileValueCaption
        '
        Me.CurrentFileValueCaption.AutoSize = True
        Me.CurrentFileValueCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurrentFileValueCaption.ForeColor = System.Drawing.Color.Black
        Me.CurrentFileValueCaption.Location = New System.Drawing.Point(131, 60)
        Me.CurrentFileValueCaption.Name = "Label9"
        Me.CurrentFileValueCaption.Size = New System.Drawing.Size(132, 13)
        Me.CurrentFileValueCaption.TabIndex = 106
        Me.CurrentFileValueCaption.Text = "Current Face Value"
        '
        'NewFileValueBox
        '
        Me.NewFileValueBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewFileValueBox.Location = New System.Drawing.Point(266, 83)
        Me.NewFileValueBox.Name = "txtNFV"
        Me.NewFileValueBox.Size = New System.Drawing.Size(96, 20)
        Me.NewFileValueBox.TabIndex = 4
        Me.NewFileValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NewFileValueCaption
        '
        Me.NewFileValueCaption.AutoSize = True
        Me.NewFileValueCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewFileValueCaption.ForeColor = System.Drawing.Color.Black
        Me.NewFileValueCaption.Location = New System.Drawing.Point(155, 86)
        Me.NewFileValueCaption.Name = "Label2"
        Me.NewFileValueCaption.Size = New System.Drawing.Size(108, 13)
        Me.NewFileValueCaption.TabIndex = 108
        Me.NewFileValueCaption.Text = "Final Face Value"
        '
        'EntryDatePicker
        '
        Me.EntryDatePicker.CustomFormat = "dd-MMM-yyyy"
        Me.EntryDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.EntryDatePicker.Location = New System.Drawing.Point(364, 23)
        Me.EntryDatePicker.Name = "DTP"
        Me.EntryDatePicker.Size = New System.Drawing.Size(96, 20)
        Me.EntryDatePicker.TabIndex = 1
        '
        'EntryDateCaption
        '
        Me.EntryDateCaption.AutoSize = True
        Me.EntryDateCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EntryDateCaption.ForeColor = System.Drawing.Color.DarkGreen
        Me.EntryDateCaption.Location = New System.Drawing.Point(188, 26)
        Me.EntryDateCaption.Name = "Label4"
        Me.EntryDateCaption.Size = New System.Drawing.Size(179, 13)
        Me.EntryDateCaption.TabIndex = 112
        Me.EntryDateCaption.Text = "Face Value Change(dd-MMMM-yyyy)"
        '
        'NewNameBox
        '
        Me.NewNameBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewNameBox.Location = New System.Drawing.Point(289, 20)
        Me.NewNameBox.Name = "txtNNam"
        Me.NewNameBox.Size = New System.Drawing.Size(96, 20)
        Me.NewNameBox.TabIndex = 1
        '
        'NewNameCaption
        '
        Me.NewNameCaption.AutoSize = True
        Me.NewNameCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewNameCaption.ForeColor = System.Drawing.Color.Black
        Me.NewNameCaption.Location = New System.Drawing.Point(218, 23)
        Me.NewNameCaption.Name = "Label6"
        Me.NewNameCaption.Size = New System.Drawing.Size(72, 13)
        Me.NewNameCaption.TabIndex = 115
        Me.NewNameCaption.Text = "New Name"
        '
        'NameChangeButton
        '
        Me.NameChangeButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameChangeButton.Image = Global.ImageResources.nl
        Me.NameChangeButton.Location = New System.Drawing.Point(391, 18)
        Me.NameChangeButton.Name = "btnNChng"
        Me.NameChangeButton.Size = New System.Drawing.Size(105, 25)
        Me.NameChangeButton.TabIndex = 2
        Me.NameChangeButton.Text = "Add / Update"
        Me.NameChangeButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.NameChangeButton.UseVisualStyleBackColor = True
        '
        'ScripGroup
        '
        Me.ScripGroup.Controls.Add(Me.Scrip2ComboBox)
        Me.ScripGroup.Controls.Add(Me.Scrip2Caption)
        Me.ScripGroup.Controls.Add(Me.NameChangeButton)
        Me.ScripGroup.Controls.Add(Me.NewNameBox)
        Me.ScripGroup.Controls.Add(Me.NewNameCaption)
        Me.ScripGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScripGroup.ForeColor = System.Drawing.Color.Blue
        Me.ScripGroup.Location = New System.Drawing.Point(12, 210)
        Me.ScripGroup.Name = "GroupBox1"
        Me.ScripGroup.Size = New System.Drawing.Size(545, 56)
        Me.ScripGroup.TabIndex = 3
        Me.ScripGroup.TabStop = False
        Me.ScripGroup.Text = "Name Change"
        '
        'FileGroup
        '
        Me.FileGroup.Controls.Add(Me.MonthlyLimitBox)
        Me.FileGroup.Controls.Add(Me.MonthlyLimitCaption)
        Me.FileGroup.Controls.Add(Me.EntryDatePicker)
        Me.FileGroup.Controls.Add(Me.ValidationWarningLabel)
        Me.FileGroup.Controls.Add(Me.AutoButton)
        Me.FileGroup.Controls.Add(Me.FileChangeButton)
        Me.FileGroup.Controls.Add(Me.ScripComboBox)
        Me.FileGroup.Controls.Add(Me.CurrentFileValueCaption)
        Me.FileGroup.Controls.Add(Me.CurrentFileValueBox)
        Me.FileGroup.Controls.Add(Me.ScripCaptionLabel)
        Me.FileGroup.Controls.Add(Me.NewFileValueCaption)
        Me.FileGroup.Controls.Add(Me.EntryDateCaption)
        Me.FileGroup.Controls.Add(Me.NewFileValueBox)
        Me.FileGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileGroup.ForeColor = System.Drawing.Color.Blue
        Me.FileGroup.Location = New System.Drawing.Point(12, 31)
        Me.FileGroup.Name = "GroupBox2"
        Me.FileGroup.Size = New System.Drawing.Size(545, 162)
        Me.FileGroup.TabIndex = 2
        Me.FileGroup.TabStop = False
        Me.FileGroup.Text = "Face Value Change"
        '
        'MonthlyLimitBox
        '
        Me.MonthlyLimitBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MonthlyLimitBox.Location = New System.Drawing.Point(266, 109)
        Me.MonthlyLimitBox.Name = "txtML"
        Me.MonthlyLimitBox.Size = New System.Drawing.Size(96, 20)
        Me.MonthlyLimitBox.TabIndex = 5
        Me.MonthlyLimitBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MonthlyLimitCaption
        '
        Me.MonthlyLimitCaption.AutoSize = True
        Me.MonthlyLimitCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MonthlyLimitCaption.ForeColor = System.Drawing.Color.Black
        Me.MonthlyLimitCaption.Location = New System.Drawing.Point(159, 112)
        Me.MonthlyLimitCaption.Name = "Label5"
        Me.MonthlyLimitCaption.Size = New System.Drawing.Size(105, 13)
        Me.MonthlyLimitCaption.TabIndex = 116
        Me.MonthlyLimitCaption.Text = "Multiplication Level"
        '
        'ValidationWarningLabel
        '
        Me.ValidationWarningLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValidationWarningLabel.ForeColor = System.Drawing.Color.Red
        Me.ValidationWarningLabel.Location = New System.Drawing.Point(14, 139)
        Me.ValidationWarningLabel.Name = "Label7"
        Me.ValidationWarningLabel.Size = New System.Drawing.Size(515, 18)
        Me.ValidationWarningLabel.TabIndex = 114
        Me.ValidationWarningLabel.Text = "How to change it? MnToolsUtilities, Face Value Change (Select Scrip And Date Fro" & _
            "m Face Value Change, It will act automatically)"
        '
        'TopWarningLabel
        '
        Me.TopWarningLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TopWarningLabel.ForeColor = System.Drawing.Color.Red
        Me.TopWarningLabel.Location = New System.Drawing.Point(6, 12)
        Me.TopWarningLabel.Name = "Label12"
        Me.TopWarningLabel.Size = New System.Drawing.Size(570, 16)
        Me.TopWarningLabel.TabIndex = 125
        Me.TopWarningLabel.Text = "Changes does not affect previous or existing data. Existing data is suitable for " & _
            "same face value."
        '
        'AutoButton
        '
        Me.AutoButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoButton.Location = New System.Drawing.Point(462, 21)
        Me.AutoButton.Name = "btnAuto"
        Me.AutoButton.Size = New System.Drawing.Size(75, 24)
        Me.AutoButton.TabIndex = 2
        Me.AutoButton.Text = "Auto"
        Me.AutoButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.AutoButton.UseVisualStyleBackColor = True
        '
        'DeleteButton
        '
        Me.DeleteButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteButton.Image = Global.ImageResources.mz
        Me.DeleteButton.Location = New System.Drawing.Point(14, 370)
        Me.DeleteButton.Name = "btnDel"
        Me.DeleteButton.Size = New System.Drawing.Size(105, 25)
        Me.DeleteButton.TabIndex = 0
        Me.DeleteButton.Text = "Delete Scrip"
        Me.DeleteButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.DeleteButton.UseVisualStyleBackColor = True
        '
        'ScripThreeGroup
        '
        Me.ScripThreeGroup.Controls.Add(Me.Scrip4ComboBox)
        Me.ScripThreeGroup.Controls.Add(Me.Scrip3ComboBox)
        Me.ScripThreeGroup.Controls.Add(Me.Scrip3Caption)
        Me.ScripThreeGroup.Controls.Add(Me.PriceChangeButton)
        Me.ScripThreeGroup.Controls.Add(Me.ThreeGroupCaption)
        Me.ScripThreeGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScripThreeGroup.ForeColor = System.Drawing.Color.Blue
        Me.ScripThreeGroup.Location = New System.Drawing.Point(13, 285)
        Me.ScripThreeGroup.Name = "GroupBox3"
        Me.ScripThreeGroup.Size = New System.Drawing.Size(545, 67)
        Me.ScripThreeGroup.TabIndex = 128
        Me.ScripThreeGroup.TabStop = False
        Me.ScripThreeGroup.Text = ""
        '
        'PriceChangeButton
        '
        Me.PriceChangeButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PriceChangeButton.Image = Global.ImageResources.nl
        Me.PriceChangeButton.Location = New System.Drawing.Point(398, 27)
        Me.PriceChangeButton.Name = "btnPChng"
        Me.PriceChangeButton.Size = New System.Drawing.Size(105, 25)
        Me.PriceChangeButton.TabIndex = 2
        Me.PriceChangeButton.Text = "Add / Update"
        Me.PriceChangeButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PriceChangeButton.UseVisualStyleBackColor = True
        '
        'ThreeGroupCaption
        '
        Me.ThreeGroupCaption.AutoSize = True
        Me.ThreeGroupCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThreeGroupCaption.ForeColor = System.Drawing.Color.Black
        Me.ThreeGroupCaption.Location = New System.Drawing.Point(217, 33)
        Me.ThreeGroupCaption.Name = "Label3"
        Me.ThreeGroupCaption.Size = New System.Drawing.Size(83, 13)
        Me.ThreeGroupCaption.TabIndex = 115
        Me.ThreeGroupCaption.Text = ""
        '
        'Scrip2ComboBox
        '
        Me.Scrip2ComboBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Scrip2ComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Scrip2ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Scrip2ComboBox.FormattingEnabled = True
        Me.Scrip2ComboBox.Location = New System.Drawing.Point(116, 20)
        Me.Scrip2ComboBox.Name = "cmbScrip2"
        Me.Scrip2ComboBox.Size = New System.Drawing.Size(96, 21)
        Me.Scrip2ComboBox.TabIndex = 0
        '
        'Scrip2Caption
        '
        Me.Scrip2Caption.AutoSize = True
        Me.Scrip2Caption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Scrip2Caption.ForeColor = System.Drawing.Color.Green
        Me.Scrip2Caption.Location = New System.Drawing.Point(48, 23)
        Me.Scrip2Caption.Name = "Label8"
        Me.Scrip2Caption.Size = New System.Drawing.Size(70, 13)
        Me.Scrip2Caption.TabIndex = 117
        Me.Scrip2Caption.Text = "Scrip Name"
        '
        'Scrip3ComboBox
        '
        Me.Scrip3ComboBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Scrip3ComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Scrip3ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Scrip3ComboBox.FormattingEnabled = True
        Me.Scrip3ComboBox.Location = New System.Drawing.Point(115, 29)
        Me.Scrip3ComboBox.Name = "cmbScrip3"
        Me.Scrip3ComboBox.Size = New System.Drawing.Size(96, 21)
        Me.Scrip3ComboBox.TabIndex = 0
        '
        'Scrip3Caption
        '
        Me.Scrip3Caption.AutoSize = True
        Me.Scrip3Caption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Scrip3Caption.ForeColor = System.Drawing.Color.Green
        Me.Scrip3Caption.Location = New System.Drawing.Point(41, 32)
        Me.Scrip3Caption.Name = "Label10"
        Me.Scrip3Caption.Size = New System.Drawing.Size(76, 13)
        Me.Scrip3Caption.TabIndex = 117
        Me.Scrip3Caption.Text = "Scrip Details"
        '
        'Scrip4ComboBox
        '
        Me.Scrip4ComboBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Scrip4ComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Scrip4ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Scrip4ComboBox.FormattingEnabled = True
        Me.Scrip4ComboBox.Location = New System.Drawing.Point(298, 29)
        Me.Scrip4ComboBox.Name = "cmbScrip4"
        Me.Scrip4ComboBox.Size = New System.Drawing.Size(96, 21)
        Me.Scrip4ComboBox.TabIndex = 1
        '
        'frmFVC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ExitButton
        Me.ClientSize = New System.Drawing.Size(568, 407)
        Me.Controls.Add(Me.ScripThreeGroup)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.TopWarningLabel)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.FileGroup)
        Me.Controls.Add(Me.ScripGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmFVC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Face Value Change"
        Me.ScripGroup.ResumeLayout(False)
        Me.ScripGroup.PerformLayout()
        Me.FileGroup.ResumeLayout(False)
        Me.FileGroup.PerformLayout()
        Me.ScripThreeGroup.ResumeLayout(False)
        Me.ScripThreeGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ScripComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ScripCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents FileChangeButton As System.Windows.Forms.Button
    Friend WithEvents CurrentFileValueBox As System.Windows.Forms.TextBox
    Friend WithEvents CurrentFileValueCaption As System.Windows.Forms.Label
    Friend WithEvents NewFileValueBox As System.Windows.Forms.TextBox
    Friend WithEvents NewFileValueCaption As System.Windows.Forms.Label
    Friend WithEvents EntryDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents EntryDateCaption As System.Windows.Forms.Label
    Friend WithEvents NewNameBox As System.Windows.Forms.TextBox
    Friend WithEvents NewNameCaption As System.Windows.Forms.Label
    Friend WithEvents NameChangeButton As System.Windows.Forms.Button
    Friend WithEvents ScripGroup As System.Windows.Forms.GroupBox
    Friend WithEvents FileGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ValidationWarningLabel As System.Windows.Forms.Label
    Friend WithEvents MonthlyLimitBox As System.Windows.Forms.TextBox
    Friend WithEvents MonthlyLimitCaption As System.Windows.Forms.Label
    Friend WithEvents TopWarningLabel As System.Windows.Forms.Label
    Friend WithEvents AutoButton As System.Windows.Forms.Button
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents Scrip2ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Scrip2Caption As System.Windows.Forms.Label
    Friend WithEvents ScripThreeGroup As System.Windows.Forms.GroupBox
    Friend WithEvents Scrip3ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Scrip3Caption As System.Windows.Forms.Label
    Friend WithEvents PriceChangeButton As System.Windows.Forms.Button
    Friend WithEvents ThreeGroupCaption As System.Windows.Forms.Label
    Friend WithEvents Scrip4ComboBox As System.Windows.Forms.ComboBox
End Class
