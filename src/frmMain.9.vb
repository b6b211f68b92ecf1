Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' Every button is first reset to its base colour and then recoloured if its option is
    ''' selected. The reset must come before the highlights, or a highlight from an earlier call
    ''' would remain after its option is cleared.
    ''' </summary>
    Private Sub ApplyColorScheme()
        ApplyButton.BackColor = Color.Purple
        Button16.BackColor = Color.Purple
        RefreshButton.BackColor = Color.FromArgb(0, 0, 64)
        Button15.BackColor = Color.FromArgb(0, 0, 64)
        Button14.BackColor = Color.FromArgb(0, 0, 64)
        StopButton.BackColor = Color.Bisque
        ExitButton.BackColor = Color.Maroon
        PreviousButton.BackColor = Color.Maroon
        Button13.BackColor = Color.FromArgb(0, 64, 0)
        Button12.BackColor = Color.FromArgb(0, 64, 0)
        Button11.BackColor = Color.FromArgb(0, 64, 0)
        Button10.BackColor = Color.FromArgb(0, 64, 0)
        ExportButton.BackColor = Color.Honeydew
        SubmitButton.BackColor = Color.Honeydew
        ' Every call resets the chart to default mouse use and both zoom buttons to Honeydew.
        ' Any option click, which ends in this method, therefore drops a zoom-in or zoom-out
        ' mode set by HandleMouseUsageClick.
        WinChartViewer1.MouseUsage = ChartDirector.WinChartMouseUsage.Default
        NextButton.BackColor = Color.Bisque
        GetResetButton.BackColor = Color.Bisque
        Button9.BackColor = Color.Bisque
        CancelButton.BackColor = Color.Bisque
        BrowseButton2.BackColor = Color.Bisque
        Button8.BackColor = Color.Bisque
        LastButton.BackColor = Color.Bisque
        Button7.BackColor = Color.Bisque
        GetApplyButton.BackColor = Color.DarkCyan

        ' StopButton and NextButton can only be used while FirstRadioButton is checked.
        StopButton.Enabled = FirstRadioButton.Checked
        NextButton.Enabled = FirstRadioButton.Checked

        If GroupRadio.Checked Then
            ExitButton.BackColor = Color.Indigo
        End If
        If FilterRadioButton.Checked Then
            PreviousButton.BackColor = Color.Indigo
        End If
        If SecondRadioButton.Checked Then
            ApplyButton.BackColor = Color.DeepPink
        End If
        If ThirdRadioButton.Checked Then
            Button16.BackColor = Color.DeepPink
        End If
        If FourthRadioButton.Checked Then
            RefreshButton.BackColor = Color.Olive
        End If
        If FirstRadioButton.Checked Then
            Button15.BackColor = Color.Olive
        End If
        If RadioButton1.Checked Then
            Button14.BackColor = Color.Olive
        End If
        If CheckBox1.Checked Then
            StopButton.BackColor = Color.Yellow
        End If
        If CheckBox2.Checked Then
            NextButton.BackColor = Color.Yellow
        End If
        If GetOptionCheckBox.Checked Then
            GetResetButton.BackColor = Color.Yellow
        End If
        If NinthSelectorBox.SelectedIndex = 0 Then
            Button13.BackColor = Color.DarkOrange
        End If
        If NinthSelectorBox.SelectedIndex = 1 Then
            Button12.BackColor = Color.DarkOrange
        End If
        If NinthSelectorBox.SelectedIndex = 2 Then
            Button11.BackColor = Color.DarkOrange
        End If
        If NinthSelectorBox.SelectedIndex = 3 Then
            Button10.BackColor = Color.DarkOrange
        End If
        ' DrawModeBox index 0 has no button, so selecting it leaves every draw button at
        ' Bisque.
        If DrawModeBox.SelectedIndex = 1 Then
            CancelButton.BackColor = Color.LightSteelBlue
        End If
        If DrawModeBox.SelectedIndex = 2 Then
            BrowseButton2.BackColor = Color.LightSteelBlue
        End If
        If DrawModeBox.SelectedIndex = 3 Then
            Button8.BackColor = Color.LightSteelBlue
        End If
        If DrawModeBox.SelectedIndex = 4 Then
            LastButton.BackColor = Color.LightSteelBlue
        End If
        If DrawModeBox.SelectedIndex = 5 Then
            Button7.BackColor = Color.LightSteelBlue
        End If
        If GetShowDetailsCheckBox.Checked Then
            GetApplyButton.BackColor = Color.DarkBlue
        End If

        If SortRadio.Checked Then
            GetCloseButton.Text = StringTable.GetString(-339702793)
            HintToolTip.SetToolTip(GetCloseButton, StringTable.GetString(-339702785))
        ElseIf Not FourthRadioButton.Checked Then
            GetCloseButton.Text = StringTable.GetString(-339716098)
            HintToolTip.SetToolTip(GetCloseButton, StringTable.GetString(-339702821))
        End If
    End Sub

    ''' <summary>
    ''' The sender arrives as e and is matched by reference against each button. Toggle buttons
    ''' flip their CheckBox; the others select a fixed radio button or DrawModeBox index.
    ''' </summary>
    Private Sub HandleItemClick(ByVal e As Object, ByVal m As System.EventArgs)
        If e Is ApplyButton Then
            SecondRadioButton.Checked = True
        ElseIf e Is Button16 Then
            ThirdRadioButton.Checked = True
        ElseIf e Is RefreshButton Then
            FourthRadioButton.Checked = True
        ElseIf e Is Button15 Then
            FirstRadioButton.Checked = True
        ElseIf e Is Button14 Then
            RadioButton1.Checked = True
        ElseIf e Is StopButton Then
            CheckBox1.Checked = Not CheckBox1.Checked
        ElseIf e Is ExitButton Then
            GroupRadio.Checked = True
        ElseIf e Is PreviousButton Then
            If FilterRadioButton.Enabled Then
                FilterRadioButton.Checked = True
            Else
                MsgBox(StringTable.GetString(-339701946) & Database.Separator & StringTable.GetString(-339702625) & Database.Separator & StringTable.GetString(-339702554), MsgBoxStyle.Information)
            End If
        ElseIf e Is Button13 Then
            NinthSelectorBox.SelectedIndex = 0
        ElseIf e Is Button12 Then
            NinthSelectorBox.SelectedIndex = 1
        ElseIf e Is Button11 Then
            NinthSelectorBox.SelectedIndex = 2
        ElseIf e Is Button10 Then
            NinthSelectorBox.SelectedIndex = 3
        ElseIf e Is NextButton Then
            CheckBox2.Checked = Not CheckBox2.Checked
        ElseIf e Is GetResetButton Then
            GetOptionCheckBox.Checked = Not GetOptionCheckBox.Checked
        ElseIf e Is Button9 Then
            ' Skipped entirely while FourthRadioButton is checked. The dots are only hidden,
            ' not removed, so the same two OvalShape instances stay in ShapeHolder and can be
            ' shown again for the next line.
            If Not FourthRadioButton.Checked Then
                _startDot.Visible = False
                _endDot.Visible = False
                ' Companion shapes are found by the line's Name plus a fixed suffix. Any
                ' failure ends this block at that step and leaves the later shapes in place.
                ' The control removals below sit in their own Try, so they still run.
                Try
                    ' The log entry is written only after the line itself has been removed
                    ' without an exception.
                    ShapeHolder.Shapes.Remove(_baseLine)
                    Database.Log(StringTable.GetString(-339702580) & _baseLine.Name & StringTable.GetString(-339734307))
                    ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & StringTable.GetString(-339703461)))
                    ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & StringTable.GetString(-339702110)))
                    ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & StringTable.GetString(-339702103)))
                    ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & StringTable.GetString(-339702096)))
                    ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & StringTable.GetString(-339702081)))
                    ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & StringTable.GetString(-339702138)))
                    ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & StringTable.GetString(-339702131)))
                    ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & StringTable.GetString(-339702124)))
                    ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & StringTable.GetString(-339702045)))
                    ShapeHolder.Shapes.RemoveAt(ShapeHolder.Shapes.IndexOfKey(_baseLine.Name & StringTable.GetString(-339702038)))
                Catch ex As Exception
                End Try
                Try
                    ' RemoveByKey on a control collection does nothing when no control has
                    ' that key. This block only stops if _baseLine itself is Nothing.
                    WinChartViewer1.Controls.RemoveByKey(_baseLine.Name & StringTable.GetString(-339702032))
                    WinChartViewer1.Controls.RemoveByKey(_baseLine.Name & StringTable.GetString(-339702017))
                    WinChartViewer1.Controls.RemoveByKey(_baseLine.Name & StringTable.GetString(-339702074))
                    WinChartViewer1.Controls.RemoveByKey(_baseLine.Name & StringTable.GetString(-339702067))
                    WinChartViewer1.Controls.RemoveByKey(_baseLine.Name & StringTable.GetString(-339702060))
                    WinChartViewer1.Controls.RemoveByKey(_baseLine.Name & StringTable.GetString(-339702237))
                    WinChartViewer1.Controls.RemoveByKey(_baseLine.Name & StringTable.GetString(-339702230))
                    WinChartViewer1.Controls.RemoveByKey(_baseLine.Name & StringTable.GetString(-339702223))
                Catch ex As Exception
                End Try
            End If
        ElseIf e Is CancelButton Then
            DrawModeBox.SelectedIndex = 1
        ElseIf e Is BrowseButton2 Then
            DrawModeBox.SelectedIndex = 2
        ElseIf e Is Button8 Then
            DrawModeBox.SelectedIndex = 3
        ElseIf e Is LastButton Then
            DrawModeBox.SelectedIndex = 4
        ElseIf e Is Button7 Then
            DrawModeBox.SelectedIndex = 5
        ElseIf e Is GetCloseButton Then
            If FilterRadio.Checked Then
                SortRadio.Checked = True
            Else
                FilterRadio.Checked = True
            End If
        ElseIf e Is GetApplyButton Then
            GetShowDetailsCheckBox.Checked = Not GetShowDetailsCheckBox.Checked
        End If
        ' Runs after every click, including one that matched no button, so the colours always
        ' follow the current selections.
        ApplyColorScheme()
    End Sub

    Private Sub HandleMouseUsageClick(ByVal e As Object, ByVal m As System.EventArgs)
        If e Is ExportButton Then
            WinChartViewer1.MouseUsage = ChartDirector.WinChartMouseUsage.ZoomIn
            ExportButton.BackColor = Color.LightSalmon
            SubmitButton.BackColor = Color.Honeydew
            ' Zooming clears the draw mode (index 0), so a mouse drag on the chart is not
            ' treated as both a zoom and a drawing.
            DrawModeBox.SelectedIndex = 0
        ElseIf e Is SubmitButton Then
            WinChartViewer1.MouseUsage = ChartDirector.WinChartMouseUsage.ZoomOut
            ExportButton.BackColor = Color.Honeydew
            SubmitButton.BackColor = Color.LightSalmon
            DrawModeBox.SelectedIndex = 0
        ElseIf e Is CloseButton Then
            MsgBox(StringTable.GetString(-339702732) & Database.Separator & Database.Separator & StringTable.GetString(-339702701), MsgBoxStyle.Information)
        ElseIf e Is ConfirmButton Then
            WinChartViewer1.MouseUsage = ChartDirector.WinChartMouseUsage.Default
            ExportButton.BackColor = Color.Honeydew
            SubmitButton.BackColor = Color.Honeydew
        End If
    End Sub

    Private Sub PrintReport(ByVal e As Object, ByVal m As System.EventArgs)
        Dim printer As New DataGridPrinter(ResultsGrid)
        With printer
            .SetTitleColor(Color.Red)
            .SetTitleFont(New Font(StringTable.GetString(-339721907), 12.0F, FontStyle.Bold, GraphicsUnit.Point))
            .UseProportionalColumns()
            .SetTitle(StringTable.GetString(-339702343))
            .SetSubtitle(StringTable.GetString(-339703732))
            .SetPageNumbers(True)
            ' Opens a print preview; the user starts the actual printing from there.
            .Print(PrintAction.PrintToPreview)
        End With
    End Sub

    ''' <summary>
    ''' Runs on Shown rather than Load so that sizes are read after the form has been laid out.
    ''' The maximize layout runs first because the panels below take their heights from Panel2,
    ''' which that layout sizes.
    ''' </summary>
    Private Sub HandleFormLoad(ByVal e As Object, ByVal m As System.EventArgs) Handles Me.Shown
        MaximizeMenuItem.PerformClick()
        _isExporting = True
        ApplyColorScheme()
        ContentPanel.Height = Panel2.Height - 4
        HeaderPanel.Parent = Panel2
        ' The four side panels share one spot at Panel2's right edge, 1 px from the top and
        ' bottom. For example, with Panel2 at 800 px and HeaderPanel at 200 px, Header and
        ' Detail get Left 599 while Footer and Toolbar get Left 600.
        HeaderPanel.Left = Panel2.Width - HeaderPanel.Width - 1
        HeaderPanel.Top = 1
        HeaderPanel.Height = Panel2.Height - 2
        DetailPanel2.Parent = Panel2
        DetailPanel2.Width = HeaderPanel.Width
        DetailPanel2.Left = Panel2.Width - HeaderPanel.Width - 1
        DetailPanel2.Top = 1
        DetailPanel2.Height = Panel2.Height - 2
        FooterPanel.Parent = Panel2
        FooterPanel.Width = HeaderPanel.Width
        FooterPanel.Left = Panel2.Width - FooterPanel.Width
        FooterPanel.Top = 1
        FooterPanel.Height = Panel2.Height - 2
        ToolbarPanel.Parent = Panel2
        ToolbarPanel.Width = HeaderPanel.Width
        ToolbarPanel.Left = Panel2.Width - ToolbarPanel.Width
        ToolbarPanel.Top = 1
        ToolbarPanel.Height = Panel2.Height - 2
        ApplyColumnOrder()
    End Sub

    Private Sub HandleViewClick(ByVal e As Object, ByVal m As System.EventArgs)
        If e Is HelpMenuItem Then
            FontChooserDialog.ShowDialog()
            ' The same font goes to cells and headers, so header height and row height stay in
            ' step.
            MainResultsGrid.DefaultCellStyle.Font = FontChooserDialog.Font
            MainResultsGrid.ColumnHeadersDefaultCellStyle.Font = FontChooserDialog.Font
            Database.Log(StringTable.GetString(-339708425), FontChooserDialog.Font.Name)
            Database.Log(StringTable.GetString(-339708479), CStr(FontChooserDialog.Font.Size))
        ElseIf e Is FontMenuItem Then
            Dim f As New Font(StringTable.GetString(-339737619), 8, FontStyle.Regular)
            MainResultsGrid.DefaultCellStyle.Font = f
            MainResultsGrid.ColumnHeadersDefaultCellStyle.Font = f
            Database.Log(StringTable.GetString(-339708425), f.Name)
            Database.Log(StringTable.GetString(-339708479), CStr(f.Size))
        ElseIf e Is ColorMenuItem Then
            Dim f As New Font(StringTable.GetString(-339735501), 7, FontStyle.Regular)
            MainResultsGrid.DefaultCellStyle.Font = f
            MainResultsGrid.ColumnHeadersDefaultCellStyle.Font = f
            Database.Log(StringTable.GetString(-339708425), f.Name)
            Database.Log(StringTable.GetString(-339708479), CStr(f.Size))

        ElseIf e Is MaximizeMenuItem Then
            ' Screens under 700 px tall get a 100-row-pixel grid, leaving more room for the
            ' chart.
            If My.Computer.Screen.Bounds.Height < 700 Then
                MainResultsGrid.Height = 100
            Else
                MainResultsGrid.Height = 192
            End If

            pnlCalendar.Visible = True
            lblTo.Top = MainResultsGrid.Top + MainResultsGrid.Height
            pnlCalendar.Top = MainResultsGrid.Top + MainResultsGrid.Height + 4
            pnlCalendar.Height = Me.Height - (pnlCalendar.Top - 5)

            ' The chart area is the calendar panel minus margins. For example, a 1000 x 600
            ' panel gives a 955 x 556 chart and a 572 px Panel2.
            _chartWidth = pnlCalendar.Width - 45
            _chartHeight = pnlCalendar.Height - 44
            Panel2.Height = pnlCalendar.Height - 28

            ShapeHolder.Height = _chartHeight
            ShapeHolder.Width = _chartWidth
            GetTertiaryLabel.Left = WinChartViewer1.Left + 8
            ' The label takes 76 % of the chart width (955 gives 726), and ZoomBar fills the
            ' rest of the panel less 8 px.
            GetTertiaryLabel.Width = CInt(_chartWidth * 0.76)
            ZoomBar.Left = GetTertiaryLabel.Right
            ZoomBar.Width = pnlCalendar.Width - (GetTertiaryLabel.Right + 8)
            GetStatusInfo.Left = 0
            GetStatusInfo.Top = 0
            GetStatusInfo.Width = pnlCalendar.Width - 10
            GetStatusInfo.WebBrowser1.Width = pnlCalendar.Width - 15
            GetStatusInfo.Height = pnlCalendar.Height - 28
            GetStatusInfo.WebBrowser1.Height = pnlCalendar.Height - 48

            MapFormBrowser.Width = pnlCalendar.Width
            MapFormBrowser.Height = pnlCalendar.Height - 28
            MapFormBrowser.WebBrowser1.Width = pnlCalendar.Width - 20
            MapFormBrowser.WebBrowser2.Width = pnlCalendar.Width - (MapFormBrowser.Left + 10)

            ' While a drawing is active the chart is redrawn in place; otherwise daily data is
            ' reloaded.
            If _isDrawing Then
                RenderChart(-1)
            Else
                getDailyData()
            End If

            ' The three layout items act as one choice, so each branch unchecks the other two.
            ExportMenuItem.Checked = False
            SaveMenuItem.Checked = False

            ' CurrentRow is Nothing on an empty grid, and the exception is dropped. Otherwise
            ' the selected row is scrolled back into view after the resize.
            Try
                MainResultsGrid.FirstDisplayedScrollingRowIndex = MainResultsGrid.CurrentRow.Index
            Catch ex As Exception
            End Try

        ElseIf e Is ExportMenuItem Then
            ' Compact layout: a fixed 84 px grid, with the chart redrawn at the new size every
            ' time.
            MainResultsGrid.Height = 84

            lblTo.Top = MainResultsGrid.Top + MainResultsGrid.Height
            pnlCalendar.Top = MainResultsGrid.Top + MainResultsGrid.Height + 4
            pnlCalendar.Height = Me.Height - 85

            _chartWidth = pnlCalendar.Width - 45
            _chartHeight = pnlCalendar.Height - 44

            pnlCalendar.Visible = True
            Panel2.Height = pnlCalendar.Height - 28
            ShapeHolder.Height = _chartHeight
            ShapeHolder.Width = _chartWidth
            GetStatusInfo.Left = 0
            GetStatusInfo.Top = 0
            GetStatusInfo.Width = pnlCalendar.Width
            GetStatusInfo.WebBrowser1.Width = pnlCalendar.Width - 15
            GetStatusInfo.Height = pnlCalendar.Height - 28
            GetStatusInfo.WebBrowser1.Height = pnlCalendar.Height - 48

            MapFormBrowser.Width = pnlCalendar.Width
            MapFormBrowser.Height = pnlCalendar.Height - 28
            MapFormBrowser.WebBrowser1.Width = pnlCalendar.Width - 20
            MapFormBrowser.WebBrowser2.Width = pnlCalendar.Width - (MapFormBrowser.Left + 10)

            RenderChart(-1)

            MaximizeMenuItem.Checked = False
            SaveMenuItem.Checked = False

            Try
                MainResultsGrid.FirstDisplayedScrollingRowIndex = MainResultsGrid.CurrentRow.Index
            Catch ex As Exception
            End Try
        ElseIf e Is SaveMenuItem Then
            ' Grid-only layout: the chart panel is hidden and the grid fills the form height
            ' less 28 px.
            EighthCaptionLabel.Visible = True
            pnlCalendar.Visible = False
            MainResultsGrid.Height = Me.Height - 28
            lblTo.Top = MainResultsGrid.Height + 2
            ExportMenuItem.Checked = False
            MaximizeMenuItem.Checked = False

        ElseIf e Is PrintMenuItem Then
            My.Forms.frmColumns.ShowDialog()
            ' The column order is reapplied after the dialog closes, whatever choice was made
            ' in it.
            ApplyColumnOrder()
        End If
    End Sub

    Private Sub RefreshColors(ByVal e As Object, ByVal m As System.EventArgs)
        ApplyColorScheme()
    End Sub

    Private Sub ActivateMdiChild(ByVal e As Object, ByVal m As System.EventArgs)
        ' Every child with a matching Name is brought forward; if none matches, nothing
        ' happens.
        For Each child As Form In My.Forms.frmMdiParent.MdiChildren
            If child.Name = StringTable.GetString(-339708879) Then
                child.BringToFront()
            End If
        Next
    End Sub
End Class
