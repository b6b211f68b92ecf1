''' <summary>
''' Loads the Trade or Combined table into the grid DGA, puts sums of volume, trades and turnover in
''' the caption, and colours the "Change(%)" column by sign. Form load and procIntraC both run
''' comFillData, which picks the table from the MDI form's data-source list.
''' </summary>
Public Class frmCombined

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub DGA_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGA.CellFormatting
        If DGA.Columns(e.ColumnIndex).Name = "Change(%)" Then
            ' Negative changes get a red tint, positive ones green and zero blue, each with a
            ' paler shade when selected.
            If DGA.Item("Change(%)", e.RowIndex).Value < 0 Then
                e.CellStyle.BackColor = Color.FromArgb(255, 192, 192) : e.CellStyle.SelectionBackColor = Color.FromArgb(255, 230, 230)
            ElseIf DGA.Item("Change(%)", e.RowIndex).Value > 0 Then
                e.CellStyle.BackColor = Color.FromArgb(192, 255, 192) : e.CellStyle.SelectionBackColor = Color.FromArgb(230, 255, 230)
            ElseIf DGA.Item("Change(%)", e.RowIndex).Value = 0 Then
                e.CellStyle.BackColor = Color.FromArgb(192, 192, 255) : e.CellStyle.SelectionBackColor = Color.FromArgb(230, 230, 255)
            End If
            e.CellStyle.ForeColor = Color.Blue : e.CellStyle.SelectionForeColor = Color.Blue
        End If
    End Sub

    Private Sub frmCombined_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        comFillData()
    End Sub
    Public Sub procIntraC()
        comFillData()
    End Sub
    Public Sub comFillData()
        Me.Cursor = Cursors.WaitCursor
        ' Index 0 (Offline) in the data-source list reads from Trade; any other choice reads from Combined.
        If frmMDI.mnDataSrc.SelectedIndex = 0 Then Database.CommandText = "Select Distinct * From Trade" Else Database.CommandText = "Select Distinct * From Combined"
        ' Each call builds a new adapter and DataTable, so the grid is rebound to fresh rows and
        ' nothing is appended.
        Dim adpINTC As New OleDb.OleDbDataAdapter(Database.CommandText, Database.Connection)
        Dim dtI As New DataTable
        dtI.Clear()
        adpINTC.Fill(dtI)
        DGA.DataSource = dtI
        ' The Ask sum is divided by 10,000,000 and shown to two decimals, so a sum of 25,000,000
        ' shows as 2.50.
        lblCap.Text = "Volume:  " & dtI.Compute("Sum(ASVol)", String.Empty) & " Total Trades:  " & dtI.Compute("Sum(Trades)", String.Empty) & "        Turover(mn.):  " _
        & Format(Val(dtI.Compute("Sum(Ask)", String.Empty)) / 10000000, "N2") & "        "
        Me.Cursor = Cursors.Default

    End Sub
End Class
