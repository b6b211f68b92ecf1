Imports System.IO

Public Class ChartEditorControl
    Dim layoutText As String
    ''' <summary>
    ''' Offsets in layoutText that bound the symbol slot; RenderChart puts the symbol between them.
    ''' </summary>
    Dim symbolStart, symbolEnd As Integer
    Dim renderCount As Long = 0
    ''' <summary>
    ''' Scratch value: it holds separator positions while loading and the render mode index while
    ''' rendering.
    ''' </summary>
    Dim cpl As Integer
    Dim wkbchrt As Object
    ''' <summary>
    ''' Base name for the rendered PNG files in the temp folder; the render number is added to it.
    ''' </summary>
    Private tempPrefix As String = My.Computer.FileSystem.SpecialDirectories.Temp & IO.Path.DirectorySeparatorChar & "zzchart"
    ''' <summary>
    ''' Holds the last symbol written into the layout, not a file path; RenderChart uses it to skip
    ''' rewriting the layout when the symbol has not changed.
    ''' </summary>
    Public CurrentPath As String = String.Empty
    Public CurrentDays As Integer

    Public Sub LoadSourceText()
        txtLay.Text = Database.ReadSetting("Document files", "*.aflProject|*.aflProject|All files|*.*") 'Layout esextensão
        If File.Exists(txtLay.Text) Then
            layoutText = IO.File.ReadAllText(txtLay.Text)
            ' With separators at 10, 20, 30 and 40, symbolEnd becomes 30 and symbolStart 22, cpl
            ' ends at 40, and the two characters at 42 and 43 are replaced by the chart height
            ' text, so at least four separators are needed.
            cpl = layoutText.IndexOf(Database.Separator)
            cpl = layoutText.IndexOf(Database.Separator, cpl + 1)
            symbolEnd = layoutText.IndexOf(Database.Separator, cpl + 1)
            symbolStart = cpl + 2
            cpl = layoutText.IndexOf(Database.Separator, symbolStart)
            cpl = layoutText.IndexOf(Database.Separator, cpl + 1)
            ' The edit lies after symbolEnd, so both offsets still mark the symbol slot in the
            ' changed text.
            layoutText = layoutText.Substring(0, cpl + 2) & "chart height=""1""" & layoutText.Substring(cpl + 4)
        End If
    End Sub

    Public Sub SaveSourceText()
        Database.SaveSetting("Document files", txtLay.Text)
    End Sub

    Public Sub RenderChart(ByVal symbol As String, ByVal dayOffset As Integer) 'Mostra o chart

        ' Disposing the image releases the lock on the previous PNG, so the deletions after
        ' loading can remove it.
        If picChart.Image IsNot Nothing Then picChart.Image.Dispose() : picChart.Image = Nothing
        If txtLay.Text = String.Empty Then Exit Sub
        If Not File.Exists(txtLay.Text) Then MsgBox("Layout projet file not found", MsgBoxStyle.Information, vbNullString) : Exit Sub

        If Database.crrConDialog(False, False) = 9 Then Exit Sub
        If CurrentPath <> symbol Then

            ' symbolStart and symbolEnd are set by LoadSourceText, which runs here when the file was not
            ' there at load; the symbol replaces the text between them.
            If layoutText Is Nothing Then LoadSourceText()
            ' layoutText stays unchanged in memory, so each new symbol fills the same slot, while
            ' the file on disk holds only the last written version.
            Dim n As String = layoutText.Substring(0, symbolStart) & symbol & layoutText.Substring(symbolEnd)

            System.IO.File.WriteAllText(txtLay.Text, n)
            Database.Timeout(txtLay.Text, 500, 100)
            Database.ChartEngine.openlayout(txtLay.Text)
            Database.ChartEngine.Refresh()

            CurrentPath = symbol
        End If
        CurrentDays = dayOffset

        wkbchrt = Database.ChartEngine.wrk
        cpl = 0
        ' If no option is checked, the mode stays 0.
        If opt1.Checked Then
            cpl = 0
        ElseIf opt2.Checked Then
            cpl = 1
        ElseIf opt3.Checked Then
            cpl = 2
        ElseIf opt4.Checked Then
            cpl = 3
        ElseIf opt5.Checked Then
            cpl = 4
        End If

        renderCount += 1

        wkbchrt.Worksheets(0).Chart.RenderMode = cpl

        ' dayOffset is added to today, so -30 starts the chart 30 days back.
        wkbchrt.Worksheets(0).Chart.SetPeriod(Format(Today.AddDays(dayOffset), "dd-MMM-yyyy"), Format(Today, "dd-MMM-yyyy"))
        wkbchrt.Worksheets(0).Chart.PictureAlt3D(tempPrefix & CStr(renderCount) & ".png", picChart.Width, picChart.Height)

        Database.Timeout(tempPrefix & CStr(renderCount) & ".png", 500, 100)

        Try
            picChart.Image = Image.FromFile(tempPrefix & CStr(renderCount) & ".png")
            ' Image.FromFile keeps the current file locked, so only the three earlier renders are
            ' removed; renderCount gives each render a new file name.
            File.Delete(tempPrefix & CStr(renderCount - 3) & ".png")
            File.Delete(tempPrefix & CStr(renderCount - 2) & ".png")
            File.Delete(tempPrefix & CStr(renderCount - 1) & ".png")
        Catch er As Exception
        End Try
    End Sub

    Private Sub btnReloadC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt5.CheckedChanged, opt4.CheckedChanged, opt3.CheckedChanged, opt2.CheckedChanged, opt1.CheckedChanged
        ' The symbol still matches CurrentPath, so only the mode and period are redrawn and the
        ' layout file is not rewritten.
        Call RenderChart(CurrentPath, CurrentDays)
    End Sub

    Private Sub btnLay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLay.Click
        dlgOpen.Filter = "ASLPQ files|*.aflProject|All files|*.*"
        dlgOpen.FileName = txtLay.Text
        Dim rs As DialogResult = dlgOpen.ShowDialog
        If rs = Windows.Forms.DialogResult.Cancel Then
            ' With the path cleared, RenderChart returns at once.
            txtLay.Text = String.Empty
            Exit Sub
        End If
        ' The path must be saved first because LoadSourceText reads it back from the settings into
        ' txtLay.
        txtLay.Text = dlgOpen.FileName
        SaveSourceText() : LoadSourceText() ' the chosen layout's own text and symbol offsets
    End Sub

    Private Sub btnAFL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAFL.Click
        My.Forms.frmScans.Show() : My.Forms.frmScans.BringToFront()
        ' Opens the scans form on the tab at index 3.
        My.Forms.frmScans.ScanTabControl.SelectedIndex = 3
    End Sub

End Class
