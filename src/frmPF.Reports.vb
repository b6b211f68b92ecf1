' Builds delimited text reports from OLE DB queries for each account in cmbAccount, uploads them
' through Database.getdFromWebS, and fills the monthly and yearly grids. ExportReportsClick walks
' every combo item twice, first through BuildSummaryReport and then through BuildDetailReport, and
' joins their text between fixed markers in one file. All methods share Database.CommandText,
' Database.CurrentRow and Database.RowIndex and overwrite them freely, so only the values set just
' before a read can be relied on. Both builders call ApplyProfitRate before _commissionRate is put
' into their SQL. The Load methods treat combo index 0 as the unfiltered choice, group query rows
' by month or by year, and bind the result tables to dgvMain2 and dgvYearly.
Imports System.Data.OleDb

Partial Public Class frmPF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns one run of ten fields per result row, each field followed by the Lookup(-339718697)
    ''' separator, with nothing else between rows, so two rows give twenty separator-terminated
    ''' fields.
    ''' </summary>
    Private Function BuildDetailReport(ByVal accountName As String) As String
        ' ApplyProfitRate runs before _commissionRate is read into the SQL text below, so the
        ' query and every output row use the rate as it stands after that call.
        ApplyProfitRate(accountName)

        ' This one account value selects the query without an account filter.
        If accountName = StringTable.Lookup(-339691428) Then
            Database.CommandText = StringTable.Lookup(-339687923) & _commissionRate & StringTable.Lookup(-339687814)
        Else
            ' Single quotes are doubled so that a quote in the account name cannot end the SQL literal
            ' early.
            Database.CommandText = StringTable.Lookup(-339687923) & _commissionRate & StringTable.Lookup(-339687504) & accountName.Replace("'", "''") & StringTable.Lookup(-339737119)
        End If

        Dim allQ As String = String.Empty
        Dim dadt As OleDbDataAdapter
        Dim dt As DataTable

        Try
            ' Fill opens the connection if it is closed and closes it again afterwards, so the
            ' state of Database.Connection is left as it was found.
            dadt = New OleDbDataAdapter(Database.CommandText, Database.Connection)
            dt = New DataTable
            dt.Clear()
            dadt.Fill(dt)
            ' Both columns are added after Fill, so they start empty on every row and are filled
            ' only by ApplyDiscount below.
            dt.Columns.Add(New DataColumn(StringTable.Lookup(-339693256), Type.GetType(StringTable.Lookup(-339735689))))
            dt.Columns.Add(New DataColumn(StringTable.Lookup(-339693205), Type.GetType(StringTable.Lookup(-339735689))))

            ' With no rows, ApplyDiscount is skipped and the loop adds nothing, so the account
            ' contributes an empty string.
            If dt.Rows.Count > 0 Then
                ApplyDiscount(dt, StringTable.Lookup(-339693256), StringTable.Lookup(-339693205))
            End If

            For Each drcsp As DataRow In dt.Rows
                ' Database.CurrentRow is shared, so after the loop it still points at the last row
                ' of this table.
                Database.CurrentRow = drcsp

                allQ = allQ & accountName & StringTable.Lookup(-339718697) _
                    & Format(Database.CurrentRow(StringTable.Lookup(-339737147)), StringTable.Lookup(-339737721)) & StringTable.Lookup(-339718697) _
                    & Database.CurrentRow(StringTable.Lookup(-339737096)) & StringTable.Lookup(-339718697) _
                    & Database.CurrentRow(StringTable.Lookup(-339692664)) & StringTable.Lookup(-339718697) _
                    & Database.CurrentRow(StringTable.Lookup(-339693548)) & StringTable.Lookup(-339718697) _
                    & Format(Database.CurrentRow(StringTable.Lookup(-339693172)), StringTable.Lookup(-339730554)) & StringTable.Lookup(-339718697) _
                    & _commissionRate & StringTable.Lookup(-339718697) _
                    & Database.CurrentRow(StringTable.Lookup(-339693137)) & StringTable.Lookup(-339718697) _
                    & Format(Database.CurrentRow(StringTable.Lookup(-339693205)), StringTable.Lookup(-339730554)) & StringTable.Lookup(-339718697) _
                    & Format(Database.CurrentRow(StringTable.Lookup(-339693256)), StringTable.Lookup(-339730554)) & StringTable.Lookup(-339718697)
            Next

            dadt.Dispose()
            dt.Dispose()

        Catch exc As Exception
            ' Any failure yields an empty string, so this account adds nothing to the export and
            ' the caller cannot tell it failed.
            allQ = String.Empty
        End Try

        Return allQ

    End Function

    ''' <summary>
    ''' Works like BuildDetailReport, but its query also takes the value in txtPTarget and the
    ''' cmbStep filter, it adds a single column for ApplyDiscount, and each row ends with a total
    ''' fetched separately. Each row gives eight separator-terminated fields.
    ''' </summary>
    Private Function BuildSummaryReport(ByVal accountName As String) As String
        ApplyProfitRate(accountName)

        ' IIf evaluates both lookups and picks the first only when cmbStep is at index 0. Any
        ' other index, including -1 when nothing is selected, takes the second filter.
        Dim unitFilter As String = IIf(cmbStep.SelectedIndex = 0, StringTable.Lookup(-339689966), StringTable.Lookup(-339689960))
        Dim allQ As String = String.Empty
        Dim total As Double
        Dim dadt As OleDbDataAdapter
        Dim dt As DataTable

        Try
            If accountName = StringTable.Lookup(-339691428) Then
                ' Val keeps only the leading number of txtPTarget, so "12abc" gives 12 and text with
                ' no number gives 0. Only digits reach the query.
                Database.CommandText = StringTable.Lookup(-339689882) & Val(txtPTarget.Text) & StringTable.Lookup(-339689684) & _commissionRate _
                    & StringTable.Lookup(-339689637) & _commissionRate & StringTable.Lookup(-339690259) & unitFilter & StringTable.Lookup(-339690458)
            Else
                Database.CommandText = StringTable.Lookup(-339689882) & Val(txtPTarget.Text) & StringTable.Lookup(-339689684) & _commissionRate _
                    & StringTable.Lookup(-339689637) & _commissionRate & StringTable.Lookup(-339690259) & unitFilter _
                    & StringTable.Lookup(-339687452) & accountName.Replace("'", "''") & StringTable.Lookup(-339687608)
            End If

            dadt = New OleDbDataAdapter(Database.CommandText, Database.Connection)
            dt = New DataTable
            dt.Rows.Clear()
            dadt.Fill(dt)
            dt.Columns.Add(New DataColumn(StringTable.Lookup(-339692130), Type.GetType(StringTable.Lookup(-339735689))))

            If dt.Rows.Count > 0 Then
                ' Unlike the detail report, only one column name is passed to ApplyDiscount. The
                ' second argument is String.Empty.
                ApplyDiscount(dt, StringTable.Lookup(-339692130), String.Empty)
            End If

            total = 0

            If accountName = StringTable.Lookup(-339691428) Then
                ' The loop starts at index 1, so for the unfiltered account the total sums every
                ' other combo item. With items [unfiltered, A, B] fetching "100" and "50.5", total
                ' is 150.5. A fetch that is not numeric adds 0 through Val.
                For i As Integer = 1 To cmbAccount.Items.Count - 1
                    Dim itemName As String = cmbAccount.Items(i).ToString
                    total += Val(Database.FtchRcd(StringTable.Lookup(-339693266), StringTable.Lookup(-339688491), StringTable.Lookup(-339688484) & itemName.Replace("'", "''") & StringTable.Lookup(-339688390)))
                Next
            Else
                ' A single account uses only its own fetched value, read through Val, so an empty
                ' or non-numeric result gives 0.
                total = Val(Database.FtchRcd(StringTable.Lookup(-339693266), StringTable.Lookup(-339688491), StringTable.Lookup(-339688484) & accountName.Replace("'", "''") & StringTable.Lookup(-339688390)))
            End If

            ' The same total is appended to every row of this account.
            For Each drpf As DataRow In dt.Rows
                Database.CurrentRow = drpf

                allQ = allQ & accountName & StringTable.Lookup(-339718697) _
                    & Database.CurrentRow(StringTable.Lookup(-339737096)) & StringTable.Lookup(-339718697) _
                    & Database.CurrentRow(StringTable.Lookup(-339692664)) & StringTable.Lookup(-339718697) _
                    & Format(Database.CurrentRow(StringTable.Lookup(-339692360)), StringTable.Lookup(-339730554)) & StringTable.Lookup(-339718697) _
                    & Format(Database.CurrentRow(StringTable.Lookup(-339692100)), StringTable.Lookup(-339730554)) & StringTable.Lookup(-339718697) _
                    & Format(Database.CurrentRow(StringTable.Lookup(-339692130)), StringTable.Lookup(-339730554)) & StringTable.Lookup(-339718697) _
                    & _commissionRate & StringTable.Lookup(-339718697) _
                    & Format(total, StringTable.Lookup(-339730554)) & StringTable.Lookup(-339718697)
            Next

            dadt.Dispose()
            dt.Dispose()

        Catch exc As Exception
            allQ = String.Empty
        End Try

        Return allQ

    End Function

    ''' <summary>
    ''' Disables btnUpload and shows a wait cursor while the export runs, then restores both at the
    ''' end. Progress is shown by changing the button caption through Database.SetCaption.
    ''' </summary>
    Private Sub ExportReportsClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click

        Me.Cursor = Cursors.WaitCursor
        btnUpload.Enabled = False
        Dim allQueries As String = String.Empty

        Database.SetCaption(btnUpload, StringTable.Lookup(-339701536))
        allQueries = StringTable.Lookup(-339688448)
        ' Database.CommandText carries each account into the builder. The builders overwrite it,
        ' but accountName is passed ByVal, so the copy they hold is not affected.
        For Database.RowIndex = 0 To cmbAccount.Items.Count - 1
            Database.CommandText = cmbAccount.Items(Database.RowIndex).ToString
            ' The summary section covers every combo item, including the unfiltered one at index
            ' 0.
            allQueries &= BuildSummaryReport(Database.CommandText)
        Next
        allQueries &= StringTable.Lookup(-339688435)

        Database.SetCaption(btnUpload, StringTable.Lookup(-339701711))
        ' The second pass visits the same items in the same order, so each account appears once in
        ' each section.
        For Database.RowIndex = 0 To cmbAccount.Items.Count - 1
            Database.CommandText = cmbAccount.Items(Database.RowIndex).ToString
            allQueries &= BuildDetailReport(Database.CommandText)
        Next
        allQueries &= StringTable.Lookup(-339688420)

        Database.SetCaption(btnUpload, StringTable.Lookup(-339701747))

        ' The same file name is used for the local write, for the uploaded name and for the
        ' Database.Timeout call below.
        Dim FileImport As String = Database.dUserName & StringTable.Lookup(-339688337)

        ' The write happens before the Try, so an I/O exception here is not handled by the Catch
        ' below, and the cursor and button lines at the end are not reached.
        System.IO.File.WriteAllText(Database.WorkFolder & FileImport, allQueries)

        Try

            ' Only an exact match with Lookup(-339727129) lets the upload go on. Any other reply
            ' becomes the error message shown by the Catch.
            Dim answer As String = Database.getdFromWebS(StringTable.Lookup(-339688491))

            If answer <> StringTable.Lookup(-339727129) Then
                Throw New Exception(answer)
            End If

            Database.SetCaption(btnUpload, StringTable.Lookup(-339701736))

            ' The content sent is read back from the file just written, not taken from allQueries
            ' in memory.
            Database.getdFromWebS(FileImport, System.IO.File.ReadAllText(Database.WorkFolder & FileImport))

            Database.SetCaption(btnUpload, StringTable.Lookup(-339688321))

            Database.Timeout(Database.WorkFolder & FileImport, 3000, 100)

            Dim res As String = Database.getdFromWebS(StringTable.Lookup(-339688374) & Database.dUserName, String.Empty, True, String.Empty, True)

            ' Success is judged by whether Lookup(-339701337) appears anywhere in the reply. Its
            ' absence raises a fixed two-part message joined by Database.Separator.
            If res.IndexOf(StringTable.Lookup(-339701337)) = -1 Then
                Throw New Exception(StringTable.Lookup(-339701332) & Database.Separator & StringTable.Lookup(-339701362))
            End If

            MsgBox(StringTable.Lookup(-339688059), MsgBoxStyle.Information)


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)

        End Try


        ' These lines run after both success and a handled failure. Setting btnUpload.Text
        ' directly replaces the last caption set by SetCaption.
        Me.Cursor = Cursors.Default
        btnUpload.Enabled = True
        btnUpload.Text = StringTable.Lookup(-339690949)
        btnUpload.Refresh()

    End Sub

    Sub procIntraP()

        RefreshCSP()
        RefreshPF()

    End Sub

    ''' <summary>
    ''' Groups the query rows into months, walking from the last row to the first. For rows whose
    ''' Lookup(-339693548) column matches one value, positive amounts are summed as gain and all
    ''' others as loss. A grid row is emitted each time the month label changes, and one more after
    ''' the loop.
    ''' </summary>
    Private Sub LoadMonthlyTotals()

        ' Index 0 selects the query with no account filter. Any other index filters by the combo
        ' text, with quotes doubled.
        If cmbAccount.SelectedIndex = 0 Then
            Database.CommandText = StringTable.Lookup(-339687975)
        Else
            Database.CommandText = StringTable.Lookup(-339688130) & cmbAccount.Text.Replace("'", "''") & StringTable.Lookup(-339737477)
        End If

        Dim dr As DataRow
        Dim monthLoss As Double

        Dim dt As New DataTable
        dt.Columns.Add(New DataColumn(StringTable.Lookup(-339690693), Type.GetType(StringTable.Lookup(-339735709))))
        dt.Columns.Add(New DataColumn(StringTable.Lookup(-339713838), Type.GetType(StringTable.Lookup(-339735689))))
        dt.Columns.Add(New DataColumn(StringTable.Lookup(-339690750), Type.GetType(StringTable.Lookup(-339735689))))
        dt.Columns.Add(New DataColumn(StringTable.Lookup(-339692446), Type.GetType(StringTable.Lookup(-339735689))))

        Dim monthGain As Double
        Dim firstmonth As String
        Dim curname As String

        Dim dadt As OleDbDataAdapter
        Dim dtSrc As DataTable
        Dim idx As Integer

        Try
            dadt = New OleDbDataAdapter(Database.CommandText, Database.Connection)
            dtSrc = New DataTable
            dadt.Fill(dtSrc)
            ' With an empty result idx is -1, and Rows(-1) throws. The Catch shows the message and
            ' dgvMain2 keeps its old data.
            idx = dtSrc.Rows.Count - 1
            Database.CurrentRow = dtSrc.Rows(idx)
            Dim lastmonth As String = MonthName(CDate(Database.CurrentRow(StringTable.Lookup(-339737147))).Month, True)
            Dim frptime As String = StringTable.Lookup(-339738100)
            Dim rowDate As Date = CDate(Database.CurrentRow(StringTable.Lookup(-339737147)))
            ' The label is taken from the last row, which is the first one visited, so the first
            ' iteration does not emit an empty month.
            firstmonth = lastmonth & frptime & rowDate.Year

            For i As Integer = idx To 0 Step -1

                Database.CurrentRow = dtSrc.Rows(i)

                rowDate = CDate(Database.CurrentRow(StringTable.Lookup(-339737147)))
                curname = MonthName(rowDate.Month, True) & StringTable.Lookup(-339738100) & rowDate.Year

                ' Labels are compared only with the previous run, so rows of one month that are
                ' not next to each other in the query order produce separate grid rows.
                If curname <> firstmonth Then
                    dr = dt.NewRow
                    dr(StringTable.Lookup(-339690693)) = firstmonth
                    dr(StringTable.Lookup(-339713838)) = monthGain
                    dr(StringTable.Lookup(-339690750)) = monthLoss
                    ' Loss holds zero or negative amounts, so the sum is the net. For 30, -10 and
                    ' 0 in one month, gain is 30, loss is -10 and net is 20.
                    dr(StringTable.Lookup(-339692446)) = monthGain + monthLoss
                    dt.Rows.Add(dr)
                    monthGain = 0 : monthLoss = 0
                    firstmonth = curname

                End If

                ' Rows that fail this test add nothing, but they still move the month label above.
                If Database.CurrentRow(StringTable.Lookup(-339693548)) = StringTable.Lookup(-339692954) Then

                    If Database.CurrentRow(StringTable.Lookup(-339713838)) > 0 Then 'untung
                        monthGain += Database.CurrentRow(StringTable.Lookup(-339713838))
                    Else 'rugi
                        monthLoss += Database.CurrentRow(StringTable.Lookup(-339713838))
                    End If


                End If

            Next

            ' This flushes the last month visited. It always runs here because idx is at least 0.
            dr = dt.NewRow
            dr(StringTable.Lookup(-339690693)) = firstmonth
            dr(StringTable.Lookup(-339713838)) = monthGain
            dr(StringTable.Lookup(-339690750)) = monthLoss
            dr(StringTable.Lookup(-339692446)) = monthGain + monthLoss
            dt.Rows.Add(dr)
            monthGain = 0 : monthLoss = 0

            dgvMain2.DataSource = dt

            dadt.Dispose()
            dtSrc.Dispose()

        Catch exc As Exception
            MsgBox(exc.Message, MsgBoxStyle.Critical)

        End Try

    End Sub

#Region "REFRESH PERFORMANCE"

    ''' <summary>
    ''' Walks the rows in order, building one row per year with a running capital base, the year's
    ''' result and the result as a percentage of that base. The base rises or falls by the
    ''' Lookup(-339693115) column for two row types and carries each year's result into the next
    ''' year.
    ''' </summary>
    Private Sub LoadYearlyTotals()

        If cmbAccount.SelectedIndex = 0 Then
            Database.CommandText = StringTable.Lookup(-339687975)
        Else
            Database.CommandText = StringTable.Lookup(-339688130) & cmbAccount.Text.Replace("'", "''") & StringTable.Lookup(-339737477)
        End If

        Dim capitalBase As Double
        Dim dr As DataRow
        Dim yearResult As Double

        Dim dadt As OleDbDataAdapter
        Dim dt As DataTable
        Dim dtvy As DataTable

        Try
            dadt = New OleDbDataAdapter(Database.CommandText, Database.Connection)
            dt = New DataTable
            dtvy = New DataTable
            dtvy.Columns.Add(New DataColumn(StringTable.Lookup(-339690519), Type.GetType(StringTable.Lookup(-339735709))))
            dtvy.Columns.Add(New DataColumn(StringTable.Lookup(-339690557), Type.GetType(StringTable.Lookup(-339735689))))
            dtvy.Columns.Add(New DataColumn(StringTable.Lookup(-339713838), Type.GetType(StringTable.Lookup(-339735689))))
            dtvy.Columns.Add(New DataColumn(StringTable.Lookup(-339692446), Type.GetType(StringTable.Lookup(-339735689))))

            dadt.Fill(dt)

            Dim idx As Integer = dt.Rows.Count - 1

            ' An empty result throws here. The empty catch swallows it and leaves dgvYearly
            ' unchanged.
            Database.CurrentRow = dt.Rows(0)
            ' Years are held and compared as strings converted from the integer year.
            Dim firstyear As String = CDate(Database.CurrentRow(StringTable.Lookup(-339737147))).Year

            For i As Integer = 0 To idx
                Database.CurrentRow = dt.Rows(i)
                Dim curyear As String = CDate(Database.CurrentRow(StringTable.Lookup(-339737147))).Year
                ' The year row is emitted before the current row is applied, so this row's amounts
                ' count toward the new year.
                If curyear <> firstyear Then
                    dr = dtvy.NewRow
                    dr(StringTable.Lookup(-339690519)) = firstyear
                    dr(StringTable.Lookup(-339690557)) = capitalBase
                    dr(StringTable.Lookup(-339713838)) = yearResult
                    ' This is Double division, so a zero base gives Infinity, or NaN when the
                    ' result is also 0, rather than an exception. For a base of 1000 and a result
                    ' of 100, the value is 10.
                    dr(StringTable.Lookup(-339692446)) = yearResult / capitalBase * 100
                    dtvy.Rows.Add(dr)
                    firstyear = curyear
                    ' The finished year's result is added to the base, so a base of 1000 with a
                    ' result of 100 starts the next year at 1100.
                    capitalBase += yearResult
                    yearResult = 0
                End If

                If Database.CurrentRow(StringTable.Lookup(-339693548)) = StringTable.Lookup(-339692954) Then
                    yearResult += Database.CurrentRow(StringTable.Lookup(-339713838))
                End If

                If Database.CurrentRow(StringTable.Lookup(-339693548)) = StringTable.Lookup(-339688094) Then
                    capitalBase += Database.CurrentRow(StringTable.Lookup(-339693115))
                End If
                If Database.CurrentRow(StringTable.Lookup(-339693548)) = StringTable.Lookup(-339688084) Then
                    capitalBase -= Database.CurrentRow(StringTable.Lookup(-339693115))
                End If

            Next

            dr = dtvy.NewRow
            dr(StringTable.Lookup(-339690519)) = firstyear
            dr(StringTable.Lookup(-339690557)) = capitalBase
            dr(StringTable.Lookup(-339713838)) = yearResult
            dr(StringTable.Lookup(-339692446)) = yearResult / capitalBase * 100
            dtvy.Rows.Add(dr)
            yearResult = 0
            capitalBase = 0
            ' The grid shows the table through its DefaultView, so this sort decides the order in
            ' which the years appear.
            dtvy.DefaultView.Sort = StringTable.Lookup(-339688067)
            dgvYearly.DataSource = dtvy

            dadt.Dispose()
            dt.Dispose()

        Catch ex As Exception

        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Prints one of four grids, chosen by cmbPrint. Any other index, including -1, does nothing.
    ''' </summary>
    Private Sub SelectTabGrid(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportHtml.Click
        Select Case cmbPrint.SelectedIndex
            Case 0
                Database.PrintGrid(dgvHoldings, StringTable.Lookup(-339688113))
            Case 1
                Database.PrintGrid(dgvCart, StringTable.Lookup(-339691340))
            Case 2
                Database.PrintGrid(dgvMain2, StringTable.Lookup(-339688098))
            Case 3
                Database.PrintGrid(dgvYearly, StringTable.Lookup(-339686721))
        End Select

    End Sub

    Private Sub ConfirmResetCounter(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkReset.LinkClicked

        If MsgBox(StringTable.Lookup(-339686759) & cmbAccount.Text & StringTable.Lookup(-339686716) & Database.Separator & StringTable.Lookup(-339686690) & Database.Separator & StringTable.Lookup(-339686831), MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            ' The key joins a fixed prefix with the current combo text, so each account name has
            ' its own stored value, which is set to 0.
            Database.SaveSetting(StringTable.Lookup(-339689259) & cmbAccount.Text, 0)

            lblAsStop.Text = StringTable.Lookup(-339687697)
        End If

    End Sub

    ''' <summary>
    ''' Sends one record for the current dgvHoldings row after checking its two numeric cells,
    ''' checking Database.dUserName and asking for confirmation.
    ''' </summary>
    Private Sub SubmitRecord(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSms.Click

        ' dgvHoldings must have a current row. If it has none, this line throws before any check
        ' and outside the Try.
        Dim namaPA As String = dgvHoldings(StringTable.Lookup(-339691762), dgvHoldings.CurrentRow.Index).Value
        ' Val returns 0 for empty or non-numeric text, so such cells are rejected by the checks
        ' below.
        Dim nVal As Double = Val(dgvHoldings(StringTable.Lookup(-339692146), dgvHoldings.CurrentRow.Index).Value)
        Dim lVal As Double = Val(dgvHoldings(StringTable.Lookup(-339692060), dgvHoldings.CurrentRow.Index).Value)

        If nVal = 0 Then
            MsgBox(StringTable.Lookup(-339686495), MsgBoxStyle.Information)
            Exit Sub

        End If

        If lVal = 0 Then
            MsgBox(StringTable.Lookup(-339686516), MsgBoxStyle.Information)
            Exit Sub

        End If

        ' Joining with String.Empty turns Nothing into an empty string, so a missing user name and
        ' an empty one are both rejected.
        If String.Empty & Database.dUserName = String.Empty Then
            MsgBox(StringTable.Lookup(-339686403), MsgBoxStyle.Information)
            Exit Sub

        End If

        Dim msg = MsgBox(StringTable.Lookup(-339686441) & namaPA & StringTable.Lookup(-339686593) & Format(lVal, StringTable.Lookup(-339730554)) & StringTable.Lookup(-339721649) & _
                         Format(nVal, StringTable.Lookup(-339730554)) & StringTable.Lookup(-339686652), MsgBoxStyle.YesNo + MsgBoxStyle.Information)

        If msg = MsgBoxResult.No Then
            Exit Sub

        End If

        Me.Cursor = Cursors.WaitCursor

        Try

            ' The record is separator-delimited like the export rows. Both amounts use a different
            ' format string here than in the confirmation dialog.
            Dim q As String = Database.dUserName & StringTable.Lookup(-339718697) & Format(Now, StringTable.Lookup(-339704733)) & StringTable.Lookup(-339718697) & namaPA & StringTable.Lookup(-339718697) & _
                Format(nVal, StringTable.Lookup(-339736699)) & StringTable.Lookup(-339718697) & Format(lVal, StringTable.Lookup(-339736699)) & StringTable.Lookup(-339686634)

            Dim reply As String = Database.getdFromWebS(StringTable.Lookup(-339686552) & q, String.Empty, True, String.Empty, True)

            ' The success test is the same substring check that the upload uses.
            If reply.IndexOf(StringTable.Lookup(-339701337)) = -1 Then
                Throw New Exception(StringTable.Lookup(-339701332) & Database.Separator & StringTable.Lookup(-339701362))
            Else
                MsgBox(StringTable.Lookup(-339687255), MsgBoxStyle.Information)

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)

        End Try


        Me.Cursor = Cursors.Default

    End Sub

    Private Sub ShowCellValue(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvHoldings.CellClick
        On Error Resume Next
        ' Clicking a header row gives a RowIndex of -1, which makes the indexer throw. On Error
        ' Resume Next skips that, and the text box keeps its value.
        txtSyreRenmount.Text = dgvHoldings(0, e.RowIndex).Value
    End Sub

End Class
