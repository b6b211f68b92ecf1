''' <summary>
''' Fetches offer and price data for the chosen scrip on a background worker, then fills a five-row,
''' four-column grid, six price labels and a percentage summary in UpdateLabel. RefreshOffers picks
''' a worker and field pair by ExchangeComboBox index: 0 uses DataWorker and _dOfferData, and any
''' other index uses BWC and _cOfferData. It starts the worker with _ScripName, pumps messages until
''' the worker finishes, then cuts the raw text into an offer block and a price block. The Show
''' button and RefreshTimer both call it, and the timer stays off during a refresh. _hoverText,
''' _savedText and _savedColor let UpdateLabel show a timestamp line while the mouse is over it.
''' </summary>
Public NotInheritable Class OfferMonitorPanel
    ''' <summary>
    ''' Raw result written by DataWorker_DoWork and parsed by RefreshOffers when ExchangeComboBox
    ''' index is 0.
    ''' </summary>
    Dim _dOfferData As String
    ''' <summary>
    ''' Raw result written by BWC_DoWork and parsed by the other branch of RefreshOffers.
    ''' </summary>
    Dim _cOfferData As String
    ''' <summary>
    ''' Copied from ScripComboBox.Text on each selection change, so RefreshOffers reads this field
    ''' rather than the combo box.
    ''' </summary>
    Dim _ScripName As String
    ''' <summary>
    ''' Set only after a successful parse; while it is empty, MouseEnter leaves the label alone.
    ''' </summary>
    Dim _hoverText As String
    ''' <summary>
    ''' Label text from before the hover swap, which MouseLeave puts back.
    ''' </summary>
    Dim _savedText As String
    Dim _savedColor As System.Drawing.Color

    Public Sub ResetInputs()
        Database.FillComboBox(ScripComboBox, Database.Connection, StringTable.om(-339738267), False, False)
        ' Needs at least one item in the list. Setting the index raises
        ' ScripComboBox_SelectedIndexChanged, and that handler gives _ScripName its first value.
        ScripComboBox.SelectedIndex = 0

        ' If the index actually changes, DurationComboBox_SelectedIndexChanged sets the timer
        ' interval to 60000 * 2 = 120000 ms.
        DurationComboBox.SelectedIndex = 1
        ExchangeComboBox.SelectedIndex = 0
        OpenLabel.Text = String.Empty
        HighLabel.Text = String.Empty
        lblLow.Text = String.Empty
        LtpLabel.Text = String.Empty
        TradeLabel.Text = String.Empty
        VolumeLabel.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Runs off the UI thread and only writes _dOfferData. RefreshOffers reads _dOfferData after IsBusy turns
    ''' false.
    ''' </summary>
    Private Sub DataWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles DataWorker.DoWork
        ' Cleared first so that, if ProcessDOffer throws, the field holds an empty string rather
        ' than the previous run's result.
        _dOfferData = String.Empty
        Dim dP As New dProc.dProc
        ' e.Argument is the scrip name passed to RunWorkerAsync. The result is stored whole, and
        ' all parsing happens later on the UI thread.
        _dOfferData = dP.ProcessDOffer(StringTable.om(-339727162), CStr(e.Argument))
        dP = Nothing

    End Sub

    ''' <summary>
    ''' Same as DataWorker_DoWork, but for the other exchange, writing _cOfferData.
    ''' </summary>
    Private Sub BWC_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWC.DoWork
        ' Cleared first for the same reason as _dOfferData.
        _cOfferData = String.Empty
        Dim dP As New dProc.dProc
        _cOfferData = dP.ProcessCOffer(StringTable.om(-339727162), CStr(e.Argument))
        dP = Nothing


    End Sub

    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButton.Click

        ' The button and the timer tick share this single refresh path.
        Call RefreshOffers()
    End Sub

    Private Sub RefreshTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshTimer.Tick
        Call RefreshOffers()
    End Sub

    Private Sub RefreshOffers()
        ' Both triggers are disabled so neither a click nor a tick can start a second refresh
        ' while this one waits in DoEvents.
        ShowButton.Enabled = False
        RefreshTimer.Enabled = False
        UpdateLabel.ForeColor = System.Drawing.Color.Black
        UpdateLabel.Text = String.Empty
        ' Clearing both hover fields means _hoverText stays empty if the parse below fails, and
        ' the label then shows no stale timestamp.
        _savedText = String.Empty
        _hoverText = String.Empty
        ' Repaints the blanked label now, before the waiting loop starts.
        UpdateLabel.Refresh()
        Try
            If ExchangeComboBox.SelectedIndex = 0 Then
                ' RunWorkerAsync throws while the worker is busy, so any earlier run has to finish
                ' first.
                Do While DataWorker.IsBusy
                    Application.DoEvents()
                Loop
                Dim scrip As String = _ScripName
                DataWorker.RunWorkerAsync(scrip)
                ' Pump messages until DoWork has written _dOfferData. The fields below read _dOfferData and
                ' must not run before this loop ends.
                Do While DataWorker.IsBusy
                    System.Windows.Forms.Application.DoEvents()
                Loop
                Dim priceBlock As String
                Dim offerBlock As String

                Try
                    ' Both blocks come from the same raw text. The price markers are the same on
                    ' both exchange branches, but the offer markers differ.
                    offerBlock = Database.getdBlock(_dOfferData, 0, StringTable.om(-339727335) + Database.Separator, StringTable.om(-339727259), String.Empty, False, False, False)
                    priceBlock = Database.getdBlock(_dOfferData, 0, StringTable.om(-339649580), StringTable.om(-339688420), String.Empty, False, False, False)
                    ' The loop below reads indices 0 through 19, so at least 20 fields are needed.
                    ' With fewer, the index error falls into the Catch below.
                    Dim offerFields() As String = offerBlock.Split(","c)
                    Dim dt As New DataTable()
                    dt.Rows.Clear()
                    dt.Columns.Add(New DataColumn(StringTable.om(-339651292), Type.GetType(StringTable.om(-339735689))))
                    dt.Columns.Add(New DataColumn(StringTable.om(-339651309), Type.GetType(StringTable.om(-339735689))))
                    dt.Columns.Add(New DataColumn(StringTable.om(-339651223), Type.GetType(StringTable.om(-339735689))))
                    dt.Columns.Add(New DataColumn(StringTable.om(-339651241), Type.GetType(StringTable.om(-339735689))))
                    ' RowIndex takes the values 0, 4, 8, 12 and 16, giving five rows. Row k takes
                    ' fields 4k to 4k+3, so the third row reads fields 8, 9, 10 and 11. The
                    ' counter and the current row are kept on Database, not in locals.
                    For Database.RowIndex = 0 To 19 Step 4
                        Database.CurrentRow = dt.NewRow
                        Database.CurrentRow.Item(StringTable.om(-339651292)) = offerFields(Database.RowIndex)
                        Database.CurrentRow.Item(StringTable.om(-339651309)) = offerFields(Database.RowIndex + 1)
                        Database.CurrentRow.Item(StringTable.om(-339651223)) = offerFields(Database.RowIndex + 2)
                        Database.CurrentRow.Item(StringTable.om(-339651241)) = offerFields(Database.RowIndex + 3)
                        dt.Rows.Add(Database.CurrentRow)
                    Next
                    DOfferGrid.DataSource = dt

                    _hoverText = scrip + StringTable.om(-339699963) + Format(Now, StringTable.om(-339704733))
                    ' Each total is an aggregate expression evaluated by dt.Compute over the whole
                    ' table, with an empty filter.
                    Dim totReq = CInt(dt.Compute(StringTable.om(-339649760), String.Empty))
                    Dim totMat = CInt(dt.Compute(StringTable.om(-339649743), String.Empty))
                    Dim diff1 As Single = 0.0
                    If totReq > 0 Then
                        ' Percent of the first total not covered by the second. For example,
                        ' totReq 200 and totMat 150 give (200 - 150) / 200 * 100 = 25. It stays 0
                        ' when totReq is not positive, which avoids dividing by zero.
                        diff1 = ((totReq - totMat) / totReq) * 100
                    End If

                    Dim totHReq = CInt(dt.Compute(StringTable.om(-339649790), String.Empty))
                    Dim totHMat = CInt(dt.Compute(StringTable.om(-339649776), String.Empty))
                    Dim diff2 As Single = 0.0
                    ' Measured the other way, against totHMat. For example, totHMat 80 and totHReq
                    ' 60 give (80 - 60) / 80 * 100 = 25. It stays 0 when totHMat is not positive.
                    If totHMat > 0 Then diff2 = ((totHMat - totHReq) / totHMat) * 100
                    ' Only diff1 sets the color: positive gives blue, and zero or negative gives
                    ' red.
                    If diff1 > 0 Then
                        UpdateLabel.ForeColor = System.Drawing.Color.Blue
                    Else
                        UpdateLabel.ForeColor = System.Drawing.Color.Red
                    End If

                    UpdateLabel.Text = StringTable.om(-339649690) + Format(diff1, StringTable.om(-339736699)) + StringTable.om(-339649670) + Format(diff2, StringTable.om(-339730554)) + StringTable.om(-339736249)

                    ' Fields are mapped to the six labels by position. Fewer than six entries
                    ' raise an index error, which the Catch below handles.
                    Dim priceFields() As String = priceBlock.Split("|"c)
                    OpenLabel.Text = priceFields(0)
                    HighLabel.Text = priceFields(1)
                    lblLow.Text = priceFields(2)
                    LtpLabel.Text = priceFields(3)
                    TradeLabel.Text = priceFields(4)
                    VolumeLabel.Text = priceFields(5)
                Catch ex As Exception
                    UpdateLabel.Text = StringTable.om(-339649715) + scrip
                    UpdateLabel.ForeColor = System.Drawing.Color.Red
                    OpenLabel.Text = String.Empty
                    HighLabel.Text = String.Empty
                    lblLow.Text = String.Empty
                    LtpLabel.Text = String.Empty
                    TradeLabel.Text = String.Empty
                    VolumeLabel.Text = String.Empty

                End Try

            Else
                ' Same sequence as the first branch. The differences are the worker, the data
                ' field, the offer markers, the pipe separator for offer fields and the error
                ' prefix. Results still go to DOfferGrid.
                Do While BWC.IsBusy
                    Application.DoEvents()
                Loop
                Dim scrip As String = _ScripName
                BWC.RunWorkerAsync(scrip)
                Do While BWC.IsBusy
                    System.Windows.Forms.Application.DoEvents()
                Loop
                Try
                    Dim priceBlock As String
                    Dim offerBlock As String
                    offerBlock = Database.getdBlock(_cOfferData, 0, StringTable.om(-339725663), StringTable.om(-339650395), String.Empty, False, False, False)
                    priceBlock = Database.getdBlock(_cOfferData, 0, StringTable.om(-339649580), StringTable.om(-339688420), String.Empty, False, False, False)


                    ' Offer fields are split on '|' here, while the first branch splits them on
                    ' ','.
                    Dim offerFields() As String = offerBlock.Split("|"c)
                    Dim dt As New DataTable()
                    dt.Rows.Clear()
                    dt.Columns.Add(New DataColumn(StringTable.om(-339651292), Type.GetType(StringTable.om(-339735689))))
                    dt.Columns.Add(New DataColumn(StringTable.om(-339651309), Type.GetType(StringTable.om(-339735689))))
                    dt.Columns.Add(New DataColumn(StringTable.om(-339651223), Type.GetType(StringTable.om(-339735689))))
                    dt.Columns.Add(New DataColumn(StringTable.om(-339651241), Type.GetType(StringTable.om(-339735689))))
                    For Database.RowIndex = 0 To 19 Step 4
                        Database.CurrentRow = dt.NewRow
                        Database.CurrentRow.Item(StringTable.om(-339651292)) = offerFields(Database.RowIndex)
                        Database.CurrentRow.Item(StringTable.om(-339651309)) = offerFields(Database.RowIndex + 1)
                        Database.CurrentRow.Item(StringTable.om(-339651223)) = offerFields(Database.RowIndex + 2)
                        Database.CurrentRow.Item(StringTable.om(-339651241)) = offerFields(Database.RowIndex + 3)
                        dt.Rows.Add(Database.CurrentRow)
                    Next
                    DOfferGrid.DataSource = dt


                    _hoverText = scrip + StringTable.om(-339699963) + Format(Now, StringTable.om(-339704733))
                    Dim totReq = CInt(dt.Compute(StringTable.om(-339649760), String.Empty))
                    Dim totMat = CInt(dt.Compute(StringTable.om(-339649743), String.Empty))
                    Dim diff1 As Single = 0.0
                    If totReq > 0 Then
                        diff1 = ((totReq - totMat) / totReq) * 100
                    End If

                    Dim totHReq = CInt(dt.Compute(StringTable.om(-339649790), String.Empty))
                    Dim totHMat = CInt(dt.Compute(StringTable.om(-339649776), String.Empty))
                    Dim diff2 As Single = 0.0
                    If totHMat > 0 Then diff2 = ((totHMat - totHReq) / totHMat) * 100
                    If diff1 > 0 Then
                        UpdateLabel.ForeColor = System.Drawing.Color.Blue
                    Else
                        UpdateLabel.ForeColor = System.Drawing.Color.Red
                    End If

                    UpdateLabel.Text = StringTable.om(-339649690) + Format(diff1, StringTable.om(-339736699)) + StringTable.om(-339649670) + Format(diff2, StringTable.om(-339730554)) + StringTable.om(-339736249)

                    Dim priceFields() As String = priceBlock.Split("|"c)
                    OpenLabel.Text = priceFields(0)
                    HighLabel.Text = priceFields(1)
                    lblLow.Text = priceFields(2)
                    LtpLabel.Text = priceFields(3)
                    TradeLabel.Text = priceFields(4)
                    VolumeLabel.Text = priceFields(5)

                Catch ex As Exception
                    ' Uses its own message prefix so the text shows which branch failed.
                    UpdateLabel.Text = StringTable.om(-339650384) + scrip
                    UpdateLabel.ForeColor = System.Drawing.Color.Red
                    OpenLabel.Text = String.Empty
                    HighLabel.Text = String.Empty
                    lblLow.Text = String.Empty
                    LtpLabel.Text = String.Empty
                    TradeLabel.Text = String.Empty
                    VolumeLabel.Text = String.Empty

                End Try
            End If
        Catch ex As Exception
            ' Catches failures outside the inner blocks, such as starting or waiting on a worker,
            ' and shows the exception message.
            UpdateLabel.Text = StringTable.om(-339650424) + ex.Message
            UpdateLabel.ForeColor = System.Drawing.Color.Red
        End Try
        ' Reached on every path because both Catch levels absorb the exception. The timer restarts
        ' only when AutoCheck is ticked.
        ShowButton.Enabled = True
        RefreshTimer.Enabled = AutoCheck.Checked
    End Sub

    Private Sub AutoCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoCheck.CheckedChanged
        ' Index 0 gives 60000 ms and index 2 gives 180000 ms. The interval is set before enabling,
        ' so the next tick uses the current duration.
        RefreshTimer.Interval = 60000 * (DurationComboBox.SelectedIndex + 1)
        RefreshTimer.Enabled = AutoCheck.Checked
    End Sub

    Private Sub DurationComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DurationComboBox.SelectedIndexChanged
        ' Keeps the interval in step with the choice even while automatic refresh is off.
        RefreshTimer.Interval = 60000 * (DurationComboBox.SelectedIndex + 1)
    End Sub

    Private Sub ScripComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScripComboBox.SelectedIndexChanged
        ' Uses the displayed text, which RefreshOffers later passes as the worker argument.
        _ScripName = ScripComboBox.Text
    End Sub

    Private Sub UpdateLabel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpdateLabel.MouseEnter
        ' Nothing to show before the first successful refresh or after a failed one.
        If _hoverText = String.Empty Then Exit Sub
        _savedText = UpdateLabel.Text
        _savedColor = UpdateLabel.ForeColor
        UpdateLabel.Text = _hoverText
        UpdateLabel.ForeColor = System.Drawing.Color.Black
        ' TipLabel is visible only while the pointer is over UpdateLabel.
        TipLabel.Visible = True

    End Sub

    Private Sub UpdateLabel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpdateLabel.MouseLeave
        ' _savedText is cleared on every refresh, so leaving after a refresh does not restore older
        ' text.
        TipLabel.Visible = False
        ' Also skips the restore when MouseEnter exited early without saving anything.
        If _savedText = String.Empty Then Exit Sub
        UpdateLabel.Text = _savedText
        UpdateLabel.ForeColor = _savedColor
    End Sub
End Class
