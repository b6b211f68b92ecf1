<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScans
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScans))
        Me.ScanTabControl = New System.Windows.Forms.TabControl()
        Me.PScanTab = New System.Windows.Forms.TabPage()
        Me.PScan1 = New IndicatorScanner()
        Me.MultiScanTab = New System.Windows.Forms.TabPage()
        Me.MScanView = New ConfigurationPanel()
        Me.MonthGapTab = New System.Windows.Forms.TabPage()
        Me.MonthGapView = New SalesFilterControl()
        Me.AflTab = New System.Windows.Forms.TabPage()
        Me.AflView = New ScanPanel()
        Me.WeekTab = New System.Windows.Forms.TabPage()
        Me.WeekView = New PeriodSearchControl()
        Me.TopTab = New System.Windows.Forms.TabPage()
        Me.TopView = New StockSearchPanel()
        Me.HScanTab = New System.Windows.Forms.TabPage()
        Me.HScanView = New ProductSearchControl()
        Me.SupResTab = New System.Windows.Forms.TabPage()
        Me.SupResView = New StockTrendSearch()
        Me.FadeCheckBox = New System.Windows.Forms.CheckBox()
        Me.TopMostCheckBox = New System.Windows.Forms.CheckBox()
        Me.SyncCheckBox = New System.Windows.Forms.CheckBox()
        Me.FadeTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PrintButton = New System.Windows.Forms.Button()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.ScanTabControl.SuspendLayout()
        Me.PScanTab.SuspendLayout()
        Me.MultiScanTab.SuspendLayout()
        Me.MonthGapTab.SuspendLayout()
        Me.AflTab.SuspendLayout()
        Me.WeekTab.SuspendLayout()
        Me.TopTab.SuspendLayout()
        Me.HScanTab.SuspendLayout()
        Me.SupResTab.SuspendLayout()
        Me.SuspendLayout()
        '
        'ScanTabControl
        '
        Me.ScanTabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ScanTabControl.Controls.Add(Me.PScanTab)
        Me.ScanTabControl.Controls.Add(Me.MultiScanTab)
        Me.ScanTabControl.Controls.Add(Me.MonthGapTab)
        Me.ScanTabControl.Controls.Add(Me.AflTab)
        Me.ScanTabControl.Controls.Add(Me.WeekTab)
        Me.ScanTabControl.Controls.Add(Me.TopTab)
        Me.ScanTabControl.Controls.Add(Me.HScanTab)
        Me.ScanTabControl.Controls.Add(Me.SupResTab)
        Me.ScanTabControl.Location = New System.Drawing.Point(0, 0)
        Me.ScanTabControl.Name = "tbcScan"
        Me.ScanTabControl.SelectedIndex = 0
        Me.ScanTabControl.Size = New System.Drawing.Size(642, 331)
        Me.ScanTabControl.TabIndex = 0
        '
        'PScanTab
        '
        Me.PScanTab.Controls.Add(Me.PScan1)
        Me.PScanTab.Location = New System.Drawing.Point(4, 22)
        Me.PScanTab.Name = "TabPage1"
        Me.PScanTab.Padding = New System.Windows.Forms.Padding(3)
        Me.PScanTab.Size = New System.Drawing.Size(634, 305)
        Me.PScanTab.TabIndex = 0
        Me.PScanTab.Text = "Price Scan"
        Me.PScanTab.UseVisualStyleBackColor = True
        '
        'PScan1
        '
        Me.PScan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PScan1.Location = New System.Drawing.Point(3, 3)
        Me.PScan1.Name = "PScan1"
        Me.PScan1.Size = New System.Drawing.Size(628, 299)
        Me.PScan1.TabIndex = 0
        '
        'MultiScanTab
        '
        Me.MultiScanTab.Controls.Add(Me.MScanView)
        Me.MultiScanTab.Location = New System.Drawing.Point(4, 22)
        Me.MultiScanTab.Name = "TabPage2"
        Me.MultiScanTab.Padding = New System.Windows.Forms.Padding(3)
        Me.MultiScanTab.Size = New System.Drawing.Size(634, 305)
        Me.MultiScanTab.TabIndex = 1
        Me.MultiScanTab.Text = "Money Scan"
        Me.MultiScanTab.UseVisualStyleBackColor = True
        '
        'MScanView
        '
        Me.MScanView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MScanView.Location = New System.Drawing.Point(3, 3)
        Me.MScanView.Name = "MScan1"
        Me.MScanView.Size = New System.Drawing.Size(628, 299)
        Me.MScanView.TabIndex = 0
        '
        'MonthGapTab
        '
        Me.MonthGapTab.Controls.Add(Me.MonthGapView)
        Me.MonthGapTab.Location = New System.Drawing.Point(4, 22)
        Me.MonthGapTab.Name = "TabPage3"
        Me.MonthGapTab.Size = New System.Drawing.Size(634, 305)
        Me.MonthGapTab.TabIndex = 2
        Me.MonthGapTab.Text = "Month Gaps"
        Me.MonthGapTab.UseVisualStyleBackColor = True
        '
        'MonthGapView
        '
        Me.MonthGapView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MonthGapView.Location = New System.Drawing.Point(0, 0)
        Me.MonthGapView.Name = "UsrMnthGap1"
        Me.MonthGapView.Size = New System.Drawing.Size(634, 305)
        Me.MonthGapView.TabIndex = 0
        '
        'AflTab
        '
        Me.AflTab.Controls.Add(Me.AflView)
        Me.AflTab.Location = New System.Drawing.Point(4, 22)
        Me.AflTab.Name = "TabPage4"
        Me.AflTab.Size = New System.Drawing.Size(634, 305)
        Me.AflTab.TabIndex = 3
        Me.AflTab.Text = "AFL Folio"
        Me.AflTab.UseVisualStyleBackColor = True
        '
        'AflView
        '
        Me.AflView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AflView.Location = New System.Drawing.Point(0, 0)
        Me.AflView.Name = "UsrAFL1"
        Me.AflView.Size = New System.Drawing.Size(634, 305)
        Me.AflView.TabIndex = 0
        '
        'WeekTab
        '
        Me.WeekTab.Controls.Add(Me.WeekView)
        Me.WeekTab.Location = New System.Drawing.Point(4, 22)
        Me.WeekTab.Name = "TabPage5"
        Me.WeekTab.Size = New System.Drawing.Size(634, 305)
        Me.WeekTab.TabIndex = 4
        Me.WeekTab.Text = "Week Gaps"
        Me.WeekTab.UseVisualStyleBackColor = True
        '
        'WeekView
        '
        Me.WeekView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WeekView.Location = New System.Drawing.Point(0, 0)
        Me.WeekView.Name = "UsrWeek1"
        Me.WeekView.Size = New System.Drawing.Size(634, 305)
        Me.WeekView.TabIndex = 0
        '
        'TopTab
        '
        Me.TopTab.Controls.Add(Me.TopView)
        Me.TopTab.Location = New System.Drawing.Point(4, 22)
        Me.TopTab.Name = "TabPage6"
        Me.TopTab.Size = New System.Drawing.Size(634, 305)
        Me.TopTab.TabIndex = 5
        Me.TopTab.Text = "Top NAV Schemes"
        Me.TopTab.UseVisualStyleBackColor = True
        '
        'TopView
        '
        Me.TopView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TopView.Location = New System.Drawing.Point(0, 0)
        Me.TopView.Name = "UsrTop1"
        Me.TopView.Size = New System.Drawing.Size(634, 305)
        Me.TopView.TabIndex = 0
        '
        'HScanTab
        '
        Me.HScanTab.Controls.Add(Me.HScanView)
        Me.HScanTab.Location = New System.Drawing.Point(4, 22)
        Me.HScanTab.Name = "TabPage7"
        Me.HScanTab.Size = New System.Drawing.Size(634, 305)
        Me.HScanTab.TabIndex = 6
        Me.HScanTab.Text = "NAV History"
        Me.HScanTab.UseVisualStyleBackColor = True
        '
        'HScanView
        '
        Me.HScanView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HScanView.Location = New System.Drawing.Point(0, 0)
        Me.HScanView.Name = "UsrHScan1"
        Me.HScanView.Size = New System.Drawing.Size(634, 305)
        Me.HScanView.TabIndex = 0
        '
        'SupResTab
        '
        Me.SupResTab.Controls.Add(Me.SupResView)
        Me.SupResTab.Location = New System.Drawing.Point(4, 22)
        Me.SupResTab.Name = "TabPage8"
        Me.SupResTab.Padding = New System.Windows.Forms.Padding(3)
        Me.SupResTab.Size = New System.Drawing.Size(634, 305)
        Me.SupResTab.TabIndex = 7
        Me.SupResTab.Text = "Support and Resistance"
        Me.SupResTab.UseVisualStyleBackColor = True
        '
        'SupResView
        '
        Me.SupResView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SupResView.Location = New System.Drawing.Point(3, 3)
        Me.SupResView.Name = "UsrSupRes1"
        Me.SupResView.Size = New System.Drawing.Size(628, 299)
        Me.SupResView.TabIndex = 0
        '
        'FadeCheckBox
        '
        Me.FadeCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FadeCheckBox.BackColor = System.Drawing.Color.Azure
        Me.FadeCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FadeCheckBox.ForeColor = System.Drawing.Color.Maroon
        Me.FadeCheckBox.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FadeCheckBox.Location = New System.Drawing.Point(165, 336)
        Me.FadeCheckBox.Name = "chkFade"
        Me.FadeCheckBox.Size = New System.Drawing.Size(84, 17)
        Me.FadeCheckBox.TabIndex = 3
        Me.FadeCheckBox.Text = "Fading Off"
        Me.FadeCheckBox.UseVisualStyleBackColor = False
        '
        'TopMostCheckBox
        '
        Me.TopMostCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TopMostCheckBox.BackColor = System.Drawing.Color.Azure
        Me.TopMostCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TopMostCheckBox.ForeColor = System.Drawing.Color.Maroon
        Me.TopMostCheckBox.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.TopMostCheckBox.Location = New System.Drawing.Point(2, 335)
        Me.TopMostCheckBox.Name = "chkTop"
        Me.TopMostCheckBox.Size = New System.Drawing.Size(106, 19)
        Me.TopMostCheckBox.TabIndex = 1
        Me.TopMostCheckBox.Text = "Top Most"
        Me.TopMostCheckBox.UseVisualStyleBackColor = False
        '
        'SyncCheckBox
        '
        Me.SyncCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SyncCheckBox.BackColor = System.Drawing.Color.Azure
        Me.SyncCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyncCheckBox.ForeColor = System.Drawing.Color.Maroon
        Me.SyncCheckBox.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.SyncCheckBox.Location = New System.Drawing.Point(109, 336)
        Me.SyncCheckBox.Name = "chkSyn"
        Me.SyncCheckBox.Size = New System.Drawing.Size(55, 17)
        Me.SyncCheckBox.TabIndex = 2
        Me.SyncCheckBox.Text = "Sync"
        Me.SyncCheckBox.UseVisualStyleBackColor = False
        '
        'FadeTimer
        '
        Me.FadeTimer.Enabled = True
        Me.FadeTimer.Interval = 500
        '
        'PrintButton
        '
        Me.PrintButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrintButton.BackColor = System.Drawing.Color.PeachPuff
        Me.PrintButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.PrintButton.Image = ImageResources.imgPrint
        Me.PrintButton.Location = New System.Drawing.Point(501, 333)
        Me.PrintButton.Name = "btnPrint"
        Me.PrintButton.Size = New System.Drawing.Size(67, 23)
        Me.PrintButton.TabIndex = 4
        Me.PrintButton.Text = "Print"
        Me.PrintButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PrintButton.UseVisualStyleBackColor = False
        '
        'ExitButton
        '
        Me.ExitButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExitButton.BackColor = System.Drawing.Color.PeachPuff
        Me.ExitButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ExitButton.Image = ImageResources.imgPkAdd
        Me.ExitButton.Location = New System.Drawing.Point(571, 333)
        Me.ExitButton.Name = "btnExit"
        Me.ExitButton.Size = New System.Drawing.Size(67, 23)
        Me.ExitButton.TabIndex = 5
        Me.ExitButton.Text = "Exit"
        Me.ExitButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ExitButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExitButton.UseVisualStyleBackColor = False
        '
        'frmScans
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Azure
        Me.ClientSize = New System.Drawing.Size(642, 357)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.FadeCheckBox)
        Me.Controls.Add(Me.TopMostCheckBox)
        Me.Controls.Add(Me.SyncCheckBox)
        Me.Controls.Add(Me.ScanTabControl)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(500, 340)
        Me.Name = "frmScans"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Scanning Collection"
        Me.ScanTabControl.ResumeLayout(False)
        Me.PScanTab.ResumeLayout(False)
        Me.MultiScanTab.ResumeLayout(False)
        Me.MonthGapTab.ResumeLayout(False)
        Me.AflTab.ResumeLayout(False)
        Me.WeekTab.ResumeLayout(False)
        Me.TopTab.ResumeLayout(False)
        Me.HScanTab.ResumeLayout(False)
        Me.SupResTab.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PScan1 As IndicatorScanner
    Friend WithEvents ScanTabControl As System.Windows.Forms.TabControl
    Friend WithEvents PScanTab As System.Windows.Forms.TabPage
    Friend WithEvents MultiScanTab As System.Windows.Forms.TabPage
    Friend WithEvents FadeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TopMostCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SyncCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents FadeTimer As System.Windows.Forms.Timer
    Friend WithEvents MonthGapTab As System.Windows.Forms.TabPage
    Friend WithEvents AflTab As System.Windows.Forms.TabPage
    Friend WithEvents WeekTab As System.Windows.Forms.TabPage
    Friend WithEvents MScanView As ConfigurationPanel
    Friend WithEvents MonthGapView As SalesFilterControl
    Friend WithEvents WeekView As PeriodSearchControl
    Friend WithEvents AflView As ScanPanel
    Friend WithEvents PrintButton As System.Windows.Forms.Button
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents TopTab As System.Windows.Forms.TabPage
    Friend WithEvents TopView As StockSearchPanel
    Friend WithEvents HScanTab As System.Windows.Forms.TabPage
    Friend WithEvents HScanView As ProductSearchControl
    Friend WithEvents SupResTab As System.Windows.Forms.TabPage
    Friend WithEvents SupResView As StockTrendSearch
End Class
