Imports System.IO

Public Class ChartEditorControl
    Dim layb As String
    Dim cps, cpe As Integer
    Dim rndc As Long = 0
    Dim cpl As Integer
    Dim wkbchrt As Object
    Private tempc As String = My.Computer.FileSystem.SpecialDirectories.Temp & IO.Path.DirectorySeparatorChar & "zzchart"
    Public CurrentPath As String = String.Empty
    Public CurrentDays As Integer

    Public Sub LoadSourceText()
        txtLay.Text = Database.ReadSetting("Document files", "*.aflProject|*.aflProject|All files|*.*") 'Layout esextensão
        If File.Exists(txtLay.Text) Then
            layb = IO.File.ReadAllText(txtLay.Text)
            cpl = layb.IndexOf(Database.Separator)
            cpl = layb.IndexOf(Database.Separator, cpl + 1)
            cpe = layb.IndexOf(Database.Separator, cpl + 1)
            cps = cpl + 2
            cpl = layb.IndexOf(Database.Separator, cps)
            cpl = layb.IndexOf(Database.Separator, cpl + 1)
            ' Overwrites the two characters at cpl + 2 and cpl + 3 with the chart height
            ' attribute; the earlier separator searches fix that position.
            layb = layb.Substring(0, cpl + 2) & "chart height=""1""" & layb.Substring(cpl + 4)
        End If
    End Sub

    Public Sub SaveSourceText()
        Database.SaveSetting("Document files", txtLay.Text)
    End Sub

    Public Sub RenderChart(ByVal syms As String, ByVal per As Integer) 'Mostra o chart

        If picChart.Image IsNot Nothing Then picChart.Image.Dispose() : picChart.Image = Nothing
        If txtLay.Text = String.Empty Then Exit Sub
        If Not File.Exists(txtLay.Text) Then MsgBox("Layout projet file not found", MsgBoxStyle.Information, vbNullString) : Exit Sub

        If Database.crrConDialog(False, False) = 9 Then Exit Sub
        If CurrentPath <> syms Then

            ' cps and cpe are set by LoadSourceText, so it must run before the first render; the
            ' symbol replaces the text between them.
            Dim n As String = layb.Substring(0, cps) & syms & layb.Substring(cpe)

            System.IO.File.WriteAllText(txtLay.Text, n)
            Database.Timeout(txtLay.Text, 500, 100)
            Database.ChartEngine.openlayout(txtLay.Text)
            Database.ChartEngine.Refresh()

            CurrentPath = syms
        End If
        CurrentDays = per

        wkbchrt = Database.ChartEngine.wrk
        cpl = 0
        ' The mode follows button order, not label order: 1D=0, 1W=1, 6M=2, 1M=3, 2Y=4.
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

        rndc += 1

        wkbchrt.Worksheets(0).Chart.RenderMode = cpl

        ' per is added to today, so -30 starts the chart 30 days back.
        wkbchrt.Worksheets(0).Chart.SetPeriod(Format(Today.AddDays(per), "dd-MMM-yyyy"), Format(Today, "dd-MMM-yyyy"))
        wkbchrt.Worksheets(0).Chart.PictureAlt3D(tempc & CStr(rndc) & ".png", picChart.Width, picChart.Height)

        Database.Timeout(tempc & CStr(rndc) & ".png", 500, 100)

        Try
            picChart.Image = Image.FromFile(tempc & CStr(rndc) & ".png")
            ' Image.FromFile keeps the current file locked, so only the three earlier renders are
            ' removed; rndc gives each render a new file name.
            File.Delete(tempc & CStr(rndc - 3) & ".png")
            File.Delete(tempc & CStr(rndc - 2) & ".png")
            File.Delete(tempc & CStr(rndc - 1) & ".png")
        Catch er As Exception
        End Try
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the button being cleared as well as the one being set, so one
    ''' switch renders twice.
    ''' </summary>
    Private Sub btnReloadC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt5.CheckedChanged, opt4.CheckedChanged, opt3.CheckedChanged, opt2.CheckedChanged, opt1.CheckedChanged
        Call RenderChart(CurrentPath, CurrentDays)
    End Sub

    Private Sub btnLay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLay.Click
        dlgOpen.Filter = "ASLPQ files|*.aflPr*project|All files|*.*"
        dlgOpen.FileName = txtLay.Text
        Dim rs As DialogResult = dlgOpen.ShowDialog
        If rs = Windows.Forms.DialogResult.Cancel Then
            ' A cleared path makes RenderChart exit without rendering.
            txtLay.Text = String.Empty
            Exit Sub
        End If
        txtLay.Text = dlgOpen.FileName
    End Sub

    Private Sub btnAFL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAFL.Click
        My.Forms.frmScans.Show() : My.Forms.frmScans.BringToFront()
        My.Forms.frmScans.ScanTabControl.SelectedIndex = 3
    End Sub

End Class
