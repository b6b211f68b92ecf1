' Ties the form's colored toolbar buttons and view menu to option controls, and keeps each
' button's color in step with those controls' state. A click in HandleItemClick sets a radio
' button, toggles a check box or picks a combo index, then calls ApplyColorScheme.
' ApplyColorScheme resets every button to its base color and then paints the ones that match the
' current state. The Shown handler first runs the normal-view layout and then docks four panels
' inside Panel2, whose height that layout has just set. Activated repaints the colors so that
' state changed elsewhere shows up. The view menu resizes the grid, the main panel and the
' browsers, and stores font choices through Database.SaveSetting.
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' All base colors are assigned first and the highlights after them, so a highlight always
    ''' overrides its base color. Running this twice in a row gives the same result.
    ''' </summary>
    Private Sub ApplyColorScheme()
        c2Button.BackColor = Color.Purple
        c3Button.BackColor = Color.Purple
        c6Button.BackColor = Color.FromArgb(0, 0, 64)
        c7Button.BackColor = Color.FromArgb(0, 0, 64)
        btnC9.BackColor = Color.FromArgb(0, 0, 64)
        btnC10.BackColor = Color.Bisque
        ExitButton.BackColor = Color.Maroon
        c0Button.BackColor = Color.Maroon
        c13Button.BackColor = Color.FromArgb(0, 64, 0)
        c16Button.BackColor = Color.FromArgb(0, 64, 0)
        c17Button.BackColor = Color.FromArgb(0, 64, 0)
        c18Button.BackColor = Color.FromArgb(0, 64, 0)
        c29Button.BackColor = Color.Honeydew
        optionButton.BackColor = Color.Honeydew
        ' The chart returns to its default mouse mode on every repaint, and both zoom buttons go
        ' back to Honeydew with it. A zoom mode chosen in HandleMouseUsageClick therefore lasts
        ' only until the next item click or form activation.
        chrtFin.MouseUsage = ChartDirector.WinChartMouseUsage.Default
        btnC11.BackColor = Color.Bisque
        c12Button.BackColor = Color.Bisque
        c19Button.BackColor = Color.Bisque
        btnC21.BackColor = Color.Bisque
        c23Button.BackColor = Color.Bisque
        c24Button.BackColor = Color.Bisque
        c25Button.BackColor = Color.Bisque
        c26Button.BackColor = Color.Bisque
        c28Button.BackColor = Color.DarkCyan

        ' btnC10 and btnC11 can only be used while FirstRadioButton is checked.
        btnC10.Enabled = FirstRadioButton.Checked
        btnC11.Enabled = FirstRadioButton.Checked

        ' The checks are independent, so several buttons can be highlighted at once. Each check
        ' box or radio button lights only its own button.
        If eodOption.Checked Then
            ExitButton.BackColor = Color.Indigo
        End If
        If intraOption.Checked Then
            c0Button.BackColor = Color.Indigo
        End If
        If SecondRadioButton.Checked Then
            c2Button.BackColor = Color.DeepPink
        End If
        If ThirdRadioButton.Checked Then
            c3Button.BackColor = Color.DeepPink
        End If
        If FourthRadioButton.Checked Then
            c6Button.BackColor = Color.Olive
        End If
        If FirstRadioButton.Checked Then
            c7Button.BackColor = Color.Olive
        End If
        If optPV.Checked Then
            btnC9.BackColor = Color.Olive
        End If
        If chkPercent.Checked Then
            btnC10.BackColor = Color.Yellow
        End If
        If chkPara.Checked Then
            btnC11.BackColor = Color.Yellow
        End If
        If newsCheck.Checked Then
            c12Button.BackColor = Color.Yellow
        End If
        ' A SelectedIndex of -1 or above 3 leaves all four of these buttons dark green.
        If NinthSelectorBox.SelectedIndex = 0 Then
            c13Button.BackColor = Color.DarkOrange
        End If
        If NinthSelectorBox.SelectedIndex = 1 Then
            c16Button.BackColor = Color.DarkOrange
        End If
        If NinthSelectorBox.SelectedIndex = 2 Then
            c17Button.BackColor = Color.DarkOrange
        End If
        If NinthSelectorBox.SelectedIndex = 3 Then
            c18Button.BackColor = Color.DarkOrange
        End If
        ' cmbDraw index 0 has no button, so selecting it leaves every draw button at
        ' Bisque.
        If cmbDraw.SelectedIndex = 1 Then
            btnC21.BackColor = Color.LightSteelBlue
        End If
        If cmbDraw.SelectedIndex = 2 Then
            c23Button.BackColor = Color.LightSteelBlue
        End If
        If cmbDraw.SelectedIndex = 3 Then
            c24Button.BackColor = Color.LightSteelBlue
        End If
        If cmbDraw.SelectedIndex = 4 Then
            c25Button.BackColor = Color.LightSteelBlue
        End If
        If cmbDraw.SelectedIndex = 5 Then
            c26Button.BackColor = Color.LightSteelBlue
        End If
        If GetShowDetailsCheckBox.Checked Then
            c28Button.BackColor = Color.DarkBlue
        End If

        ' When actualOption is unchecked and FourthRadioButton is checked, neither branch runs.
        ' The button then keeps the text and tooltip it had before.
        If actualOption.Checked Then
            c27Button.Text = StringTable.GetString(-339702793)
            toolTip.SetToolTip(c27Button, StringTable.GetString(-339702785))
        ElseIf Not FourthRadioButton.Checked Then
            c27Button.Text = StringTable.GetString(-339716098)
            toolTip.SetToolTip(c27Button, StringTable.GetString(-339702821))
        End If
    End Sub

    ''' <summary>
    ''' The sender is matched by reference against each button. Toggle buttons
    ''' flip their CheckBox; the others select a fixed radio button or cmbDraw index.
    ''' </summary>
    Private Sub HandleItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles c2Button.Click, c3Button.Click, c6Button.Click, c7Button.Click, btnC9.Click, btnC10.Click, ExitButton.Click, c0Button.Click, c13Button.Click, c16Button.Click, c17Button.Click, c18Button.Click, btnC11.Click, c12Button.Click, c19Button.Click, btnC21.Click, c23Button.Click, c24Button.Click, c25Button.Click, c26Button.Click, c27Button.Click, c28Button.Click
        ' Each branch only changes a control's state. The repaint at the end of the method shows
        ' the change.
        If sender Is c2Button Then
            SecondRadioButton.Checked = True
        ElseIf sender Is c3Button Then
            ThirdRadioButton.Checked = True
        ElseIf sender Is c6Button Then
            FourthRadioButton.Checked = True
        ElseIf sender Is c7Button Then
            FirstRadioButton.Checked = True
        ElseIf sender Is btnC9 Then
            optPV.Checked = True
        ElseIf sender Is btnC10 Then
            chkPercent.Checked = Not chkPercent.Checked
        ElseIf sender Is ExitButton Then
            eodOption.Checked = True
        ElseIf sender Is c0Button Then
            ' When intraOption is disabled, the click only shows a message built from three
            ' string-table parts joined by Database.Separator, and no option changes.
            If intraOption.Enabled Then
                intraOption.Checked = True
            Else
                MsgBox(StringTable.GetString(-339701946) & Database.Separator & StringTable.GetString(-339702625) & Database.Separator & StringTable.GetString(-339702554), MsgBoxStyle.Information)
            End If
        ElseIf sender Is c13Button Then
            NinthSelectorBox.SelectedIndex = 0
        ElseIf sender Is c16Button Then
            NinthSelectorBox.SelectedIndex = 1
        ElseIf sender Is c17Button Then
            NinthSelectorBox.SelectedIndex = 2
        ElseIf sender Is c18Button Then
            NinthSelectorBox.SelectedIndex = 3
        ElseIf sender Is btnC11 Then
            chkPara.Checked = Not chkPara.Checked
        ElseIf sender Is c12Button Then
            newsCheck.Checked = Not newsCheck.Checked
        ElseIf sender Is c19Button Then
            ' Removing the base line is skipped while FourthRadioButton is checked. Otherwise the
            ' two end dots are hidden, then the line itself goes, along with the shapes and chart
            ' controls whose keys are the line's name plus a suffix.
            If Not FourthRadioButton.Checked Then
                _startDot.Visible = False
                _endDot.Visible = False
                ' All these removals share one Try. The first exception, for example from a key
                ' that is not found, skips the rest of this block without any message.
                Try
                    ShapeHolder.Shapes.Remove(_baseLine)
                    Database.crl(StringTable.GetString(-339702580) & _baseLine.Name & StringTable.GetString(-339734307))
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
                ' This is a separate Try, so a failure in the shape removals above does not stop
                ' these removals. Control.ControlCollection.RemoveByKey does nothing when a key is
                ' absent.
                Try
                    chrtFin.Controls.RemoveByKey(_baseLine.Name & StringTable.GetString(-339702032))
                    chrtFin.Controls.RemoveByKey(_baseLine.Name & StringTable.GetString(-339702017))
                    chrtFin.Controls.RemoveByKey(_baseLine.Name & StringTable.GetString(-339702074))
                    chrtFin.Controls.RemoveByKey(_baseLine.Name & StringTable.GetString(-339702067))
                    chrtFin.Controls.RemoveByKey(_baseLine.Name & StringTable.GetString(-339702060))
                    chrtFin.Controls.RemoveByKey(_baseLine.Name & StringTable.GetString(-339702237))
                    chrtFin.Controls.RemoveByKey(_baseLine.Name & StringTable.GetString(-339702230))
                    chrtFin.Controls.RemoveByKey(_baseLine.Name & StringTable.GetString(-339702223))
                Catch ex As Exception
                End Try
            End If
        ElseIf sender Is btnC21 Then
            cmbDraw.SelectedIndex = 1
        ElseIf sender Is c23Button Then
            cmbDraw.SelectedIndex = 2
        ElseIf sender Is c24Button Then
            cmbDraw.SelectedIndex = 3
        ElseIf sender Is c25Button Then
            cmbDraw.SelectedIndex = 4
        ElseIf sender Is c26Button Then
            cmbDraw.SelectedIndex = 5
        ElseIf sender Is c27Button Then
            ' This flips between the two options, and ApplyColorScheme then sets the button's text
            ' and tooltip to match the option now checked.
            If adjustOption.Checked Then
                actualOption.Checked = True
            Else
                adjustOption.Checked = True
            End If
        ElseIf sender Is c28Button Then
            GetShowDetailsCheckBox.Checked = Not GetShowDetailsCheckBox.Checked
        End If
        ' The repaint runs after every branch, including the message-only ones, so it also resets
        ' the chart's mouse mode.
        ApplyColorScheme()
    End Sub

    ''' <summary>
    ''' These buttons set the chart's mouse mode directly and do not call ApplyColorScheme. Only the
    ''' active zoom button is shown in LightSalmon.
    ''' </summary>
    Private Sub HandleMouseUsageClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles c29Button.Click, optionButton.Click, CloseButton.Click, ConfirmButton.Click
        If sender Is c29Button Then
            chrtFin.MouseUsage = ChartDirector.WinChartMouseUsage.ZoomIn
            c29Button.BackColor = Color.LightSalmon
            optionButton.BackColor = Color.Honeydew
            ' Choosing a zoom mode sets cmbDraw back to index 0, which matches none of the draw
            ' buttons.
            cmbDraw.SelectedIndex = 0
        ElseIf sender Is optionButton Then
            chrtFin.MouseUsage = ChartDirector.WinChartMouseUsage.ZoomOut
            c29Button.BackColor = Color.Honeydew
            optionButton.BackColor = Color.LightSalmon
            cmbDraw.SelectedIndex = 0
        ElseIf sender Is CloseButton Then
            ' CloseButton only shows an information message, built from two string-table parts
            ' separated by two Database.Separator values. The mouse mode is not changed.
            MsgBox(StringTable.GetString(-339702732) & Database.Separator & Database.Separator & StringTable.GetString(-339702701), MsgBoxStyle.Information)
        ElseIf sender Is ConfirmButton Then
            ' ConfirmButton puts back the default mouse mode and clears both zoom highlights,
            ' which ApplyColorScheme also does.
            chrtFin.MouseUsage = ChartDirector.WinChartMouseUsage.Default
            c29Button.BackColor = Color.Honeydew
            optionButton.BackColor = Color.Honeydew
        End If
    End Sub

    ''' <summary>
    ''' Every option is set before the final Print call, which sends the output to a print preview
    ''' rather than straight to a printer.
    ''' </summary>
    Private Sub PrintReport(ByVal sender As Object, ByVal e As System.EventArgs) Handles printMenuItem.Click
        Dim printer As New DataGridPrinter(printGrid)
        With printer
            .SetTitleColor(Color.Red)
            .SetTitleFont(New Font(StringTable.GetString(-339721907), 12.0F, FontStyle.Bold, GraphicsUnit.Point))
            .UseProportionalColumns()
            .SetTitle(StringTable.GetString(-339702343))
            .SetSubtitle(StringTable.GetString(-339703732))
            .SetPageNumbers(True)
            .Print(PrintAction.PrintToPreview)
        End With
    End Sub

    ''' <summary>
    ''' This runs on Shown, not on Load. The PerformClick runs the normal-view layout while _isShown
    ''' is still False. That layout sets Panel2.Height, which the panel sizing below reads.
    ''' </summary>
    Private Sub HandleFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        normalMenuItem.PerformClick()
        _isShown = True
        ApplyColorScheme()
        ' panCCrit is sized from Panel2 after the normal layout has set Panel2's height.
        panCCrit.Height = Panel2.Height - 4
        fundPanel.Parent = Panel2
        ' The four side panels share one spot at Panel2's right edge, 1 px from the top and
        ' bottom. For example, with Panel2 at 800 px and fundPanel at 200 px, Header and
        ' Detail get Left 599 while Footer and Toolbar get Left 600.
        fundPanel.Left = Panel2.Width - fundPanel.Width - 1
        fundPanel.Top = 1
        fundPanel.Height = Panel2.Height - 2
        DetailPanel2.Parent = Panel2
        ' Each of the other three panels copies fundPanel's width, so all four stack at the same
        ' size over one another.
        DetailPanel2.Width = fundPanel.Width
        DetailPanel2.Left = Panel2.Width - fundPanel.Width - 1
        DetailPanel2.Top = 1
        DetailPanel2.Height = Panel2.Height - 2
        findPanel.Parent = Panel2
        findPanel.Width = fundPanel.Width
        findPanel.Left = Panel2.Width - findPanel.Width
        findPanel.Top = 1
        findPanel.Height = Panel2.Height - 2
        newsPanel.Parent = Panel2
        newsPanel.Width = fundPanel.Width
        newsPanel.Left = Panel2.Width - newsPanel.Width
        newsPanel.Top = 1
        newsPanel.Height = Panel2.Height - 2
        ' The column order is applied once the layout is finished. The column-sequence menu item
        ' applies it again after its dialog closes.
        ApplyColumnOrder()
    End Sub

    Private Sub HandleViewClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fontMenuItem.Click, fontDefaultMenuItem.Click, smallMenuItem.Click, normalMenuItem.Click, chartMenuItem.Click, gridMenuItem.Click, colSeqMenuItem.Click
        If sender Is fontMenuItem Then
            ' The dialog result is not checked. The font that is applied and saved is whatever
            ' fontDialog.Font holds when the dialog closes.
            fontDialog.ShowDialog()
            MainResultsGrid.DefaultCellStyle.Font = fontDialog.Font
            MainResultsGrid.ColumnHeadersDefaultCellStyle.Font = fontDialog.Font
            ' The name and size are saved under the same two keys used by the default and small
            ' items, so the last choice made wins. CStr turns a size of 8 into "8".
            Database.SaveSetting(StringTable.GetString(-339708425), fontDialog.Font.Name)
            Database.SaveSetting(StringTable.GetString(-339708479), CStr(fontDialog.Font.Size))
        ElseIf sender Is fontDefaultMenuItem Then
            Dim f As New Font(StringTable.GetString(-339737619), 8, FontStyle.Regular)
            MainResultsGrid.DefaultCellStyle.Font = f
            MainResultsGrid.ColumnHeadersDefaultCellStyle.Font = f
            Database.SaveSetting(StringTable.GetString(-339708425), f.Name)
            Database.SaveSetting(StringTable.GetString(-339708479), CStr(f.Size))
        ElseIf sender Is smallMenuItem Then
            Dim f As New Font(StringTable.GetString(-339735501), 7, FontStyle.Regular)
            MainResultsGrid.DefaultCellStyle.Font = f
            MainResultsGrid.ColumnHeadersDefaultCellStyle.Font = f
            Database.SaveSetting(StringTable.GetString(-339708425), f.Name)
            Database.SaveSetting(StringTable.GetString(-339708479), CStr(f.Size))

        ElseIf sender Is normalMenuItem Then
            ' A screen shorter than 700 px gets a 100 px grid, and any taller screen gets 192 px.
            If My.Computer.Screen.Bounds.Height < 700 Then
                MainResultsGrid.Height = 100
            Else
                MainResultsGrid.Height = 192
            End If

            panMain.Visible = True
            EighthCaptionLabel.Top = MainResultsGrid.Top + MainResultsGrid.Height
            panMain.Top = MainResultsGrid.Top + MainResultsGrid.Height + 4
            ' For example, a grid top of 30 and a height of 192 put panMain's Top at 226. On a 900
            ' px form that gives panMain a height of 679. A panMain width of 1000 then gives a
            ' chart area of 955 by 635 and a Panel2 height of 651.
            panMain.Height = Me.Height - (panMain.Top - 5)

            _chartWidth = panMain.Width - 45
            _chartHeight = panMain.Height - 44
            Panel2.Height = panMain.Height - 28

            ShapeHolder.Height = _chartHeight
            ShapeHolder.Width = _chartWidth
            dTextLabel.Left = chrtFin.Left + 8
            ' The label takes 76 % of the chart width (955 gives 726), and hScroll fills the
            ' rest of the panel less 8 px.
            dTextLabel.Width = CInt(_chartWidth * 0.76)
            hScroll.Left = dTextLabel.Right
            hScroll.Width = panMain.Width - (dTextLabel.Right + 8)
            wb1Control.Left = 0
            wb1Control.Top = 0
            wb1Control.Width = panMain.Width - 10
            wb1Control.WebBrowser1.Width = panMain.Width - 15
            wb1Control.Height = panMain.Height - 28
            wb1Control.WebBrowser1.Height = panMain.Height - 48

            MapFormBrowser.Width = panMain.Width
            MapFormBrowser.Height = panMain.Height - 28
            MapFormBrowser.WebBrowser1.Width = panMain.Width - 20
            MapFormBrowser.WebBrowser2.Width = panMain.Width - (MapFormBrowser.Left + 10)

            ' The chart is redrawn only when _isDrawing is set. Otherwise the daily data is loaded
            ' instead.
            If _isDrawing Then
                RenderChart(-1)
            Else
                getDailyData()
            End If

            ' Only the other two view items are unchecked here. This item's own check mark is left
            ' as it is.
            chartMenuItem.Checked = False
            gridMenuItem.Checked = False

            ' A missing current row or an index that cannot be scrolled to raises an exception,
            ' which is ignored so that the layout still completes.
            Try
                MainResultsGrid.FirstDisplayedScrollingRowIndex = MainResultsGrid.CurrentRow.Index
            Catch ex As Exception
            End Try

        ElseIf sender Is chartMenuItem Then
            ' The chart view shrinks the grid to 84 px and sizes panMain from the form height less
            ' 85 px, whatever panMain's Top is.
            MainResultsGrid.Height = 84

            EighthCaptionLabel.Top = MainResultsGrid.Top + MainResultsGrid.Height
            panMain.Top = MainResultsGrid.Top + MainResultsGrid.Height + 4
            panMain.Height = Me.Height - 85

            _chartWidth = panMain.Width - 45
            _chartHeight = panMain.Height - 44

            panMain.Visible = True
            Panel2.Height = panMain.Height - 28
            ShapeHolder.Height = _chartHeight
            ShapeHolder.Width = _chartWidth
            wb1Control.Left = 0
            wb1Control.Top = 0
            wb1Control.Width = panMain.Width
            wb1Control.WebBrowser1.Width = panMain.Width - 15
            wb1Control.Height = panMain.Height - 28
            wb1Control.WebBrowser1.Height = panMain.Height - 48

            MapFormBrowser.Width = panMain.Width
            MapFormBrowser.Height = panMain.Height - 28
            MapFormBrowser.WebBrowser1.Width = panMain.Width - 20
            MapFormBrowser.WebBrowser2.Width = panMain.Width - (MapFormBrowser.Left + 10)

            ' Unlike the normal view, the chart view always redraws the chart and never reloads
            ' data.
            RenderChart(-1)

            normalMenuItem.Checked = False
            gridMenuItem.Checked = False

            Try
                MainResultsGrid.FirstDisplayedScrollingRowIndex = MainResultsGrid.CurrentRow.Index
            Catch ex As Exception
            End Try
        ElseIf sender Is gridMenuItem Then
            ' The grid view hides the chart panel, stretches the grid to the form height less 28
            ' px, and places the caption 2 px below the grid.
            EighthCaptionLabel.Visible = True
            panMain.Visible = False
            MainResultsGrid.Height = Me.Height - 28
            EighthCaptionLabel.Top = MainResultsGrid.Height + 2
            chartMenuItem.Checked = False
            normalMenuItem.Checked = False

        ElseIf sender Is colSeqMenuItem Then
            ' The column dialog is modal, so the new column order is applied only after it closes.
            My.Forms.frmDisplayCol.ShowDialog()
            ApplyColumnOrder()
        End If
    End Sub

    ''' <summary>
    ''' The form is repainted every time it is activated. This also sets the chart's mouse mode back
    ''' to default each time.
    ''' </summary>
    Private Sub RefreshColors(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ApplyColorScheme()
    End Sub

    Private Sub ActivateMdiChild(ByVal sender As Object, ByVal e As System.EventArgs) Handles a1Button.Click
        ' Every MDI child of frmMDI whose Name matches the string is brought to front. When no
        ' child matches, the click does nothing.
        For Each child As Form In My.Forms.frmMDI.MdiChildren
            If child.Name = StringTable.GetString(-339708879) Then
                child.BringToFront()
            End If
        Next
    End Sub
End Class
