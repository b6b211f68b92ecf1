<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AbExportForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AbExportForm))
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.cmbBCat = New System.Windows.Forms.ComboBox()
        Me.chkSector = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblDet = New System.Windows.Forms.Label()
        Me.chkDirect = New System.Windows.Forms.CheckBox()
        Me.chkABAuto = New System.Windows.Forms.CheckBox()
        Me.BWAbEOD = New System.ComponentModel.BackgroundWorker()
        Me.btnRules = New System.Windows.Forms.Button()
        Me.bwAbIntra = New System.ComponentModel.BackgroundWorker()
        Me.cmbCNam = New System.Windows.Forms.ComboBox()
        Me.btnExAll = New System.Windows.Forms.Button()
        Me.optFrom = New System.Windows.Forms.RadioButton()
        Me.cmbECNam = New System.Windows.Forms.ComboBox()
        Me.optScrip = New System.Windows.Forms.RadioButton()
        Me.bwCEOD = New System.ComponentModel.BackgroundWorker()
        Me.chkAdjust = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        'dtpFrom
        Me.dtpFrom.CustomFormat = "dd-MMM-yyyy"
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Location = New System.Drawing.Point(172, 41)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(80, 20)
        Me.dtpFrom.TabIndex = 3
        'dtpTo
        Me.dtpTo.CustomFormat = "dd-MMM-yyyy"
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Location = New System.Drawing.Point(292, 41)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(80, 20)
        Me.dtpTo.TabIndex = 4
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(262, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 113
        Me.Label3.Text = "To :"
        'btnExport
        Me.btnExport.Image = CType(ImageResources.Playback002, System.Drawing.Image)
        Me.btnExport.Location = New System.Drawing.Point(382, 39)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(69, 54)
        Me.btnExport.TabIndex = 5
        Me.btnExport.Text = "Run"
        Me.btnExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExport.UseVisualStyleBackColor = True
        'btnExit
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(467, 39)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(84, 24)
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "Quit"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExit.UseVisualStyleBackColor = True
        'cmbBCat
        Me.cmbBCat.FormattingEnabled = True
        Me.cmbBCat.Location = New System.Drawing.Point(565, 68)
        Me.cmbBCat.Name = "cmbBCat"
        Me.cmbBCat.Size = New System.Drawing.Size(105, 21)
        Me.cmbBCat.TabIndex = 116
        Me.cmbBCat.Visible = False
        'chkSector
        Me.chkSector.AutoSize = True
        Me.chkSector.Checked = True
        Me.chkSector.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSector.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSector.Location = New System.Drawing.Point(4, 9)
        Me.chkSector.Name = "chkSector"
        Me.chkSector.Size = New System.Drawing.Size(134, 17)
        Me.chkSector.TabIndex = 0
        Me.chkSector.Text = "Sector Rotator Model"
        Me.chkSector.UseVisualStyleBackColor = True
        'Label2
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(-1, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(655, 394)
        Me.Label2.TabIndex = 118
        Me.Label2.Text = resources.GetString("Label2.Text")
        'lblDet
        Me.lblDet.BackColor = System.Drawing.Color.Black
        Me.lblDet.ForeColor = System.Drawing.Color.White
        Me.lblDet.Location = New System.Drawing.Point(0, 97)
        Me.lblDet.Name = "lblDet"
        Me.lblDet.Size = New System.Drawing.Size(655, 38)
        Me.lblDet.TabIndex = 120
        'chkDirect
        Me.chkDirect.AutoSize = True
        Me.chkDirect.Checked = True
        Me.chkDirect.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDirect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDirect.Location = New System.Drawing.Point(139, 9)
        Me.chkDirect.Name = "chkDirect"
        Me.chkDirect.Size = New System.Drawing.Size(92, 17)
        Me.chkDirect.TabIndex = 1
        Me.chkDirect.Text = "Direct Scan"
        Me.chkDirect.UseVisualStyleBackColor = True
        'chkABAuto
        Me.chkABAuto.AutoSize = True
        Me.chkABAuto.Enabled = False
        Me.chkABAuto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkABAuto.Location = New System.Drawing.Point(231, 9)
        Me.chkABAuto.Name = "chkABAuto"
        Me.chkABAuto.Size = New System.Drawing.Size(138, 17)
        Me.chkABAuto.TabIndex = 2
        Me.chkABAuto.Text = "Analyse After Process"
        Me.chkABAuto.UseVisualStyleBackColor = True
        'BWAbEOD
        Me.BWAbEOD.WorkerReportsProgress = True
        'btnRules
        Me.btnRules.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRules.ForeColor = System.Drawing.Color.Blue
        Me.btnRules.Location = New System.Drawing.Point(467, 67)
        Me.btnRules.Name = "btnRules"
        Me.btnRules.Size = New System.Drawing.Size(84, 26)
        Me.btnRules.TabIndex = 7
        Me.btnRules.Text = "System Rules"
        Me.btnRules.UseVisualStyleBackColor = True
        'bwAbIntra
        Me.bwAbIntra.WorkerReportsProgress = True
        'cmbCNam
        Me.cmbCNam.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbCNam.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCNam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCNam.Enabled = False
        Me.cmbCNam.FormattingEnabled = True
        Me.cmbCNam.Location = New System.Drawing.Point(554, 6)
        Me.cmbCNam.Name = "cmbCNam"
        Me.cmbCNam.Size = New System.Drawing.Size(93, 21)
        Me.cmbCNam.TabIndex = 125
        'btnExAll
        Me.btnExAll.Enabled = False
        Me.btnExAll.Image = CType(ImageResources.reload, System.Drawing.Image)
        Me.btnExAll.Location = New System.Drawing.Point(387, 4)
        Me.btnExAll.Name = "btnExAll"
        Me.btnExAll.Size = New System.Drawing.Size(164, 25)
        Me.btnExAll.TabIndex = 126
        Me.btnExAll.Text = "Label7"
        Me.btnExAll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExAll.UseVisualStyleBackColor = True
        'optFrom
        Me.optFrom.AutoSize = True
        Me.optFrom.Checked = True
        Me.optFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFrom.Location = New System.Drawing.Point(122, 41)
        Me.optFrom.Name = "optFrom"
        Me.optFrom.Size = New System.Drawing.Size(52, 17)
        Me.optFrom.TabIndex = 127
        Me.optFrom.TabStop = True
        Me.optFrom.Text = "From"
        Me.optFrom.UseVisualStyleBackColor = True
        'cmbECNam
        Me.cmbECNam.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbECNam.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbECNam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbECNam.FormattingEnabled = True
        Me.cmbECNam.Location = New System.Drawing.Point(172, 69)
        Me.cmbECNam.Name = "cmbECNam"
        Me.cmbECNam.Size = New System.Drawing.Size(93, 21)
        Me.cmbECNam.TabIndex = 128
        'optScrip
        Me.optScrip.AutoSize = True
        Me.optScrip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optScrip.Location = New System.Drawing.Point(122, 71)
        Me.optScrip.Name = "optScrip"
        Me.optScrip.Size = New System.Drawing.Size(54, 17)
        Me.optScrip.TabIndex = 129
        Me.optScrip.Text = "Scrip"
        Me.optScrip.UseVisualStyleBackColor = True
        'bwCEOD
        Me.bwCEOD.WorkerReportsProgress = True
        'chkAdjust
        Me.chkAdjust.AutoSize = True
        Me.chkAdjust.Checked = True
        Me.chkAdjust.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAdjust.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAdjust.Location = New System.Drawing.Point(268, 72)
        Me.chkAdjust.Name = "chkAdjust"
        Me.chkAdjust.Size = New System.Drawing.Size(108, 17)
        Me.chkAdjust.TabIndex = 130
        Me.chkAdjust.Text = "Adjust Capital"
        Me.chkAdjust.UseVisualStyleBackColor = True
        Me.chkAdjust.Visible = False
        'AbExportForm
        Me.AcceptButton = Me.btnExport
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(653, 134)
        Me.Controls.Add(Me.chkAdjust)
        Me.Controls.Add(Me.cmbECNam)
        Me.Controls.Add(Me.optScrip)
        Me.Controls.Add(Me.cmbCNam)
        Me.Controls.Add(Me.btnExAll)
        Me.Controls.Add(Me.btnRules)
        Me.Controls.Add(Me.chkABAuto)
        Me.Controls.Add(Me.chkDirect)
        Me.Controls.Add(Me.chkSector)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtpTo)
        Me.Controls.Add(Me.dtpFrom)
        Me.Controls.Add(Me.cmbBCat)
        Me.Controls.Add(Me.lblDet)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.optFrom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmAB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Auto Backtest Signal Process"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents cmbBCat As System.Windows.Forms.ComboBox
    Friend WithEvents chkSector As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblDet As System.Windows.Forms.Label
    Friend WithEvents chkDirect As System.Windows.Forms.CheckBox
    Friend WithEvents chkABAuto As System.Windows.Forms.CheckBox
    Friend WithEvents BWAbEOD As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnRules As System.Windows.Forms.Button
    Friend WithEvents bwAbIntra As System.ComponentModel.BackgroundWorker
    Friend WithEvents cmbCNam As System.Windows.Forms.ComboBox
    Friend WithEvents btnExAll As System.Windows.Forms.Button
    Friend WithEvents optFrom As System.Windows.Forms.RadioButton
    Friend WithEvents cmbECNam As System.Windows.Forms.ComboBox
    Friend WithEvents optScrip As System.Windows.Forms.RadioButton
    Friend WithEvents bwCEOD As System.ComponentModel.BackgroundWorker
    Friend WithEvents chkAdjust As System.Windows.Forms.CheckBox
End Class
