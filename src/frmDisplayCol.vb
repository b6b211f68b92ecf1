''' <summary>
''' Lets the user choose which of 39 inventory columns are shown, and in what order, through the
''' checked list Lst, and stores that choice as a setting. Load reads the saved string, which lists
''' column numbers in display order with a "-" prefix for hidden ones, and rebuilds the list from
''' it. If anything in that string fails, it falls back to all columns in natural order. Up, Down
''' and list clicks set HaveChange, Save writes the string back and clears HaveChange, and closing
''' offers to save while HaveChange is set.
''' </summary>
Public Class frmDisplayCol
    ''' <summary>
    ''' Caption table indexed by column number; only slots 0 to 38 are filled and used.
    ''' </summary>
    Dim Txt(40) As String
    ''' <summary>
    ''' Set by any edit to the list; checked on close and reset by a save.
    ''' </summary>
    Dim HaveChange As Boolean = False

    Private Sub frmDisplayCol_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Txt(0) = "#"
            Txt(1) = "Chasis"
            Txt(2) = "Identificador"
            Txt(3) = "Modelo"
            Txt(4) = "Version"
            Txt(5) = "Color"
            Txt(6) = "Color"
            Txt(7) = "Clave "
            Txt(8) = "Tipo"
            Txt(9) = "Segmento"
            Txt(10) = "Incentivo"
            Txt(11) = "Precio Compra"
            Txt(12) = "Condicion"
            Txt(13) = "Utilidad"
            Txt(14) = "Descuento"
            Txt(15) = "Estatus"
            Txt(16) = "Años"
            Txt(17) = "Edad"
            Txt(18) = "Meses Sin Movimiento"
            Txt(19) = "Meses Sin Mov. Ganancia"
            Txt(20) = "Precio Adquisicion"
            Txt(21) = "Precio Lista"
            Txt(22) = "Precio Venta"
            Txt(23) = "Minimo"
            Txt(24) = "Ganancia"
            Txt(25) = "Ganancia(Dias)"
            Txt(26) = "Dias"
            Txt(27) = "Fecha Recepcion"
            Txt(28) = "Fecha Disponibilidad"
            Txt(29) = "Fecha Entrega"
            Txt(30) = "Fecha Inventario"
            Txt(31) = "Fecha Compra"
            Txt(32) = "Zona"
            Txt(33) = "Sub Zona"
            Txt(34) = "Dealer"
            Txt(35) = "Alamacen"
            Txt(36) = "Ubicacion"
            Txt(37) = "Observaciones"
            Txt(38) = "Serie"
        Catch ex As Exception
        End Try
        Lst.Items.Clear()
        Try
            ' For example "3,-5,…" lists "3 - Modelo" checked, then "5 - Color" unchecked; list
            ' order follows the string, not the column numbers.
            Dim mArraySelect As String() = ReadSetting("ShowColumns", "RowsSeleted").Split(","c)
            Dim colNo As Integer
            ' Exactly 39 entries are read, so a shorter string, a non-numeric entry or a number
            ' above 40 throws and lands in the Catch below.
            For RowCount = 0 To 38
                colNo = Math.Abs(CInt(mArraySelect(RowCount)))
                ' The sign is tested on the text, so "-0" still marks column 0 hidden, though
                ' Math.Abs already turned it into 0.
                If mArraySelect(RowCount).Substring(0, 1) = "-" Then
                    Lst.Items.Add(CStr(colNo) & " - " & Txt(colNo), False)
                Else
                    Lst.Items.Add(CStr(colNo) & " - " & Txt(colNo), True)
                End If
            Next
        Catch ex As Exception
            Lst.Items.Clear()
            ' Builds "0".."38" so the same loop yields the default layout with every column
            ' checked.
            Dim mArraySelect As String() = Enumerable.Range(0, 39).Select(Function(i) CStr(i)).ToArray()
            Dim colNo As Integer
            For RowCount = 0 To 38
                colNo = Math.Abs(CInt(mArraySelect(RowCount)))
                If mArraySelect(RowCount).Substring(0, 1) = "-" Then
                    Lst.Items.Add(CStr(colNo) & " - " & Txt(colNo), False)
                Else
                    Lst.Items.Add(CStr(colNo) & " - " & Txt(colNo), True)
                End If
            Next
        End Try
    End Sub

    Private Sub frmDisplayCol_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If HaveChange Then
            ' Saving is done by raising the Save button's click, so it shows the same confirmation
            ' message.
            If MsgBox("¿Desea guardar los cambios?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then btnSave.PerformClick()
        End If
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnUp_Click(sender As Object, e As EventArgs) Handles btnUp.Click
        ' Positions 0 to 3 are fixed; this also returns when nothing is selected, as SelectedIndex
        ' is then -1.
        If Lst.SelectedIndex < 5 Then Exit Sub
        Dim idx As Integer = Lst.SelectedIndex
        Dim itemText As String = CStr(Lst.Items(idx - 1))
        Dim itemChecked As Boolean = Lst.GetItemChecked(idx - 1)
        ' Swaps the item above with the selected one by moving it below, so the selection ends one
        ' place higher with both check states kept.
        Lst.Items.RemoveAt(idx - 1)
        Lst.Items.Insert(idx, itemText)
        Lst.SetItemChecked(idx, itemChecked)
        Lst.SelectedIndex = idx - 1
        HaveChange = True
    End Sub

    Private Sub btnDown_Click(sender As Object, e As EventArgs) Handles btnDown.Click
        ' Stops at the last row, 38, and leaves the fixed rows 0 to 3 alone.
        If Lst.SelectedIndex < 4 Or Lst.SelectedIndex = 38 Then Exit Sub
        Dim idx As Integer = Lst.SelectedIndex
        Dim itemText As String = CStr(Lst.Items(idx))
        Lst.Items.RemoveAt(idx)
        Lst.Items.Insert(idx + 1, itemText)
        Lst.SelectedIndex = idx + 1
        Lst.SetItemChecked(idx + 1, True)
        HaveChange = True
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        'Necesario siempre permanezcan
        Lst.SetItemChecked(0, True)
        ' Rows 0 to 3 are forced visible whatever order or state the list holds.
        Lst.SetItemChecked(1, True)
        Lst.SetItemChecked(2, True)
        Lst.SetItemChecked(3, True)
        CommandText = String.Empty
        For RowIndex = 0 To 38
            If Lst.GetItemCheckState(RowIndex) = CheckState.Checked Then
                ' Each entry comes from the item text split around " - ", with "-" prepended when
                ' unchecked, giving the format Load parses.
                CommandText &= "," & getdBlock(CStr(Lst.Items(RowIndex)), 0, String.Empty, " - ", String.Empty, False, False, False)
            Else
                CommandText &= ",-" & getdBlock(CStr(Lst.Items(RowIndex)), 0, String.Empty, " - ", String.Empty, False, False, False)
            End If
        Next
        ' Drops the leading comma added before the first entry.
        CommandText = CommandText.Substring(1)
        SaveSetting("ShowColumns", CommandText)
        HaveChange = False
        MsgBox("Cambios establecidos", MsgBoxStyle.Information)
    End Sub

    Private Sub btnDefault_Click(sender As Object, e As EventArgs) Handles btnDefault.Click
        Lst.Items.Clear()
        For RowIndex = 0 To 38
            Lst.Items.Add(CStr(RowIndex) & " - " & Txt(RowIndex), True)
        Next
        ' Saves at once, so the reset layout is stored without asking.
        btnSave.PerformClick()
    End Sub

    ''' <summary>
    ''' Any click counts as a change, even one that alters nothing.
    ''' </summary>
    Private Sub Lst_Click(sender As Object, e As EventArgs) Handles Lst.Click
        HaveChange = True
    End Sub
End Class
