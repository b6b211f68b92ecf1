<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplash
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSplash))
        Me.PassBox = New System.Windows.Forms.TextBox
        Me.PassCaption = New System.Windows.Forms.Label
        Me.GoButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'PassBox
        '
        Me.PassBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.PassBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PassBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PassBox.Location = New System.Drawing.Point(131, 359)
        Me.PassBox.Name = "txtPass"
        Me.PassBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PassBox.Size = New System.Drawing.Size(71, 22)
        Me.PassBox.TabIndex = 5
        Me.PassBox.Visible = False
        '
        'PassCaption
        '
        Me.PassCaption.AutoSize = True
        Me.PassCaption.BackColor = System.Drawing.Color.Transparent
        Me.PassCaption.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PassCaption.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PassCaption.Location = New System.Drawing.Point(48, 360)
        Me.PassCaption.Name = "lblPass"
        Me.PassCaption.Size = New System.Drawing.Size(86, 20)
        Me.PassCaption.TabIndex = 4
        Me.PassCaption.Text = "Password :"
        Me.PassCaption.Visible = False
        '
        'GoButton
        '
        Me.GoButton.BackColor = System.Drawing.Color.Black
        Me.GoButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.GoButton.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GoButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GoButton.Location = New System.Drawing.Point(203, 357)
        Me.GoButton.Name = "btnGo"
        Me.GoButton.Size = New System.Drawing.Size(38, 26)
        Me.GoButton.TabIndex = 7
        Me.GoButton.Text = "Go!"
        Me.GoButton.UseVisualStyleBackColor = False
        Me.GoButton.Visible = False
        '
        'frmSplash
        '
        Me.AcceptButton = Me.GoButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BackgroundImage = CType(ImageResources.Picture3, System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(326, 385)
        Me.Controls.Add(Me.GoButton)
        Me.Controls.Add(Me.PassBox)
        Me.Controls.Add(Me.PassCaption)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmSplash"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "System Administration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PassBox As System.Windows.Forms.TextBox
    Friend WithEvents PassCaption As System.Windows.Forms.Label
    Friend WithEvents GoButton As System.Windows.Forms.Button
End Class
