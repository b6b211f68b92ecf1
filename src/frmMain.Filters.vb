' Builds row-filter text for the results data from the form's filter controls, and prepares the
' grid's column definitions. Typing in FourthInputBox filters the default view of _dataTable at
' once and moves MainResultsGrid back to its first row. MakeFilter reads many selectors and boxes
' into twelve fragment slots and joins them into _filterFrom and _filterSecondary, leaving those
' fields set without applying them. BuildColumns creates 39 text columns keyed "0" to "38" in
' _columnsByIndex. Several of their bound field keys are the same StringTable keys that MakeFilter
' uses for its fragments, and every filter and column text here comes from StringTable.Decode.
Imports dproc


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs on every edit of FourthInputBox unless _suppressEvents is set. It filters _dataTable's
    ''' default view on the typed text, then puts MainResultsGrid's current cell and selection on
    ''' row 0.
    ''' </summary>
    Private Sub FilterTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FourthInputBox.TextChanged

        ' Returns before _isGridReady is touched, so a suppressed change leaves the flag as it was.
        If _suppressEvents Then Return

        ' Kept False for the whole filter-and-select sequence and set back only at the end, so
        ' anything reading _isGridReady during the RowFilter change or SelectRow(0) sees the grid
        ' as not ready. If a call inside the Catch block throws, the flag stays False.
        _isGridReady = False

        Try

            ' An empty box clears the filter so every row shows again, instead of building an
            ' expression around nothing.
            If FourthInputBox.Text = String.Empty Then
                _dataTable.DefaultView.RowFilter = String.Empty
            Else
                ' The typed text goes verbatim between two decoded fragments. If the result is not
                ' a valid filter expression, the DataView throws on assignment, control moves to
                ' the Catch block, and the filter is cleared.
                _dataTable.DefaultView.RowFilter = StringTable.Decode(-339707783) + FourthInputBox.Text + StringTable.Decode(-339707825)
            End If

            ' Indexing MainResultsGrid(0, 0) throws when the filter leaves no rows, which also
            ' lands in the Catch block. The filter is then dropped, so a search that matches
            ' nothing shows the full table rather than an empty grid.
            MainResultsGrid.CurrentCell = MainResultsGrid(0, 0)
            SelectRow(0)
        Catch ex As Exception


            ' This is the recovery path for any failure above: the filter is removed entirely
            ' rather than left half-applied.
            _dataTable.DefaultView.RowFilter = String.Empty

            ' The row count is checked here because the unfiltered table can itself be empty;
            ' SelectRow(0) below is called either way.
            If MainResultsGrid.RowCount > 0 Then MainResultsGrid.CurrentCell = MainResultsGrid(0, 0)

            SelectRow(0)
        End Try
        _isGridReady = True
    End Sub


#Region "FILTERS"


    ''' <summary>
    ''' Fills twelve slots of Oper with one criterion fragment each, then joins slots 0 to 9 into
    ''' _filterFrom and slots 10 and 11 into _filterSecondary. Both fields are reset first, so each
    ''' call reflects only the controls' current state.
    ''' </summary>
    Public Sub MakeFilter()
        _filterFrom = String.Empty
        _filterSecondary = String.Empty

        Dim [OPERATOR] As String
        Dim OperValue2 As String
        ' Dim Oper(11) gives twelve elements, indexes 0 to 11; an empty string marks a slot with
        ' no criterion and is skipped when joining.
        Dim Oper(11) As String

        ' These loops use Database.RowIndex as their counter, so calling MakeFilter overwrites
        ' that value as a side effect.
        For Database.RowIndex = 0 To 11
            Oper(Database.RowIndex) = String.Empty
        Next


        Dim temp As String = FourthSelectorBox.Text

        ' Text equal to the value decoded from -339716588 leaves the slot empty, here and in every
        ' later check that compares with it. For slot 0, a second decoded value gives a fixed
        ' fragment, and any other text is wrapped between a prefix and the suffix decoded from
        ' -339734307.
        If temp = StringTable.Decode(-339716588) Then
        ElseIf temp = StringTable.Decode(-339716130) Then
            Oper(0) = StringTable.Decode(-339707818)
        Else
            Oper(0) = StringTable.Decode(-339707483) + FourthSelectorBox.Text + StringTable.Decode(-339734307)
        End If


        ' Slot 1 has two outcomes: one fixed fragment when SecondSelectorBox shows the value
        ' decoded from -339716541, and another for any other text that is not skipped. The box's
        ' own text never enters the filter.
        If SecondSelectorBox.Text <> StringTable.Decode(-339716588) Then

            If SecondSelectorBox.Text = StringTable.Decode(-339716541) Then
                Oper(1) = StringTable.Decode(-339707465)
            Else
                Oper(1) = StringTable.Decode(-339707520)
            End If
        End If

        ' Slots 2 and 3 put the selector text verbatim between a prefix and the same suffix that
        ' slot 0 uses.
        If GetFilterComboBox.Text <> StringTable.Decode(-339716588) Then
            Oper(2) = StringTable.Decode(-339707503) + GetFilterComboBox.Text + StringTable.Decode(-339734307)
        End If

        If FirstSelectorBox.Text <> StringTable.Decode(-339716588) Then
            Oper(3) = StringTable.Decode(-339707424) + FirstSelectorBox.Text + StringTable.Decode(-339734307)
        End If

        ' Choose is 1-based, so SelectedIndex 0, 1 and 2 become Num 1, 2 and 3 and pick the first,
        ' second or third value. With nothing selected (-1), Num is 0, and Choose returns Nothing
        ' for an index outside its list.
        Dim Num As Double = YearBox.SelectedIndex + 1


        ' The three candidates decode the same keys as the DataPropertyName of the Tsum, Charge1
        ' and TypeTable columns in BuildColumns, so [OPERATOR] names one of those bound fields.
        [OPERATOR] = CStr(Choose(Num, StringTable.Decode(-339734704), StringTable.Decode(-339710693), StringTable.Decode(-339710649)))


        ' comboBoxNumb index 1, 2 or 3 picks the ending for slot 4. Index 0, no selection, or any
        ' other index leaves slot 4 empty, and the [OPERATOR] value is then unused.
        Select Case comboBoxNumb.SelectedIndex
            Case 1
                Oper(4) = StringTable.Decode(-339707407) + [OPERATOR] + StringTable.Decode(-339707454)
                Exit Select
            Case 2
                Oper(4) = StringTable.Decode(-339707407) + [OPERATOR] + StringTable.Decode(-339707448)
                Exit Select
            Case 3
                Oper(4) = StringTable.Decode(-339707407) + [OPERATOR] + StringTable.Decode(-339707616)
                Exit Select
        End Select


        ' Slot 5 is set on every call, so _filterFrom is never empty after the join. Val reads the
        ' leading number and gives 0 for empty or non-numeric text, and Str adds a leading space
        ' for non-negative values: txtPrice1 "250" with an empty txtPrice2 gives " 250" and " 0".
        Oper(5) = StringTable.Decode(-339707602) + Str(Val(txtPrice1.Text)) + StringTable.Decode(-339707585) + Str(Val(txtPrice2.Text))

        ' A criterion needs both text other than the skip value and a selected cmbVCap entry; if
        ' either is missing, slots 6 and 10 stay empty.
        If Not (ThirteenthSelectorBox.Text = StringTable.Decode(-339716588)) And cmbVCap.SelectedIndex >= 0 Then
            If (FourteenthSelectorBox.SelectedIndex = 0) Then
                ' FourteenthSelectorBox picks the prefix, ThirteenthSelectorBox's text sits
                ' verbatim between prefix and number, and the number is cmbVCap's text through
                ' Val, so "15 units" becomes 15.
                Oper(6) = StringTable.Decode(-339707629) + ThirteenthSelectorBox.Text + CStr(Val(cmbVCap.Text))
            ElseIf (FourteenthSelectorBox.SelectedIndex = 1) Then
                Oper(6) = StringTable.Decode(-339707549) + ThirteenthSelectorBox.Text + CStr(Val(cmbVCap.Text))

            ElseIf (FourteenthSelectorBox.SelectedIndex = 2) Then
                Oper(6) = StringTable.Decode(-339707540) + ThirteenthSelectorBox.Text + CStr(Val(cmbVCap.Text))

            ElseIf (FourteenthSelectorBox.SelectedIndex = 3) Then
                ' Index 3 writes slot 10 instead of slot 6, so this criterion ends up in
                ' _filterSecondary rather than _filterFrom. Its prefix decodes the same key as
                ' Column34's DataPropertyName.
                Oper(10) = StringTable.Decode(-339708992) + ThirteenthSelectorBox.Text + CStr(Val(cmbVCap.Text))

            End If
        End If

        ' This works the same way as the block above: a criterion needs TenthSelectorBox text
        ' other than the skip value and a selected TwelfthSelectorBox entry. EleventhSelectorBox
        ' indexes 0 to 5 each pick a prefix for slot 7, and any other index leaves it empty.
        If Not (TenthSelectorBox.Text = StringTable.Decode(-339716588)) And TwelfthSelectorBox.SelectedIndex >= 0 Then
            If EleventhSelectorBox.SelectedIndex = 0 Then
                ' Only index 0 removes the substring decoded from -339736643 from
                ' TwelfthSelectorBox's text before Val. The other indexes pass the raw text, which
                ' Val reads only up to the first character that cannot be part of a number.
                Oper(7) = StringTable.Decode(-339707523) + TenthSelectorBox.Text + CStr(Val(TwelfthSelectorBox.Text.Replace(StringTable.Decode(-339736643), String.Empty)))
            ElseIf EleventhSelectorBox.SelectedIndex = 1 Then
                Oper(7) = StringTable.Decode(-339707570) + TenthSelectorBox.Text + CStr(Val(TwelfthSelectorBox.Text))

            ElseIf EleventhSelectorBox.SelectedIndex = 2 Then
                Oper(7) = StringTable.Decode(-339707556) + TenthSelectorBox.Text + CStr(Val(TwelfthSelectorBox.Text))

            ElseIf EleventhSelectorBox.SelectedIndex = 3 Then
                Oper(7) = StringTable.Decode(-339706194) + TenthSelectorBox.Text + CStr(Val(TwelfthSelectorBox.Text))

            ElseIf EleventhSelectorBox.SelectedIndex = 4 Then
                Oper(7) = StringTable.Decode(-339706184) + TenthSelectorBox.Text + CStr(Val(TwelfthSelectorBox.Text))

            ElseIf EleventhSelectorBox.SelectedIndex = 5 Then
                Oper(7) = StringTable.Decode(-339706225) + TenthSelectorBox.Text + CStr(Val(TwelfthSelectorBox.Text))

            End If
        End If


        If MaxLotBox.Text <> StringTable.Decode(-339716588) Then
            ' Slot 8 has no operator text: the number from MaxLotBox follows the prefix directly,
            ' and non-numeric text becomes 0.
            Oper(8) = StringTable.Decode(-339706209) + CStr(Val(MaxLotBox.Text))
        End If

        If cmbFav.Text <> StringTable.Decode(-339716588) Then

            ' Throws if cmbFav shows text that is not a key in _lookupMap. MakeFilter has no
            ' handler, so the exception reaches its caller.
            OperValue2 = _lookupMap(cmbFav.Text)
            ' The fragment holds the value mapped from cmbFav's text, not the displayed text
            ' itself, placed between two decoded fragments.
            Oper(9) = StringTable.Decode(-339706133) + OperValue2 + StringTable.Decode(-339726005)
        End If

        ' Slot 11 feeds _filterSecondary. Its three prefixes decode the same keys as the
        ' DataPropertyName of the Numer, Rekv and OutCash columns. Indexes 0 and 1 also append a
        ' closing fragment, index 2 appends none, and any other QuarterBox index leaves the slot
        ' empty.
        If Not (cmbComp4.Text = StringTable.Decode(-339716588)) And cmbVPE.SelectedIndex >= 0 Then

            If QuarterBox.SelectedIndex = 0 Then
                Oper(11) = StringTable.Decode(-339710848) + cmbComp4.Text + CStr(Val(cmbVPE.Text)) + StringTable.Decode(-339706119)
            ElseIf QuarterBox.SelectedIndex = 1 Then
                Oper(11) = StringTable.Decode(-339710721) + cmbComp4.Text + CStr(Val(cmbVPE.Text)) + StringTable.Decode(-339706161)
            ElseIf QuarterBox.SelectedIndex = 2 Then
                Oper(11) = StringTable.Decode(-339710589) + cmbComp4.Text + CStr(Val(cmbVPE.Text))

            End If
        End If

        ' Each non-empty slot is appended in slot order with the separator decoded from -339706147
        ' in front of it, so the built string begins with one leading separator.
        For Database.RowIndex = 0 To 9
            If (Oper(Database.RowIndex) <> String.Empty) Then
                _filterFrom += StringTable.Decode(-339706147) + Oper(Database.RowIndex)
            End If
        Next
        ' Substring(5) drops the first five characters, which removes exactly the leading
        ' separator when that separator is five characters long. The prefix decoded from
        ' -339706327 then takes its place. A result of five characters or fewer is left as built.
        If _filterFrom.Length > 5 Then
            _filterFrom = _filterFrom.Substring(5)
            _filterFrom = StringTable.Decode(-339706327) + _filterFrom
        End If

        ' Slots 10 and 11 are joined the same way. When neither is set, _filterSecondary stays
        ' empty, the length check below skips it, and an empty field therefore means no secondary
        ' criteria.
        For Database.RowIndex = 10 To 11
            If Oper(Database.RowIndex) <> String.Empty Then
                _filterSecondary += StringTable.Decode(-339706147) + Oper(Database.RowIndex)
            End If
        Next
        If _filterSecondary.Length > 5 Then
            _filterSecondary = _filterSecondary.Substring(5)
            _filterSecondary = StringTable.Decode(-339706327) + _filterSecondary
        End If


    End Sub
#End Region

#Region "Настройки стиля DataGrid"


    ''' <summary>
    ''' Creates 39 column definitions with a width of 100 and registers them in _columnsByIndex. No
    ''' column is added to a grid here.
    ''' </summary>
    Private Sub BuildColumns()
        ' The map is cleared first so a repeat call starts empty, instead of adding keys "0" to
        ' "38" a second time.
        _columnsByIndex.Clear()
        ' All 39 are text-box columns. Each is configured below and registered only at the end, so
        ' the map never holds a half-set column.
        Dim [Date] As New DataGridViewTextBoxColumn()
        Dim ExecIn As New DataGridViewTextBoxColumn()
        Dim StartTime As New DataGridViewTextBoxColumn()
        Dim NameExec As New DataGridViewTextBoxColumn()
        Dim Point As New DataGridViewTextBoxColumn()
        Dim ExecTime As New DataGridViewTextBoxColumn()
        Dim ExecSum As New DataGridViewTextBoxColumn()
        Dim Currency As New DataGridViewTextBoxColumn()
        Dim CourseSum As New DataGridViewTextBoxColumn()
        Dim CurrE As New DataGridViewTextBoxColumn()
        Dim Zo As New DataGridViewTextBoxColumn()
        Dim Tzo As New DataGridViewTextBoxColumn()
        Dim NumOnTypeTable As New DataGridViewTextBoxColumn()
        Dim NameTo As New DataGridViewTextBoxColumn()
        Dim TelTo As New DataGridViewTextBoxColumn()
        Dim Numer As New DataGridViewTextBoxColumn()
        Dim Rekv As New DataGridViewTextBoxColumn()
        Dim NumberOfClaim As New DataGridViewTextBoxColumn()
        Dim MessToPan As New DataGridViewTextBoxColumn()
        Dim NumOn As New DataGridViewTextBoxColumn()
        Dim OutCash As New DataGridViewTextBoxColumn()
        Dim OutCoin As New DataGridViewTextBoxColumn()
        Dim Tsum As New DataGridViewTextBoxColumn()
        Dim Charge1 As New DataGridViewTextBoxColumn()
        Dim TypeTable As New DataGridViewTextBoxColumn()
        Dim ExSum As New DataGridViewTextBoxColumn()
        Dim NameNklient As New DataGridViewTextBoxColumn()
        Dim TelNklient As New DataGridViewTextBoxColumn()
        Dim CASHnumer As New DataGridViewTextBoxColumn()
        Dim NumerDB As New DataGridViewTextBoxColumn()
        Dim NumerKR As New DataGridViewTextBoxColumn()
        Dim Comis As New DataGridViewTextBoxColumn()
        Dim CourseComis As New DataGridViewTextBoxColumn()
        Dim Column33 As New DataGridViewTextBoxColumn()
        Dim Column34 As New DataGridViewTextBoxColumn()
        Dim Column35 As New DataGridViewTextBoxColumn()
        Dim Column36 As New DataGridViewTextBoxColumn()
        Dim Column37 As New DataGridViewTextBoxColumn()
        Dim Column38 As New DataGridViewTextBoxColumn()

        ' 
        ' Date
        ' 
        [Date].DataPropertyName = StringTable.Decode(-339737096)
        ' Only Date, ExecIn, StartTime and NameExec set Visible explicitly; the other columns keep
        ' the column default.
        [Date].HeaderText = StringTable.Decode(-339731526)
        [Date].Name = StringTable.Decode(-339706309)
        [Date].Visible = True
        [Date].Width = 100
        ' 
        ' ExecIn
        ' 
        ExecIn.DataPropertyName = StringTable.Decode(-339737302)
        ' Most columns get right alignment and the format decoded from -339737272. ExecSum, NameTo
        ' and NumberOfClaim use -339731638, Tsum uses -339737721, and Column35 uses -339731480.
        ExecIn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ExecIn.DefaultCellStyle.Format = StringTable.Decode(-339737272)
        ExecIn.HeaderText = StringTable.Decode(-339737302)
        ExecIn.Name = StringTable.Decode(-339706361)
        ExecIn.Width = 100
        ExecIn.Visible = True
        ' 
        ' StartTime
        ' 
        StartTime.DataPropertyName = StringTable.Decode(-339731579)
        StartTime.HeaderText = StringTable.Decode(-339731331)
        StartTime.Name = StringTable.Decode(-339706349)
        StartTime.Width = 100
        StartTime.Visible = True
        ' 
        ' NameExec
        ' 
        NameExec.DataPropertyName = StringTable.Decode(-339710254)
        NameExec.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        NameExec.DefaultCellStyle.Format = StringTable.Decode(-339737272)
        NameExec.HeaderText = StringTable.Decode(-339710243)
        NameExec.Name = StringTable.Decode(-339706338)
        NameExec.Width = 100
        NameExec.Visible = True
        ' 
        ' Point
        ' 
        Point.DataPropertyName = StringTable.Decode(-339710446)
        Point.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Point.DefaultCellStyle.Format = StringTable.Decode(-339737272)
        Point.HeaderText = StringTable.Decode(-339736249)
        Point.Name = StringTable.Decode(-339706260)
        Point.Width = 100
        ' 
        ' ExecTime
        ' 
        ExecTime.DataPropertyName = StringTable.Decode(-339710434)
        ' Where HeaderText decodes the same key as DataPropertyName, as here, the header shows the
        ' bound field's name itself.
        ExecTime.HeaderText = StringTable.Decode(-339710434)
        ExecTime.Name = StringTable.Decode(-339706241)
        ExecTime.Width = 100
        ' 
        ' ExecSum
        ' 
        ExecSum.DataPropertyName = StringTable.Decode(-339737289)
        ExecSum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ExecSum.DefaultCellStyle.Format = StringTable.Decode(-339731638)
        ExecSum.HeaderText = StringTable.Decode(-339737289)
        ExecSum.Name = StringTable.Decode(-339706295)
        ExecSum.Width = 100
        ' 
        ' Currency
        ' 
        Currency.DataPropertyName = StringTable.Decode(-339710383)
        Currency.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Currency.DefaultCellStyle.Format = StringTable.Decode(-339737272)
        Currency.HeaderText = StringTable.Decode(-339710047)
        Currency.Name = StringTable.Decode(-339706283)
        Currency.Width = 100
        ' 
        ' CourseSum
        ' 
        CourseSum.DataPropertyName = StringTable.Decode(-339712520)
        CourseSum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' CourseSum and TelTo set an alignment but no format string, so their values show with
        ' default formatting.
        CourseSum.HeaderText = StringTable.Decode(-339712520)
        CourseSum.Name = StringTable.Decode(-339705948)
        CourseSum.Width = 100
        ' 
        ' CurrE
        ' 
        CurrE.DataPropertyName = StringTable.Decode(-339709998)
        CurrE.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        CurrE.DefaultCellStyle.Format = StringTable.Decode(-339737272)
        CurrE.HeaderText = StringTable.Decode(-339709998)
        CurrE.Name = StringTable.Decode(-339705932)
        CurrE.Width = 100
        ' 
        ' Zo
        ' 
        Zo.DataPropertyName = StringTable.Decode(-339710203)
        Zo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Zo.DefaultCellStyle.Format = StringTable.Decode(-339737272)
        ' Zo reuses NameExec's header key, and Tzo below reuses Point's, so two pairs of columns
        ' carry identical headers.
        Zo.HeaderText = StringTable.Decode(-339710243)
        Zo.Name = StringTable.Decode(-339705984)
        Zo.Width = 100
        ' 
        ' Tzo
        ' 
        Tzo.DataPropertyName = StringTable.Decode(-339710105)
        Tzo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Tzo.DefaultCellStyle.Format = StringTable.Decode(-339737272)
        Tzo.HeaderText = StringTable.Decode(-339736249)
        Tzo.Name = StringTable.Decode(-339705962)
        Tzo.Width = 100
        ' 
        ' NumOnTypeTable
        ' 
        NumOnTypeTable.DataPropertyName = StringTable.Decode(-339710141)
        NumOnTypeTable.HeaderText = StringTable.Decode(-339710141)
        NumOnTypeTable.Name = StringTable.Decode(-339705883)
        NumOnTypeTable.Width = 100
        ' 
        ' NameTo
        ' 
        NameTo.DataPropertyName = StringTable.Decode(-339712549)
        NameTo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        NameTo.DefaultCellStyle.Format = StringTable.Decode(-339731638)
        NameTo.HeaderText = StringTable.Decode(-339712549)
        NameTo.Name = StringTable.Decode(-339705865)
        NameTo.Width = 100
        ' 
        ' TelTo
        ' 
        TelTo.DataPropertyName = StringTable.Decode(-339712718)
        TelTo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        TelTo.HeaderText = StringTable.Decode(-339712718)
        TelTo.Name = StringTable.Decode(-339705917)
        TelTo.Width = 100
        ' 
        ' Numer
        ' 
        Numer.DataPropertyName = StringTable.Decode(-339710848)
        ' Numer, Rekv and OutCash bind to fields whose keys MakeFilter also uses as the three slot
        ' 11 prefixes.
        Numer.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Numer.DefaultCellStyle.Format = StringTable.Decode(-339737272)
        Numer.HeaderText = StringTable.Decode(-339710834)
        Numer.Name = StringTable.Decode(-339705901)
        Numer.Width = 100
        ' 
        ' Rekv
        ' 
        Rekv.DataPropertyName = StringTable.Decode(-339710721)
        Rekv.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Rekv.DefaultCellStyle.Format = StringTable.Decode(-339737272)
        Rekv.HeaderText = StringTable.Decode(-339710779)
        Rekv.Name = StringTable.Decode(-339705890)
        Rekv.Width = 100
        ' 
        ' NumberOfClaim
        ' 
        NumberOfClaim.DataPropertyName = StringTable.Decode(-339710924)
        NumberOfClaim.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        NumberOfClaim.DefaultCellStyle.Format = StringTable.Decode(-339731638)
        NumberOfClaim.HeaderText = StringTable.Decode(-339731175)
        NumberOfClaim.Name = StringTable.Decode(-339706065)
        NumberOfClaim.Width = 100
        ' 
        ' MessToPan
        ' 
        MessToPan.DataPropertyName = StringTable.Decode(-339710969)
        MessToPan.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        MessToPan.DefaultCellStyle.Format = StringTable.Decode(-339737272)
        MessToPan.HeaderText = StringTable.Decode(-339710958)
        MessToPan.Name = StringTable.Decode(-339706055)
        MessToPan.Width = 100
        ' 
        ' NumOn
        ' 
        NumOn.DataPropertyName = StringTable.Decode(-339710911)
        NumOn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        NumOn.DefaultCellStyle.Format = StringTable.Decode(-339737272)
        NumOn.HeaderText = StringTable.Decode(-339710900)
        NumOn.Name = StringTable.Decode(-339706101)
        NumOn.Width = 100
        ' 
        ' OutCash
        ' 
        OutCash.DataPropertyName = StringTable.Decode(-339710589)
        OutCash.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        OutCash.DefaultCellStyle.Format = StringTable.Decode(-339737272)
        OutCash.HeaderText = StringTable.Decode(-339710589)
        OutCash.Name = StringTable.Decode(-339706091)
        OutCash.Width = 100
        ' 
        ' OutCoin
        ' 
        OutCoin.DataPropertyName = StringTable.Decode(-339710508)
        ' OutCoin sets no cell style, and neither do Date, StartTime, ExecTime, NumOnTypeTable,
        ' Charge1, TypeTable, TelNklient and CASHnumer. Alignment and format for these come from
        ' the grid's defaults.
        OutCoin.HeaderText = StringTable.Decode(-339710682)
        OutCoin.Name = StringTable.Decode(-339706014)
        OutCoin.Width = 100
        ' 
        ' Tsum
        ' 
        Tsum.DataPropertyName = StringTable.Decode(-339734704)
        ' Tsum is the only centred column and has a format key of its own. Its field key is also
        ' the first choice for [OPERATOR] in MakeFilter.
        Tsum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Tsum.DefaultCellStyle.Format = StringTable.Decode(-339737721)
        Tsum.HeaderText = StringTable.Decode(-339734704)
        Tsum.Name = StringTable.Decode(-339705997)
        Tsum.Width = 100
        ' 
        ' Charge1
        ' 
        Charge1.DataPropertyName = StringTable.Decode(-339710693)
        Charge1.HeaderText = StringTable.Decode(-339710618)
        Charge1.Name = StringTable.Decode(-339705986)
        Charge1.Width = 100
        ' 
        ' TypeTable
        ' 
        TypeTable.DataPropertyName = StringTable.Decode(-339710649)
        TypeTable.HeaderText = StringTable.Decode(-339735357)
        TypeTable.Name = StringTable.Decode(-339706036)
        TypeTable.Width = 100

        ' 
        ' ExSum
        ' 
        ExSum.DataPropertyName = StringTable.Decode(-339713798)
        ExSum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ExSum.DefaultCellStyle.Format = StringTable.Decode(-339737272)
        ExSum.HeaderText = StringTable.Decode(-339713798)
        ExSum.Name = StringTable.Decode(-339706023)
        ExSum.Width = 100
        ' 
        ' NameNklient
        ' 
        NameNklient.DataPropertyName = StringTable.Decode(-339710638)
        NameNklient.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        NameNklient.DefaultCellStyle.Format = StringTable.Decode(-339737272)
        NameNklient.HeaderText = StringTable.Decode(-339710638)
        NameNklient.Name = StringTable.Decode(-339706714)
        NameNklient.Width = 100
        ' 
        ' TelNklient
        ' 
        TelNklient.DataPropertyName = StringTable.Decode(-339709252)
        TelNklient.HeaderText = StringTable.Decode(-339709297)
        TelNklient.Name = StringTable.Decode(-339706697)
        TelNklient.Width = 100
        ' 
        ' CASHnumer
        ' 
        CASHnumer.DataPropertyName = StringTable.Decode(-339709211)
        CASHnumer.HeaderText = StringTable.Decode(-339709211)
        CASHnumer.Name = StringTable.Decode(-339706745)
        CASHnumer.Width = 100
        ' 
        ' NumerDB
        ' 
        NumerDB.DataPropertyName = StringTable.Decode(-339709197)
        NumerDB.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        NumerDB.DefaultCellStyle.Format = StringTable.Decode(-339737272)
        NumerDB.HeaderText = StringTable.Decode(-339709245)
        NumerDB.Name = StringTable.Decode(-339706740)
        NumerDB.Width = 100
        ' 
        ' NumerKR
        ' 
        NumerKR.DataPropertyName = StringTable.Decode(-339709399)
        NumerKR.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        NumerKR.DefaultCellStyle.Format = StringTable.Decode(-339737272)
        NumerKR.HeaderText = StringTable.Decode(-339709387)
        NumerKR.Name = StringTable.Decode(-339706721)
        NumerKR.Width = 100
        ' 
        ' Comis
        ' 
        Comis.DataPropertyName = StringTable.Decode(-339709410)
        Comis.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Comis.DefaultCellStyle.Format = StringTable.Decode(-339737272)
        Comis.HeaderText = StringTable.Decode(-339709334)
        Comis.Name = StringTable.Decode(-339706646)
        Comis.Width = 100
        ' 
        ' CourseComis
        ' 
        CourseComis.DataPropertyName = StringTable.Decode(-339709354)
        CourseComis.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        CourseComis.DefaultCellStyle.Format = StringTable.Decode(-339737272)
        CourseComis.HeaderText = StringTable.Decode(-339709017)
        CourseComis.Name = StringTable.Decode(-339706636)
        CourseComis.Width = 100
        ' 
        ' Column33
        ' 
        Column33.DataPropertyName = StringTable.Decode(-339709042)
        Column33.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Column33.DefaultCellStyle.Format = StringTable.Decode(-339737272)
        Column33.HeaderText = StringTable.Decode(-339709032)
        Column33.Name = StringTable.Decode(-339706681)
        Column33.Width = 100
        ' 
        ' Column34
        ' 
        Column34.DataPropertyName = StringTable.Decode(-339708992)
        ' Column34's field key is also the prefix that MakeFilter writes into slot 10.
        Column34.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Column34.DefaultCellStyle.Format = StringTable.Decode(-339737272)
        Column34.HeaderText = StringTable.Decode(-339708973)
        Column34.Name = StringTable.Decode(-339706670)
        Column34.Width = 100
        ' 
        ' Column35
        ' 
        Column35.DataPropertyName = StringTable.Decode(-339709168)
        Column35.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Column35.DefaultCellStyle.Format = StringTable.Decode(-339731480)
        Column35.HeaderText = StringTable.Decode(-339709086)
        Column35.Name = StringTable.Decode(-339706846)
        Column35.Width = 100
        ' 
        ' Column36
        ' 
        Column36.DataPropertyName = StringTable.Decode(-339709058)
        Column36.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Column36.DefaultCellStyle.Format = StringTable.Decode(-339737272)
        Column36.HeaderText = StringTable.Decode(-339709111)
        Column36.Name = StringTable.Decode(-339706830)
        Column36.Width = 100
        ' 
        ' Column37
        ' 
        Column37.DataPropertyName = StringTable.Decode(-339709824)
        Column37.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Column37.DefaultCellStyle.Format = StringTable.Decode(-339737272)
        Column37.HeaderText = StringTable.Decode(-339709811)
        Column37.Name = StringTable.Decode(-339706880)
        Column37.Width = 100
        ' 
        ' Column38
        ' 
        Column38.DataPropertyName = StringTable.Decode(-339709702)
        Column38.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Column38.DefaultCellStyle.Format = StringTable.Decode(-339737272)
        Column38.HeaderText = StringTable.Decode(-339709754)
        Column38.Name = StringTable.Decode(-339706863)
        Column38.Width = 100

        ' 
        ' Register columns by index
        ' 
        _columnsByIndex.Add(CStr(0), [Date])
        ' Keys are index strings, and registration order differs from declaration order.
        ' StartTime, declared third, is stored under "8", so NameExec, Point, ExecTime, ExecSum,
        ' Currency and CourseSum shift up to keys "2" through "7".
        _columnsByIndex.Add(CStr(1), ExecIn)
        _columnsByIndex.Add(CStr(2), NameExec)
        _columnsByIndex.Add(CStr(3), Point)
        _columnsByIndex.Add(CStr(4), ExecTime)
        _columnsByIndex.Add(CStr(5), ExecSum)
        _columnsByIndex.Add(CStr(6), Currency)
        _columnsByIndex.Add(CStr(7), CourseSum)
        _columnsByIndex.Add(CStr(8), StartTime)
        _columnsByIndex.Add(CStr(9), CurrE)
        _columnsByIndex.Add(CStr(10), Zo)
        _columnsByIndex.Add(CStr(11), Tzo)
        _columnsByIndex.Add(CStr(12), NumOnTypeTable)
        _columnsByIndex.Add(CStr(13), NameTo)
        _columnsByIndex.Add(CStr(14), TelTo)
        _columnsByIndex.Add(CStr(15), Numer)
        _columnsByIndex.Add(CStr(16), Rekv)
        _columnsByIndex.Add(CStr(17), NumberOfClaim)
        _columnsByIndex.Add(CStr(18), MessToPan)
        _columnsByIndex.Add(CStr(19), NumOn)
        _columnsByIndex.Add(CStr(20), OutCash)
        _columnsByIndex.Add(CStr(21), OutCoin)
        _columnsByIndex.Add(CStr(22), Tsum)
        _columnsByIndex.Add(CStr(23), Charge1)
        _columnsByIndex.Add(CStr(24), TypeTable)
        _columnsByIndex.Add(CStr(25), ExSum)
        _columnsByIndex.Add(CStr(26), NameNklient)
        _columnsByIndex.Add(CStr(27), TelNklient)
        _columnsByIndex.Add(CStr(28), CASHnumer)
        _columnsByIndex.Add(CStr(29), NumerDB)
        _columnsByIndex.Add(CStr(30), NumerKR)
        _columnsByIndex.Add(CStr(31), Comis)
        _columnsByIndex.Add(CStr(32), CourseComis)
        _columnsByIndex.Add(CStr(33), Column33)
        _columnsByIndex.Add(CStr(34), Column34)
        _columnsByIndex.Add(CStr(35), Column35)
        _columnsByIndex.Add(CStr(36), Column36)
        _columnsByIndex.Add(CStr(37), Column37)
        ' This is the last of 39 entries, keyed "0" to "38" with no gaps. Code looking up a column
        ' by position must pass the index as a string.
        _columnsByIndex.Add(CStr(38), Column38)
    End Sub
#End Region


End Class
