<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReg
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
        Me.MyEntryLabel = New System.Windows.Forms.Label
        Me.UserTextBox = New System.Windows.Forms.TextBox
        Me.UserLabel = New System.Windows.Forms.Label
        Me.MailTextBox = New System.Windows.Forms.TextBox
        Me.MailLabel = New System.Windows.Forms.Label
        Me.MobileTextBox = New System.Windows.Forms.TextBox
        Me.RegisterButton = New System.Windows.Forms.Button
        Me.ExitButton = New System.Windows.Forms.Button
        Me.IdLabel = New System.Windows.Forms.Label
        Me.PasswordLabel = New System.Windows.Forms.Label
        Me.PasswordTextBox = New System.Windows.Forms.TextBox
        Me.ConfirmPasswordLabel = New System.Windows.Forms.Label
        Me.ConfirmPasswordTextBox = New System.Windows.Forms.TextBox
        Me.NewPasswordCheckBox = New System.Windows.Forms.CheckBox
        Me.OldPasswordLabel = New System.Windows.Forms.Label
        Me.OldPasswordTextBox = New System.Windows.Forms.TextBox
        Me.NoticeLabel = New System.Windows.Forms.Label
        Me.CityLabel = New System.Windows.Forms.Label
        Me.CityTextBox = New System.Windows.Forms.TextBox
        Me.CountryLabel = New System.Windows.Forms.Label
        Me.CountryTextBox = New System.Windows.Forms.TextBox
        Me.ImageButton = New System.Windows.Forms.Button
        Me.ImageLabel = New System.Windows.Forms.Label
        Me.ImageTextBox = New System.Windows.Forms.TextBox
        Me.ImageDialog = New System.Windows.Forms.OpenFileDialog
        Me.UploadButton = New System.Windows.Forms.Button
        Me.ChangeButton = New System.Windows.Forms.Button
        Me.CopyButton = New System.Windows.Forms.Button
        Me.StatusLabel = New System.Windows.Forms.Label
        Me.ProxyCheckBox = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'MyEntryLabel
        '
        Me.MyEntryLabel.AutoSize = True
        Me.MyEntryLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyEntryLabel.ForeColor = System.Drawing.Color.Black
        Me.MyEntryLabel.Location = New System.Drawing.Point(79, 44)
        Me.MyEntryLabel.Name = "lblMyEntry"
        Me.MyEntryLabel.Size = New System.Drawing.Size(77, 13)
        Me.MyEntryLabel.TabIndex = 37
        Me.MyEntryLabel.Text = " Your ID Name"
        '
        'UserTextBox
        '
        Me.UserTextBox.Location = New System.Drawing.Point(157, 42)
        Me.UserTextBox.MaxLength = 12
        Me.UserTextBox.Name = "txtUser"
        Me.UserTextBox.Size = New System.Drawing.Size(99, 20)
        Me.UserTextBox.TabIndex = 1
        '
        'UserLabel
        '
        Me.UserLabel.AutoSize = True
        Me.UserLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UserLabel.ForeColor = System.Drawing.Color.Black
        Me.UserLabel.Location = New System.Drawing.Point(106, 70)
        Me.UserLabel.Name = "Label1"
        Me.UserLabel.Size = New System.Drawing.Size(50, 13)
        Me.UserLabel.TabIndex = 39
        Me.UserLabel.Text = " e-Mail"
        '
        'MailTextBox
        '
        Me.MailTextBox.Location = New System.Drawing.Point(157, 68)
        Me.MailTextBox.MaxLength = 50
        Me.MailTextBox.Name = "txtMail"
        Me.MailTextBox.Size = New System.Drawing.Size(136, 20)
        Me.MailTextBox.TabIndex = 2
        '
        'MailLabel
        '
        Me.MailLabel.AutoSize = True
        Me.MailLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MailLabel.ForeColor = System.Drawing.Color.Black
        Me.MailLabel.Location = New System.Drawing.Point(80, 96)
        Me.MailLabel.Name = "Label3"
        Me.MailLabel.Size = New System.Drawing.Size(76, 13)
        Me.MailLabel.TabIndex = 41
        Me.MailLabel.Text = "Mobile Phone"
        '
        'MobileTextBox
        '
        Me.MobileTextBox.Location = New System.Drawing.Point(157, 94)
        Me.MobileTextBox.MaxLength = 11
        Me.MobileTextBox.Name = "txtMob"
        Me.MobileTextBox.Size = New System.Drawing.Size(99, 20)
        Me.MobileTextBox.TabIndex = 3
        '
        'RegisterButton
        '
        Me.RegisterButton.Location = New System.Drawing.Point(194, 234)
        Me.RegisterButton.Name = "btnReg"
        Me.RegisterButton.Size = New System.Drawing.Size(197, 24)
        Me.RegisterButton.TabIndex = 10
        Me.RegisterButton.Text = "Register / Change user Info"
        Me.RegisterButton.UseVisualStyleBackColor = True
        '
        'ExitButton
        '
        Me.ExitButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ExitButton.Image = Global.ImageResources.Uninstall
        Me.ExitButton.Location = New System.Drawing.Point(397, 234)
        Me.ExitButton.Name = "btnExit"
        Me.ExitButton.Size = New System.Drawing.Size(72, 24)
        Me.ExitButton.TabIndex = 11
        Me.ExitButton.Text = "Exit"
        Me.ExitButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExitButton.UseVisualStyleBackColor = True
        '
        'IdLabel
        '
        Me.IdLabel.BackColor = System.Drawing.SystemColors.ControlText
        Me.IdLabel.ForeColor = System.Drawing.Color.White
        Me.IdLabel.Location = New System.Drawing.Point(0, 318)
        Me.IdLabel.Name = "lblID"
        Me.IdLabel.Size = New System.Drawing.Size(642, 21)
        Me.IdLabel.TabIndex = 61
        '
        'PasswordLabel
        '
        Me.PasswordLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordLabel.ForeColor = System.Drawing.Color.Black
        Me.PasswordLabel.Location = New System.Drawing.Point(66, 137)
        Me.PasswordLabel.Name = "lblPass"
        Me.PasswordLabel.Size = New System.Drawing.Size(112, 13)
        Me.PasswordLabel.TabIndex = 63
        Me.PasswordLabel.Text = "Password"
        Me.PasswordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PasswordTextBox
        '
        Me.PasswordTextBox.Location = New System.Drawing.Point(179, 135)
        Me.PasswordTextBox.MaxLength = 12
        Me.PasswordTextBox.Name = "txtPass1"
        Me.PasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordTextBox.Size = New System.Drawing.Size(82, 20)
        Me.PasswordTextBox.TabIndex = 6
        '
        'ConfirmPasswordLabel
        '
        Me.ConfirmPasswordLabel.AutoSize = True
        Me.ConfirmPasswordLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfirmPasswordLabel.ForeColor = System.Drawing.Color.Black
        Me.ConfirmPasswordLabel.Location = New System.Drawing.Point(63, 165)
        Me.ConfirmPasswordLabel.Name = "Label4"
        Me.ConfirmPasswordLabel.Size = New System.Drawing.Size(115, 13)
        Me.ConfirmPasswordLabel.TabIndex = 65
        Me.ConfirmPasswordLabel.Text = "Confirmation Pass"
        '
        'ConfirmPasswordTextBox
        '
        Me.ConfirmPasswordTextBox.Location = New System.Drawing.Point(179, 163)
        Me.ConfirmPasswordTextBox.MaxLength = 12
        Me.ConfirmPasswordTextBox.Name = "txtPass2"
        Me.ConfirmPasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.ConfirmPasswordTextBox.Size = New System.Drawing.Size(82, 20)
        Me.ConfirmPasswordTextBox.TabIndex = 7
        '
        'NewPasswordCheckBox
        '
        Me.NewPasswordCheckBox.AutoSize = True
        Me.NewPasswordCheckBox.Checked = True
        Me.NewPasswordCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.NewPasswordCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewPasswordCheckBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NewPasswordCheckBox.Location = New System.Drawing.Point(157, 12)
        Me.NewPasswordCheckBox.Name = "chkNew"
        Me.NewPasswordCheckBox.Size = New System.Drawing.Size(94, 20)
        Me.NewPasswordCheckBox.TabIndex = 0
        Me.NewPasswordCheckBox.Text = "Ask Me ID"
        Me.NewPasswordCheckBox.UseVisualStyleBackColor = True
        '
        'OldPasswordLabel
        '
        Me.OldPasswordLabel.AutoSize = True
        Me.OldPasswordLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OldPasswordLabel.ForeColor = System.Drawing.Color.Black
        Me.OldPasswordLabel.Location = New System.Drawing.Point(86, 193)
        Me.OldPasswordLabel.Name = "lblOPass"
        Me.OldPasswordLabel.Size = New System.Drawing.Size(92, 13)
        Me.OldPasswordLabel.TabIndex = 68
        Me.OldPasswordLabel.Text = "Your Old Pass"
        Me.OldPasswordLabel.Visible = False
        '
        'OldPasswordTextBox
        '
        Me.OldPasswordTextBox.Location = New System.Drawing.Point(179, 191)
        Me.OldPasswordTextBox.MaxLength = 12
        Me.OldPasswordTextBox.Name = "txtPass3"
        Me.OldPasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.OldPasswordTextBox.Size = New System.Drawing.Size(82, 20)
        Me.OldPasswordTextBox.TabIndex = 9
        Me.OldPasswordTextBox.Visible = False
        '
        'NoticeLabel
        '
        Me.NoticeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoticeLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NoticeLabel.Location = New System.Drawing.Point(280, 166)
        Me.NoticeLabel.Name = "Label7"
        Me.NoticeLabel.Size = New System.Drawing.Size(303, 40)
        Me.NoticeLabel.TabIndex = 70
        Me.NoticeLabel.Text = "You can also use change password system, with your User Name/Mail/Registration we" & _
            "b Site i.d."
        '
        'CityLabel
        '
        Me.CityLabel.AutoSize = True
        Me.CityLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CityLabel.ForeColor = System.Drawing.Color.Black
        Me.CityLabel.Location = New System.Drawing.Point(444, 69)
        Me.CityLabel.Name = "Label8"
        Me.CityLabel.Size = New System.Drawing.Size(36, 13)
        Me.CityLabel.TabIndex = 72
        Me.CityLabel.Text = "Lives in"
        '
        'CityTextBox
        '
        Me.CityTextBox.Location = New System.Drawing.Point(481, 67)
        Me.CityTextBox.MaxLength = 20
        Me.CityTextBox.Name = "txtCity"
        Me.CityTextBox.Size = New System.Drawing.Size(136, 20)
        Me.CityTextBox.TabIndex = 4
        '
        'CountryLabel
        '
        Me.CountryLabel.AutoSize = True
        Me.CountryLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountryLabel.ForeColor = System.Drawing.Color.Black
        Me.CountryLabel.Location = New System.Drawing.Point(422, 95)
        Me.CountryLabel.Name = "Label9"
        Me.CountryLabel.Size = New System.Drawing.Size(58, 13)
        Me.CountryLabel.TabIndex = 74
        Me.CountryLabel.Text = "Country"
        '
        'CountryTextBox
        '
        Me.CountryTextBox.Location = New System.Drawing.Point(481, 93)
        Me.CountryTextBox.MaxLength = 20
        Me.CountryTextBox.Name = "txtCountry"
        Me.CountryTextBox.Size = New System.Drawing.Size(136, 20)
        Me.CountryTextBox.TabIndex = 5
        '
        'ImageButton
        '
        Me.ImageButton.Location = New System.Drawing.Point(493, 287)
        Me.ImageButton.Name = "btnImage"
        Me.ImageButton.Size = New System.Drawing.Size(67, 25)
        Me.ImageButton.TabIndex = 12
        Me.ImageButton.Text = "Image"
        Me.ImageButton.UseVisualStyleBackColor = True
        '
        'ImageLabel
        '
        Me.ImageLabel.AutoSize = True
        Me.ImageLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImageLabel.ForeColor = System.Drawing.Color.Black
        Me.ImageLabel.Location = New System.Drawing.Point(52, 274)
        Me.ImageLabel.Name = "Label10"
        Me.ImageLabel.Size = New System.Drawing.Size(406, 13)
        Me.ImageLabel.TabIndex = 77
        Me.ImageLabel.Text = "There are no Product Catalog, you can Post Your Business Logo (Max Size 1 Mb JPG " & _
            "Only)"
        '
        'ImageTextBox
        '
        Me.ImageTextBox.Location = New System.Drawing.Point(55, 290)
        Me.ImageTextBox.MaxLength = 12
        Me.ImageTextBox.Name = "txtImage"
        Me.ImageTextBox.ReadOnly = True
        Me.ImageTextBox.Size = New System.Drawing.Size(433, 20)
        Me.ImageTextBox.TabIndex = 76
        '
        'ImageDialog
        '
        '
        'UploadButton
        '
        Me.UploadButton.Location = New System.Drawing.Point(563, 287)
        Me.UploadButton.Name = "btnUpload"
        Me.UploadButton.Size = New System.Drawing.Size(67, 25)
        Me.UploadButton.TabIndex = 13
        Me.UploadButton.Text = "Upload"
        Me.UploadButton.UseVisualStyleBackColor = True
        '
        'ChangeButton
        '
        Me.ChangeButton.Enabled = False
        Me.ChangeButton.Location = New System.Drawing.Point(281, 133)
        Me.ChangeButton.Name = "btnChng"
        Me.ChangeButton.Size = New System.Drawing.Size(115, 25)
        Me.ChangeButton.TabIndex = 8
        Me.ChangeButton.Text = "Change"
        Me.ChangeButton.UseVisualStyleBackColor = True
        '
        'CopyButton
        '
        Me.CopyButton.Location = New System.Drawing.Point(641, 317)
        Me.CopyButton.Name = "btnCopy"
        Me.CopyButton.Size = New System.Drawing.Size(41, 24)
        Me.CopyButton.TabIndex = 78
        Me.CopyButton.Text = "Help"
        Me.CopyButton.UseVisualStyleBackColor = True
        '
        'StatusLabel
        '
        Me.StatusLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.Location = New System.Drawing.Point(264, 92)
        Me.StatusLabel.Name = "Label2"
        Me.StatusLabel.Size = New System.Drawing.Size(131, 32)
        Me.StatusLabel.TabIndex = 79
        Me.StatusLabel.Text = "In case of price change notify me to my registered e-Mail ID"
        '
        'ProxyCheckBox
        '
        Me.ProxyCheckBox.AutoSize = True
        Me.ProxyCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProxyCheckBox.Location = New System.Drawing.Point(386, 15)
        Me.ProxyCheckBox.Name = "chkProxy"
        Me.ProxyCheckBox.Size = New System.Drawing.Size(231, 17)
        Me.ProxyCheckBox.TabIndex = 80
        Me.ProxyCheckBox.Text = "Use Proxy (For Restricted Internet User)"
        Me.ProxyCheckBox.UseVisualStyleBackColor = True
        '
        'frmReg
        '
        Me.AcceptButton = Me.RegisterButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ExitButton
        Me.ClientSize = New System.Drawing.Size(682, 342)
        Me.Controls.Add(Me.ProxyCheckBox)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.CopyButton)
        Me.Controls.Add(Me.ChangeButton)
        Me.Controls.Add(Me.UploadButton)
        Me.Controls.Add(Me.ImageLabel)
        Me.Controls.Add(Me.ImageTextBox)
        Me.Controls.Add(Me.ImageButton)
        Me.Controls.Add(Me.CountryLabel)
        Me.Controls.Add(Me.CountryTextBox)
        Me.Controls.Add(Me.CityLabel)
        Me.Controls.Add(Me.CityTextBox)
        Me.Controls.Add(Me.OldPasswordLabel)
        Me.Controls.Add(Me.OldPasswordTextBox)
        Me.Controls.Add(Me.NewPasswordCheckBox)
        Me.Controls.Add(Me.ConfirmPasswordLabel)
        Me.Controls.Add(Me.ConfirmPasswordTextBox)
        Me.Controls.Add(Me.PasswordLabel)
        Me.Controls.Add(Me.PasswordTextBox)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.RegisterButton)
        Me.Controls.Add(Me.MailLabel)
        Me.Controls.Add(Me.MobileTextBox)
        Me.Controls.Add(Me.UserLabel)
        Me.Controls.Add(Me.MailTextBox)
        Me.Controls.Add(Me.MyEntryLabel)
        Me.Controls.Add(Me.UserTextBox)
        Me.Controls.Add(Me.NoticeLabel)
        Me.Controls.Add(Me.IdLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Syreren - Product Information Space - Registration / Change"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MyEntryLabel As System.Windows.Forms.Label
    Friend WithEvents UserTextBox As System.Windows.Forms.TextBox
    Friend WithEvents UserLabel As System.Windows.Forms.Label
    Friend WithEvents MailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MailLabel As System.Windows.Forms.Label
    Friend WithEvents MobileTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RegisterButton As System.Windows.Forms.Button
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents IdLabel As System.Windows.Forms.Label
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents PasswordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ConfirmPasswordLabel As System.Windows.Forms.Label
    Friend WithEvents ConfirmPasswordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NewPasswordCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents OldPasswordLabel As System.Windows.Forms.Label
    Friend WithEvents OldPasswordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NoticeLabel As System.Windows.Forms.Label
    Friend WithEvents CityLabel As System.Windows.Forms.Label
    Friend WithEvents CityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CountryLabel As System.Windows.Forms.Label
    Friend WithEvents CountryTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ImageButton As System.Windows.Forms.Button
    Friend WithEvents ImageLabel As System.Windows.Forms.Label
    Friend WithEvents ImageTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ImageDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents UploadButton As System.Windows.Forms.Button
    Friend WithEvents ChangeButton As System.Windows.Forms.Button
    Friend WithEvents CopyButton As System.Windows.Forms.Button
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents ProxyCheckBox As System.Windows.Forms.CheckBox
End Class
