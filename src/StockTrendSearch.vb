''' <summary>
''' A search screen that builds a database query from the category, sector and timeframe choices and
''' shows the matching symbols in the grid DGA. btnFind_Click first calls BuildFilter to fill
''' strCrit, then runs two queries over four past dates taken from intTimeframe. It appends one
''' extra row from the second query and computes streak and change values per symbol through
''' getVals, which reads the shared dtChpr table and writes its results into dblChPr and dblChPAd.
''' The option handlers set the timeframes and the grid sort, LoadSettings and SaveSettings keep the
''' timeframe choice, and the SearchStarted and SymbolSelected events tell the host about searches
''' and row changes.
''' </summary>
Public Class StockTrendSearch

#Region "   Variables"
    ''' <summary>
    ''' WHERE text built by BuildFilter and read when btnFind_Click builds its query, so BuildFilter
    ''' must run first.
    ''' </summary>
    Dim strCrit As String = String.Empty
    Dim intDelay As Integer
    ''' <summary>
    ''' Four day offsets, all zero or negative, that are added to Today. optShort_CheckedChanged
    ''' sets them; until one of the three options is checked they stay 0, so every date is today.
    ''' </summary>
    Dim intTimeframe() As Integer = New Integer(3) {}
    ''' <summary>
    ''' Results of getVals, kept in fields rather than returned. The caller must read them right
    ''' after each call, because the next call resets them to 0.
    ''' </summary>
    Dim dblChPr As Double = 0
    Dim dblChPAd As Double = 0
    ''' <summary>
    ''' Off-screen parking position for panFind; the mouse handlers switch it between this and 0.
    ''' </summary>
    Dim intStartLeft As Integer = -400
    Public SelectedSymbol As String = String.Empty
    ''' <summary>
    ''' Intraday rows for all symbols. The table is reused across searches and cleared before each
    ''' fill, and getVals filters it per symbol.
    ''' </summary>
    Dim dtChpr As New DataTable
    Public Delegate Sub SearchStartedHandler()
    Public Delegate Sub SymbolSelectedHandler(ByVal symbol As String)
    Public Event SearchStarted As SearchStartedHandler
    Public Event SymbolSelected As SymbolSelectedHandler
#End Region

#Region "   Subs"

    Public Sub LoadSettings()
        Me.panFind.Left = intStartLeft
        Me.panFind.Top = 0

        ' cmbCat.SelectedIndex = 5 below needs at least six items already in that combo.
        Call Database.FillComboBox(Me.cmbSector, Database.Connection, StringTable.om(-339738320), True, False)
        Me.cmbCat.SelectedIndex = 5
        Me.cmbSector.SelectedIndex = 0

        ' Val turns the stored text into a number and the result is converted back to String, so
        ' it is matched in numeric form. The default passed to ReadSetting is the same text that
        ' selects optMed. Checking an option fires optShort_CheckedChanged, which fills
        ' intTimeframe.
        Dim myCrit As String = Val(Database.ReadSetting(StringTable.om(-339650204), StringTable.om(-339716510)))
        Select Case myCrit
            Case StringTable.om(-339728707) : optShort.Checked = True
            Case StringTable.om(-339716510) : optMed.Checked = True
            Case StringTable.om(-339726691) : optLong.Checked = True
        End Select
    End Sub


    ''' <summary>
    ''' Stores 0, 1 or 2 under the key LoadSettings reads. When neither optShort nor optMed is
    ''' checked it stores 2, even if optLong is unchecked as well.
    ''' </summary>
    Public Sub SaveSettings()
        Dim strVal As String
        If optShort.Checked Then
            strVal = CStr(0)
        ElseIf optMed.Checked Then
            strVal = CStr(1)
        Else
            strVal = CStr(2)
        End If
        Database.SaveSetting(StringTable.om(-339650204), strVal)
    End Sub


    Public Sub SlideFindPanelOut()
        Me.panFind.Left = intStartLeft

    End Sub
    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' Raised before any validation, so listeners are told even when the search later fails.
        RaiseEvent SearchStarted()

        Try
            Database.SetCaption(Me.lblstat, StringTable.om(-339650185))
            Me.Cursor = Cursors.WaitCursor
            btnFind.Enabled = False

            ' Fills strCrit, which is spliced into the CommandText below.
            BuildFilter()

            Dim strAdj As String = StringTable.om(-339737379)
            If optAdjust.Checked Then strAdj = StringTable.om(-339737390)

            ' The four dates are joined through the default Date-to-String conversion, which
            ' follows the current culture. strSQLIntra below formats its date with an explicit
            ' pattern instead.
            Database.CommandText = StringTable.om(-339650218) & strAdj & StringTable.om(-339648606) & Today.AddDays(intTimeframe(0)) & _
            StringTable.om(-339648592) & strAdj & StringTable.om(-339648606) & Today.AddDays(intTimeframe(1)) & _
            StringTable.om(-339648761) & strAdj & StringTable.om(-339648606) & Today.AddDays(intTimeframe(2)) & _
            StringTable.om(-339649386) & strAdj & StringTable.om(-339648606) & Today.AddDays(intTimeframe(3)) & _
            StringTable.om(-339649435) & strCrit & StringTable.om(-339649442)

            Dim strFromSQL As String = StringTable.om(-339649097) & Today.AddDays(intTimeframe(0)) & _
            StringTable.om(-339647747) & Today.AddDays(intTimeframe(1)) & _
            StringTable.om(-339647918) & Today.AddDays(intTimeframe(2)) & _
            StringTable.om(-339647705) & Today.AddDays(intTimeframe(3)) & _
            StringTable.om(-339648332)

            Dim adFromTable As New OleDb.OleDbDataAdapter(Database.CommandText, Database.Connection)
            Dim dtFromTable As New DataTable
            adFromTable.Fill(dtFromTable)

            Dim adhist As New OleDb.OleDbDataAdapter(strFromSQL, Database.Connection)
            Dim dthist As New DataTable
            adhist.Fill(dthist)


            ' Copies six columns from the first row of the second query into a new row of the
            ' result table. If that query returns no rows, Rows(0) throws and the Catch shows the
            ' message.
            Database.CurrentRow = dtFromTable.NewRow
            Database.CurrentRow(StringTable.om(-339737096)) = dthist.Rows(0)(StringTable.om(-339737096))
            Database.CurrentRow(StringTable.om(-339737302)) = dthist.Rows(0)(StringTable.om(-339737302))
            Database.CurrentRow(StringTable.om(-339650535)) = dthist.Rows(0)(StringTable.om(-339650535))
            Database.CurrentRow(StringTable.om(-339650436)) = dthist.Rows(0)(StringTable.om(-339650436))
            Database.CurrentRow(StringTable.om(-339650476)) = dthist.Rows(0)(StringTable.om(-339650476))
            Database.CurrentRow(StringTable.om(-339650132)) = dthist.Rows(0)(StringTable.om(-339650132))
            dtFromTable.Rows.Add(Database.CurrentRow)


            'adding new columns for change
            dtFromTable.Columns.Add(New DataColumn(StringTable.om(-339650172), Type.GetType(StringTable.om(-339735689)), StringTable.om(-339648273)))
            ' The first added column is given an expression in its constructor, so it is computed
            ' from the other columns. These two columns are filled per row by the loop below.
            dtFromTable.Columns.Add(New DataColumn(StringTable.om(-339650148), Type.GetType(StringTable.om(-339735689))))
            dtFromTable.Columns.Add(New DataColumn(StringTable.om(-339650054), Type.GetType(StringTable.om(-339735689))))

            'calculating change between vars
            Dim strSQLIntra As String = StringTable.om(-339660595) & strAdj & StringTable.om(-339648315) & Format(Today.AddDays(-30), StringTable.om(-339687332)) & StringTable.om(-339704015)
            Dim adtrend As New OleDb.OleDbDataAdapter(strSQLIntra, Database.Connection)
            ' Clearing before Fill keeps rows from an earlier search out of getVals.
            dtChpr.Rows.Clear()
            adtrend.Fill(dtChpr)
            For Database.RowIndex = 0 To dtFromTable.Rows.Count - 1
                Database.SetCaption(Me.lblstat, StringTable.om(-339660792) & dtFromTable.Rows(Database.RowIndex).Item(0))

                ' Passes the key column of each row. getVals then overwrites dblChPr and dblChPAd,
                ' which are copied at once into the two added columns.
                getVals(dtFromTable.Rows(Database.RowIndex).Item(StringTable.om(-339737096)))
                dtFromTable.Rows(Database.RowIndex).Item(StringTable.om(-339650148)) = dblChPr
                dtFromTable.Rows(Database.RowIndex).Item(StringTable.om(-339650054)) = dblChPAd
            Next

            dtFromTable.DefaultView.Sort = StringTable.om(-339737096)

            Me.DGA.DataSource = dtFromTable

            Me.lblstat.Text = StringTable.om(-339694196) & Me.DGA.RowCount & StringTable.om(-339660771)

            Me.Cursor = Cursors.Default
            btnFind.Enabled = True
            ' Unchecking the sort options lets the user pick a sort again for the new data. With
            ' none checked, optRes_CheckedChanged does not sort.
            optSup.Checked = False
            optRes.Checked = False
            optDir.Checked = False

        Catch ex As Exception
            ' On failure only the cursor and button are restored; the grid and status label keep
            ' their earlier contents.
            Me.Cursor = Cursors.Default
            btnFind.Enabled = True
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Takes the selected intraday rows for strTick in the given sort order. The first row is the
    ''' reference, and the first two rows set the direction. The streak counts the first row plus
    ''' each following row that continues in that direction without reversing. If fewer than two
    ''' rows match, both results stay 0.
    ''' </summary>
    Private Sub getVals(ByVal strTick As String)
        'getting change criteria and t-dates differences
        dblChPr = 0
        dblChPAd = 0
        Dim streak As Integer = 1
        Dim drwsAct() As DataRow = dtChpr.Select(StringTable.om(-339689792) + strTick + StringTable.om(-339734307), StringTable.om(-339704642))
        If drwsAct.Length < 2 Then
            Exit Sub
        Else
            Dim refChp As Double
            Dim dpos As Boolean
            Dim chP, nextChP As Double
            Dim lastIndex As Integer = drwsAct.Length - 1
            Dim drw0 As DataRow = drwsAct(0)
            Dim drw1 As DataRow = drwsAct(1)
            refChp = drw0.Item(StringTable.om(-339737302))

            chP = drw1.Item(StringTable.om(-339737302))
            ' Percent change from row 1 to row 0 in the second column. For example, 110 and 100
            ' give (110 - 100) / 100 * 100 = 10.
            dblChPAd = (drw0.Item(StringTable.om(-339737289)) - drw1.Item(StringTable.om(-339737289))) / drw1.Item(StringTable.om(-339737289)) * 100
            dpos = refChp > chP

            If lastIndex = 1 Then
                ' & binds looser than +, so the sign text is prefixed to the whole sum, and the
                ' result converts back to Double. With exactly two rows the streak stays 1.
                dblChPr = IIf(dpos, StringTable.om(-339670039), StringTable.om(-339737398)) & 1 + Math.Abs(refChp - chP) / chP
            Else
                Dim i2 As Integer
                ' Example: values 10, 8, 7, 9. Here refChp = 10, chP = 8 and dpos is True. The 7
                ' extends the streak to 2 with chP = 7, and the 9 ends it, so the numeric part is
                ' 2 + 3/7 ≈ 2.43. Equal values do not break a streak in either direction.
                For i2 = 2 To lastIndex
                    drw1 = drwsAct(i2)
                    nextChP = drw1.Item(StringTable.om(-339737302))
                    If dpos Then
                        If chP >= nextChP Then
                            streak = streak + 1
                            chP = nextChP
                        Else
                            Exit For
                        End If
                    Else
                        If chP <= nextChP Then
                            chP = nextChP
                            streak = streak + 1
                        Else
                            Exit For
                        End If
                    End If
                Next
                dblChPr = IIf(dpos, StringTable.om(-339670039), StringTable.om(-339737398)) & streak + Math.Abs(refChp - chP) / chP
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets strCrit and gathers up to two conditions, one for the category and one for the
    ''' sector, each with a joining text in front of it.
    ''' </summary>
    Public Sub BuildFilter()
        strCrit = String.Empty
        Dim strFilt(1) As String
        For Database.RowIndex = 0 To 1
            strFilt(Database.RowIndex) = String.Empty
        Next
        Select Case Me.cmbCat.Text
            ' This case and the sector check compare against the same text, and a match adds no
            ' condition for that combo.
            Case StringTable.om(-339716588)
            Case StringTable.om(-339716130) : strFilt(0) = StringTable.om(-339658975)
            Case Else : strFilt(0) = StringTable.om(-339658958) & Me.cmbCat.Text & StringTable.om(-339734307)
        End Select

        If Me.cmbSector.Text <> StringTable.om(-339716588) Then strFilt(1) = StringTable.om(-339658946) & Me.cmbSector.Text & StringTable.om(-339734307)

        For Database.RowIndex = 0 To 1
            If strFilt(Database.RowIndex) <> String.Empty Then strCrit = strCrit & StringTable.om(-339706147) & strFilt(Database.RowIndex)
        Next

        ' When the gathered text is longer than five characters, its first five characters are
        ' removed and another prefix is added. When no condition was added, strCrit stays empty.
        If strCrit.Length > 5 Then
            strCrit = strCrit.Substring(5)
            strCrit = StringTable.om(-339706327) & strCrit
        End If
    End Sub
#End Region


#Region "   Delay effect"

    ''' <summary>
    ''' Hovering over btnSearch moves the panel into view; entering the status label or the grid
    ''' moves it back to intStartLeft.
    ''' </summary>
    Private Sub panFind_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.MouseEnter
        Me.panFind.Left = 0
    End Sub

    Private Sub lblStat_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblstat.MouseEnter, DGA.MouseEnter
        Me.panFind.Left = intStartLeft
    End Sub

#End Region


    Private Sub DGA_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGA.CellFormatting
        e.CellStyle.ForeColor = Color.Black
        e.CellStyle.SelectionForeColor = Color.Blue
        e.CellStyle.SelectionBackColor = Color.PapayaWhip
        'criteria 2 to 6 has max 100 and lower 0
        If e.ColumnIndex > 1 And e.ColumnIndex < 7 Then
            If DGA.Item(e.ColumnIndex, e.RowIndex).Value >= 90 Then
                e.CellStyle.BackColor = Color.FromArgb(255, 192, 192) 'red
                e.CellStyle.SelectionBackColor = Color.FromArgb(255, 230, 230)
            ElseIf DGA.Item(e.ColumnIndex, e.RowIndex).Value <= 10 Then
                e.CellStyle.BackColor = Color.FromArgb(192, 255, 192)
                e.CellStyle.SelectionBackColor = Color.FromArgb(230, 255, 230)
            End If
        ElseIf e.ColumnIndex = 7 Or e.ColumnIndex = 8 Then
            If DGA.Item(e.ColumnIndex, e.RowIndex).Value < 0 Then
                e.CellStyle.BackColor = Color.FromArgb(255, 192, 192) 'red
                e.CellStyle.SelectionBackColor = Color.FromArgb(255, 230, 230)
            ElseIf DGA.Item(e.ColumnIndex, e.RowIndex).Value > 0 Then
                e.CellStyle.BackColor = Color.FromArgb(192, 255, 192)
                e.CellStyle.SelectionBackColor = Color.FromArgb(230, 255, 230)
            End If
        End If

    End Sub

    Private Sub DGA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGA.KeyPress
        Database.KeyTab(e)
    End Sub


    Private Sub sdga_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGA.CellEnter
        ' If the key cell cannot be read, SelectedSymbol becomes empty. SymbolSelected is still
        ' raised, so listeners must handle an empty symbol.
        Try
            SelectedSymbol = Me.DGA.Item(StringTable.om(-339737096), e.RowIndex).Value
        Catch ex As Exception
            SelectedSymbol = String.Empty
        End Try
        RaiseEvent SymbolSelected(SelectedSymbol)
    End Sub

    ''' <summary>
    ''' This handler runs for all three options, and for unchecking as well as checking. Only the
    ''' checked branch changes anything: it relabels grid columns 2–5 and sets the four day offsets.
    ''' For example, Short looks back 7, 30, 90 and 180 days.
    ''' </summary>
    Private Sub optShort_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optShort.CheckedChanged, optMed.CheckedChanged, optLong.CheckedChanged
        If optShort.Checked Then
            DGA.Columns(2).HeaderText = StringTable.om(-339650457)
            DGA.Columns(3).HeaderText = StringTable.om(-339716284)
            DGA.Columns(4).HeaderText = StringTable.om(-339654617)
            DGA.Columns(5).HeaderText = StringTable.om(-339654607)
            intTimeframe(0) = -7
            intTimeframe(1) = -30
            intTimeframe(2) = -90
            intTimeframe(3) = -180
        ElseIf optMed.Checked Then
            DGA.Columns(2).HeaderText = StringTable.om(-339654607)
            DGA.Columns(3).HeaderText = StringTable.om(-339716991)
            DGA.Columns(4).HeaderText = StringTable.om(-339716980)
            DGA.Columns(5).HeaderText = StringTable.om(-339716963)
            intTimeframe(0) = -180
            intTimeframe(1) = -365
            intTimeframe(2) = -545
            intTimeframe(3) = -730
        ElseIf optLong.Checked Then
            DGA.Columns(2).HeaderText = StringTable.om(-339716963)
            DGA.Columns(3).HeaderText = StringTable.om(-339716871)
            DGA.Columns(4).HeaderText = StringTable.om(-339716924)
            DGA.Columns(5).HeaderText = StringTable.om(-339716905)
            intTimeframe(0) = -730
            intTimeframe(1) = -1095
            intTimeframe(2) = -1460
            intTimeframe(3) = -1825
        End If

    End Sub

    ''' <summary>
    ''' Support and resistance sort the same column ascending and descending; the third option sorts
    ''' another column descending. When all three are unchecked, as after a search, nothing is
    ''' sorted.
    ''' </summary>
    Private Sub optRes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRes.CheckedChanged, optSup.CheckedChanged, optDir.CheckedChanged
        If optSup.Checked Then
            DGA.Sort(DGA.Columns(StringTable.om(-339650158)), System.ComponentModel.ListSortDirection.Ascending)
        ElseIf optRes.Checked Then
            DGA.Sort(DGA.Columns(StringTable.om(-339650158)), System.ComponentModel.ListSortDirection.Descending)
        ElseIf optDir.Checked Then
            DGA.Sort(DGA.Columns(StringTable.om(-339650071)), System.ComponentModel.ListSortDirection.Descending)
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ' Joins the help parts with Database.Separator, using it twice between some parts.
        Dim msg As String = StringTable.om(-339648293) & Database.Separator & _
        StringTable.om(-339648503) & Database.Separator & Database.Separator & _
        StringTable.om(-339648446) & Database.Separator & Database.Separator & _
        StringTable.om(-339648029) & Database.Separator & _
        StringTable.om(-339648256) & Database.Separator & _
        StringTable.om(-339646811)
        MsgBox(msg, MsgBoxStyle.Information)
    End Sub

End Class
