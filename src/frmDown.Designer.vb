<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDown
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDown))
        Me.Lst = New System.Windows.Forms.ListBox
        Me.btnExit = New System.Windows.Forms.Button
        Me.tmrMain = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtMin = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnHide = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.lblCntDn = New System.Windows.Forms.Label
        Me.btnFUp = New System.Windows.Forms.Button
        Me.btnDnAll = New System.Windows.Forms.Button
        Me.cmbCNam = New System.Windows.Forms.ComboBox
        Me.btnStart = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbDtSrc = New System.Windows.Forms.ComboBox
        Me.BWD = New System.ComponentModel.BackgroundWorker
        Me.BWC = New System.ComponentModel.BackgroundWorker
        Me.BWI = New System.ComponentModel.BackgroundWorker
        Me.BWIA = New System.ComponentModel.BackgroundWorker
        Me.SuspendLayout()
        '
        'Lst
        '
        Me.Lst.FormattingEnabled = True
        Me.Lst.Location = New System.Drawing.Point(12, 10)
        Me.Lst.Name = "Lst"
        Me.Lst.Size = New System.Drawing.Size(303, 95)
        Me.Lst.TabIndex = 11
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.PeachPuff
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(164, 337)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(77, 25)
        Me.btnExit.TabIndex = 10
        Me.btnExit.Text = "    E&xit"
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'tmrMain
        '
        Me.tmrMain.Interval = 1000
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipText = "Intra Download "
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Intra Download"
        Me.NotifyIcon1.Visible = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(29, 164)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(136, 16)
        Me.Label22.TabIndex = 186
        Me.Label22.Text = "Every in Minute Interval"
        '
        'txtMin
        '
        Me.txtMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMin.Location = New System.Drawing.Point(157, 161)
        Me.txtMin.MaxLength = 10
        Me.txtMin.Name = "txtMin"
        Me.txtMin.Size = New System.Drawing.Size(29, 22)
        Me.txtMin.TabIndex = 8
        Me.txtMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(190, 164)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 16)
        Me.Label1.TabIndex = 187
        Me.Label1.Text = "Min"
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.PeachPuff
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.Image = Global.ImageResources._1277936119_system_save
        Me.btnSave.Location = New System.Drawing.Point(220, 161)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(77, 24)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnHide
        '
        Me.btnHide.BackColor = System.Drawing.Color.PeachPuff
        Me.btnHide.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnHide.Image = Global.ImageResources._1277980742_system_emblem
        Me.btnHide.Location = New System.Drawing.Point(85, 337)
        Me.btnHide.Name = "btnHide"
        Me.btnHide.Size = New System.Drawing.Size(77, 25)
        Me.btnHide.TabIndex = 4
        Me.btnHide.Text = "Hide"
        Me.btnHide.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnHide.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(194, 137)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 16)
        Me.Label2.TabIndex = 193
        Me.Label2.Text = "To"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(29, 137)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 16)
        Me.Label3.TabIndex = 192
        Me.Label3.Text = "Intraday Download"
        '
        'dtpFrom
        '
        Me.dtpFrom.CustomFormat = "HH:mm"
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Location = New System.Drawing.Point(119, 135)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.ShowUpDown = True
        Me.dtpFrom.Size = New System.Drawing.Size(73, 20)
        Me.dtpFrom.TabIndex = 6
        '
        'dtpTo
        '
        Me.dtpTo.CustomFormat = "HH:mm"
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Location = New System.Drawing.Point(220, 135)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.ShowUpDown = True
        Me.dtpTo.Size = New System.Drawing.Size(73, 20)
        Me.dtpTo.TabIndex = 7
        '
        'lblCntDn
        '
        Me.lblCntDn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCntDn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCntDn.Location = New System.Drawing.Point(49, 109)
        Me.lblCntDn.Name = "lblCntDn"
        Me.lblCntDn.Size = New System.Drawing.Size(265, 16)
        Me.lblCntDn.TabIndex = 195
        Me.lblCntDn.Text = "Count Down"
        Me.lblCntDn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnFUp
        '
        Me.btnFUp.BackColor = System.Drawing.Color.PeachPuff
        Me.btnFUp.Enabled = False
        Me.btnFUp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnFUp.Image = Global.ImageResources._1277778310_direction_11
        Me.btnFUp.Location = New System.Drawing.Point(12, 108)
        Me.btnFUp.Name = "btnFUp"
        Me.btnFUp.Size = New System.Drawing.Size(103, 24)
        Me.btnFUp.TabIndex = 5
        Me.btnFUp.Text = "Force Update"
        Me.btnFUp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFUp.UseVisualStyleBackColor = False
        '
        'btnDnAll
        '
        Me.btnDnAll.BackColor = System.Drawing.Color.PeachPuff
        Me.btnDnAll.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDnAll.Location = New System.Drawing.Point(35, 302)
        Me.btnDnAll.Name = "btnDnAll"
        Me.btnDnAll.Size = New System.Drawing.Size(142, 21)
        Me.btnDnAll.TabIndex = 3
        Me.btnDnAll.Text = "Download All "
        Me.btnDnAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDnAll.UseVisualStyleBackColor = False
        '
        'cmbCNam
        '
        Me.cmbCNam.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbCNam.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCNam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCNam.FormattingEnabled = True
        Me.cmbCNam.Location = New System.Drawing.Point(180, 302)
        Me.cmbCNam.Name = "cmbCNam"
        Me.cmbCNam.Size = New System.Drawing.Size(112, 21)
        Me.cmbCNam.TabIndex = 2
        '
        'btnStart
        '
        Me.btnStart.BackColor = System.Drawing.Color.PeachPuff
        Me.btnStart.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStart.ForeColor = System.Drawing.Color.Green
        Me.btnStart.Image = Global.ImageResources._14
        Me.btnStart.Location = New System.Drawing.Point(100, 225)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(126, 58)
        Me.btnStart.TabIndex = 1
        Me.btnStart.Text = " Start"
        Me.btnStart.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStart.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(42, 200)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 15)
        Me.Label4.TabIndex = 204
        Me.Label4.Text = "Source"
        '
        'cmbDtSrc
        '
        Me.cmbDtSrc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDtSrc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDtSrc.FormattingEnabled = True
        Me.cmbDtSrc.Items.AddRange(New Object() {"Drararia Web", "Drararia Web2"})
        Me.cmbDtSrc.Location = New System.Drawing.Point(101, 199)
        Me.cmbDtSrc.Name = "cmbDtSrc"
        Me.cmbDtSrc.Size = New System.Drawing.Size(124, 21)
        Me.cmbDtSrc.TabIndex = 0
        '
        'BWD
        '
        Me.BWD.WorkerReportsProgress = True
        '
        'BWC
        '
        Me.BWC.WorkerReportsProgress = True
        '
        'BWI
        '
        Me.BWI.WorkerReportsProgress = True
        '
        'BWIA
        '
        Me.BWIA.WorkerReportsProgress = True
        '
        'frmDown
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.MintCream
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(326, 367)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbDtSrc)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.cmbCNam)
        Me.Controls.Add(Me.btnDnAll)
        Me.Controls.Add(Me.btnFUp)
        Me.Controls.Add(Me.lblCntDn)
        Me.Controls.Add(Me.dtpTo)
        Me.Controls.Add(Me.dtpFrom)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnHide)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtMin)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.Lst)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmDown"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Intra Download"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lst As System.Windows.Forms.ListBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents tmrMain As System.Windows.Forms.Timer
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtMin As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnHide As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCntDn As System.Windows.Forms.Label
    Friend WithEvents btnFUp As System.Windows.Forms.Button
    Friend WithEvents btnDnAll As System.Windows.Forms.Button
    Friend WithEvents cmbCNam As System.Windows.Forms.ComboBox
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbDtSrc As System.Windows.Forms.ComboBox
    Friend WithEvents BWD As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWC As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWI As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWIA As System.ComponentModel.BackgroundWorker
End Class
