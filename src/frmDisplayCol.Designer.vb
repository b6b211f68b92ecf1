<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDisplayCol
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDisplayCol))
        Me.btnUp = New System.Windows.Forms.Button()
        Me.btnDown = New System.Windows.Forms.Button()
        Me.btnDefault = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Lst = New System.Windows.Forms.CheckedListBox()
        Me.SuspendLayout()
        '
        'btnUp
        '
        Me.btnUp.Image = CType(Global.ImageResources.flecha_arriba, System.Drawing.Image)
        Me.btnUp.Location = New System.Drawing.Point(305, 15)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(108, 24)
        Me.btnUp.TabIndex = 1
        Me.btnUp.Text = "Arriba"
        Me.btnUp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnUp.UseVisualStyleBackColor = True
        '
        'btnDown
        '
        Me.btnDown.Image = CType(Global.ImageResources.flecha_abajo, System.Drawing.Image)
        Me.btnDown.Location = New System.Drawing.Point(305, 49)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(108, 24)
        Me.btnDown.TabIndex = 2
        Me.btnDown.Text = "Abajo"
        Me.btnDown.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDown.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDown.UseVisualStyleBackColor = True
        '
        'btnDefault
        '
        Me.btnDefault.Image = CType(Global.ImageResources.recargar, System.Drawing.Image)
        Me.btnDefault.Location = New System.Drawing.Point(305, 237)
        Me.btnDefault.Name = "btnDefault"
        Me.btnDefault.Size = New System.Drawing.Size(108, 24)
        Me.btnDefault.TabIndex = 4
        Me.btnDefault.Text = "Predefinido"
        Me.btnDefault.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDefault.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDefault.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Image = CType(Global.ImageResources.out, System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(305, 437)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(108, 24)
        Me.btnExit.TabIndex = 5
        Me.btnExit.Text = "Salir"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Image = CType(Global.ImageResources.guardar, System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(305, 202)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(108, 24)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "Guardar"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Lst
        '
        Me.Lst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lst.FormattingEnabled = True
        Me.Lst.Location = New System.Drawing.Point(10, 11)
        Me.Lst.Name = "Lst"
        Me.Lst.Size = New System.Drawing.Size(287, 454)
        Me.Lst.TabIndex = 6
        '
        'frmDisplayCol
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(419, 475)
        Me.Controls.Add(Me.Lst)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnDefault)
        Me.Controls.Add(Me.btnDown)
        Me.Controls.Add(Me.btnUp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDisplayCol"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Activar columnas "
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents btnDefault As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Lst As System.Windows.Forms.CheckedListBox
End Class
