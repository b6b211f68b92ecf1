' Hosts eight scan views on tabs and coordinates them. It prints the grid of the selected tab to a
' preview. It forwards each view's selection to the active MDI child while sync is ticked, and
' unticks sync when any view starts a new scan. It loads view settings when the form opens and
' saves some of them on close. On each timer tick it collapses the find panels and fades the form
' while the cursor is outside.
Imports dproc
Imports System.Drawing.Printing
Public Class frmScans

#Region "Printing code Independent of user control"
    Private Sub PrintSubPrepare(ByVal sen As Object, ByVal ev As EventArgs) Handles PrintButton.Click
        Dim dg As DataGridView
        ' Cases 0 to 7 pair tab positions with views, so reordering the tabs needs the same change
        ' here.
        Select Case ScanTabControl.SelectedIndex
            Case 0
                dg = PScan1.GetDataGrid
            Case 1
                dg = MScanView.GetDataGrid
            Case 2
                dg = MonthGapView.ResultsGrid
            Case 3
                dg = AflView.ResultGrid
            Case 4
                dg = WeekView.PriceGrid
            Case 5
                dg = TopView.DGA
            Case 6
                dg = HScanView.ResultsGrid
            Case 7
                dg = SupResView.DGA
        End Select

        Dim pv As DataGridPrinter
        ' A failure while building or previewing the printout appears as a message box and is not
        ' raised further.
        Try
            pv = New DataGridPrinter(dg)
            With pv
                .SetTitleColor(Color.Red)
                .SetTitleFont(New Font("Comic Sans MS", 12, FontStyle.Bold Or FontStyle.Underline))
                .UseProportionalColumns()
                .SetTitle("OneClick Application")
                .SetSubtitle("   ")
                .SetPageNumbers(True)
                .Print(PrintAction.PrintToPreview)
            End With
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub
#End Region

#Region "Process Updates instantly"
    ''' <summary>
    ''' Every view's selection event arrives here as a single string.
    ''' </summary>
    Private Sub SyncUpdate(ByVal sData As String) Handles PScan1.CellSelected, MScanView.ValueChanged, MonthGapView.CCE, WeekView.Clicked, AflView.ValueSelected, TopView.NameSelected, HScanView.RecordSelected, SupResView.SymbolSelected
        On Error Resume Next
        If SyncCheckBox.Checked Then
            ' The call is late bound. The active MDI child must expose FindComps taking a string.
            ' On Error Resume Next drops the error when no child is open or it has no such member.
            Dim wnd As Object = frmMDI.ActiveMdiChild
            wnd.FindComps(sData)
        End If
    End Sub
#End Region

#Region "Loads Objects"
    ''' <summary>
    ''' Unticking sync here stops selections being forwarded until the user ticks it again.
    ''' </summary>
    Private Sub ScanRefresh() Handles PScan1.Completed, MScanView.SelectionChanged, MonthGapView.StartSearch, WeekView.Searching, AflView.ScanStarting, TopView.Searching, HScanView.SearchStarted, SupResView.SearchStarted
        SyncCheckBox.Checked = False
    End Sub

    ''' <summary>
    ''' Only four views save state on close; the others just reset or reload at load time.
    ''' </summary>
    Private Sub Unloads(ByVal sen As Object, ByVal ev As FormClosingEventArgs) Handles Me.FormClosing
        PScan1.SaveCriteria()
        MScanView.SaveSettings()
        AflView.SaveSettings()
        SupResView.SaveSettings()
    End Sub

    Private Sub Load_UsrCtls() Handles Me.Load
        PScan1.LoadSettings()
        MScanView.InitializeGrid()
        MonthGapView.ResetSelections()
        WeekView.ResetSelection()
        AflView.LoadSettings()
        TopView.ReloadDates()
        HScanView.LoadColumns()
        SupResView.LoadSettings()
    End Sub
#End Region

#Region "Timer Imposition"
    Private Sub tmTmer(ByVal sen As Object, ByVal ev As EventArgs) Handles FadeTimer.Tick
        Dim pnt As Point = Cursor.Position
        ' The comparisons are strict, so the border itself counts as outside: with Left 100 and
        ' Right 500, a cursor at X 100 fades the form to 0.3.
        If (pnt.X > Me.Left And Cursor.Position.X < Me.Right And (Cursor.Position.Y > Me.Top And Cursor.Position.Y < Me.Bottom)) Then
            ' With fade unticked, opacity is left as it is.
            If FadeCheckBox.Checked Then
                Me.Opacity = 1
            End If
        Else
            ' These panels collapse on every tick while the cursor stays outside.
            PScan1.ResetFindPanel()
            MScanView.ResetLayout()
            WeekView.HideFindPanel()
            SupResView.SlideFindPanelOut()
            If FadeCheckBox.Checked Then
                Me.Opacity = 0.3
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hovering any of the three option checkboxes collapses the same find panels as the timer
    ''' does.
    ''' </summary>
    Private Sub Ontreeenter(ByVal sen As Object, ByVal ev As EventArgs) Handles TopMostCheckBox.MouseEnter, FadeCheckBox.MouseEnter, SyncCheckBox.MouseEnter
        PScan1.ResetFindPanel()
        MScanView.ResetLayout()
        WeekView.HideFindPanel()
        SupResView.SlideFindPanelOut()
    End Sub

    Private Sub btnExit_Click(ByVal sen As Object, ByVal ev As EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    Private Sub SetTopMost(ByVal sder As Object, ByVal ev As EventArgs) Handles TopMostCheckBox.CheckedChanged
        If TopMostCheckBox.Checked Then
            Me.TopMost = True
        Else
            Me.TopMost = False
        End If

    End Sub
#End Region


End Class
