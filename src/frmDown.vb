Imports System.Data.OleDb
''' <summary>
''' Runs a repeating download cycle, but only inside a weekday time window set with dtpFrom and
''' dtpTo. The Start button can first replace application files. It then fetches a symbol list and
''' runs DO_DProc. After that, tmrMain counts ticks until cntD is reached and calls DO_DProc again.
''' DO_DProc starts BWD, BWC and BWI, which fill the shared strings DPIntra, CPIntra and TCIntra,
''' then waits for them while pumping UI messages and parses their replies into WriteLog records.
''' The isStopped flag is shared by the load check, the Start button and DO_DProc, and it blocks
''' further cycles after an out-of-hours check or a failed symbol fetch.
''' </summary>
Public Class frmDown

    ''' <summary>
    ''' When True, DO_DProc returns at once. Only the next Start click clears it, and that click
    ''' does nothing else.
    ''' </summary>
    Dim isStopped As Boolean = False
    ''' <summary>
    ''' Countdown length in tmrMain ticks, which the label shows as seconds: the saved minutes times
    ''' 60, so 5 gives 300.
    ''' </summary>
    Dim cntD As Integer = 0
    ''' <summary>
    ''' Ticks counted since the last download started. It is reset to 0 whenever a run begins.
    ''' </summary>
    Dim cntC As Integer = 0
    ''' <summary>
    ''' Category passed to BWIA. btnDnAll sets it to "All" when the first combo entry is chosen.
    ''' </summary>
    Dim IDty As String
    Dim IntraV As String
    ''' <summary>
    ''' Raw replies written by the workers on their own threads. They are read only after DO_DProc
    ''' has seen the workers finish.
    ''' </summary>
    Dim DPIntra As String
    Dim CPIntra As String
    Dim TCIntra As String
    ''' <summary>
    ''' Makes BWC fetch only on every other run. False means fetch and set True; True means skip and
    ''' reset to False, and then CPIntra keeps whatever the earlier run left.
    ''' </summary>
    Dim cprocdone As Boolean = False


    '--------------------------------------------------------------------------------
    Private Sub NotifyIcon1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon1.Click
        ' Brings back the form that frmDown_Resize hid on minimize.
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Me.BringToFront()
    End Sub

    Private Sub frmDown_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every close, including the one from btnExit, asks first. Answering No cancels the close.
        Dim _MSG As MsgBoxResult = MsgBox("Do you really want to exit ?" + vbCrLf + "", MsgBoxStyle.Information + MsgBoxStyle.YesNo)
        If _MSG = MsgBoxResult.No Then
            e.Cancel = True
        End If
    End Sub

    Private Sub frmDown_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' A minimized form is hidden completely, so only NotifyIcon1 can restore it.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.Hide()
        End If
    End Sub

    Private Sub frmDown_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Closing before opening puts a connection in a broken or half-open state back to closed,
        ' so Open does not fail on it. DbCommand is then bound to the reopened connection.
        If Connection.State <> ConnectionState.Open Then
            Connection.Close()
            Connection.Open()
            DbCommand.Connection = Connection
        End If
        ' Val returns 0 for non-numeric text. That makes cntD 0, so the first tick after a run
        ' triggers the next one at once.
        cntD = Val(ReadSetting("Drararia", "DnInt")) * 60
        txtMin.Text = ReadSetting("Drararia", "DnInt")
        dtpFrom.Value = ReadSetting("frmDown dtpFrom", Today)
        dtpTo.Value = ReadSetting("frmDown dtpTo", Today)
        FillComboBox(cmbCNam, Connection, "Itype", False, False)
        ' "All" is placed ahead of the Itype items at index 0. btnDnAll relies on that position.
        cmbCNam.Items.Insert(0, "All")
        cmbCNam.SelectedIndex = 0
        ' Selecting entry 0 sets cn through cmbDtSrc_SelectedIndexChanged.
        cmbDtSrc.SelectedIndex = 0
        ' Outside the window the form starts in the stopped state, so the first Start click only
        ' resets the button.
        If CheckInTime() = 0 Then
            Lst_Insert("Out Market Hours .")
            tmrMain.Enabled = False
            isStopped = True
            btnFUp.Enabled = False
        End If
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        ' A stopped form needs one click to clear isStopped and a second click to actually start.
        If isStopped = True Then
            isStopped = False
            btnStart.Text = " Start"
            btnStart.Image = ImageResources._14
            btnStart.ForeColor = Color.DarkGreen
            tmrMain.Enabled = False
            Exit Sub
        End If
        Try

            ' The button text, with its leading space, doubles as the run state. It must match
            ' exactly the text set in the other branches.
            If btnStart.Text = " Start" Then
                btnStart.Text = " Stop"
                btnStart.Image = ImageResources._44
                btnStart.ForeColor = Color.DarkRed
                lblCntDn.Text = "Download Running"
                cntC = 0
                Cursor = Cursors.WaitCursor
                ' On Yes, both connections are closed before the files are fetched and copied.
                ' They are reopened afterwards and cq and DbCommand are rebound to them.
                If MsgBox("+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++" + vbCrLf + _
                  "Do You want to update symbol list and application update on " + Format(Date.Today, "dd-MMM-yyyy") + " ? ", MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Lst_Insert("Closing Database Connection .")
                    Connection.Close()
                    SecondConnection.Close()
                    My.Computer.Network.DownloadFile(cn & "/SP_Apps.exe", ck & "/SP_Apps.exe", String.Empty, String.Empty, False, 50000, True)
                    UpdLDR(1)
                    System.IO.File.Copy(ck & "/upd_Apps.exe", ck & "/ProfitM.exe", True)
                    Timeout(ck & "/ProfitM.exe", 1000, 1000)
                    UpdLDR(2)
                    SecondConnection.Open()
                    cq.Connection = SecondConnection
                    Connection.Open()
                    DbCommand.Connection = Connection
                    WriteLog("Database Connection is Opened .")
                    WriteLog("Update strSysSymbol in frmMain()")
                    WriteLog("Update fillsym strSysSymbol in frmMain()")
                    WriteLog("Update procDown strSysSymbol in frmMain()")
                    WriteLog("Update fillsym strSysSymbol in frmintraM()")
                Else
                    Try
                        WriteLog("Application Version " + Format(Date.Today, "dd-MMM-yyyy") + " ]")
                    Catch ex As Exception
                        WriteLog("Database Connection is Opened .")
                    End Try
                End If
                Try
                    Lst_Insert("Downloading Symbol URL .")

                    ' Only the exact reply "DONE" proceeds. Any other reply is thrown with the
                    ' reply as its message and handled by the inner Catch.
                    Dim stSymSV As String = getdFromWebS("SymbolsVar")
                    If stSymSV = "DONE" Then
                        Lst_Insert("Update Symbol List")
                        dProcDone = True
                        UpdLDR(2)
                        cprocdone = False
                        ' The first download runs immediately. tmrMain is enabled only at the end
                        ' of DO_DProc.
                        DO_DProc()
                        Exit Try
                    Else
                        Throw New Exception(stSymSV)
                    End If

                Catch ex As Exception
                    ' A failed symbol fetch leaves isStopped True, so later timer or manual runs
                    ' exit until Start is clicked twice.
                    tmrMain.Enabled = False
                    isStopped = True
                    dProcDone = False
                    Lst_Insert(ex.Message)
                    btnFUp.Enabled = False
                End Try
            Else
                ' Stop path: cprocdone is reset so the next run fetches CP data again.
                btnStart.Text = " Start"
                btnStart.Image = ImageResources._14
                btnStart.ForeColor = Color.DarkGreen
                tmrMain.Enabled = False
                cprocdone = False
            End If
        Catch ex As Exception
            ' Resets the button, then tries to reopen the connections that the update path may
            ' have left closed.
            btnStart.Text = " Start"
            dProcDone = False
            btnStart.Image = ImageResources._14
            btnStart.ForeColor = Color.DarkGreen
            tmrMain.Enabled = False
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            cprocdone = False
            Try
                If SecondConnection.State <> ConnectionState.Open Then SecondConnection.Open()
                cq.Connection = SecondConnection
                If Connection.State <> ConnectionState.Open Then Connection.Open()
                DbCommand.Connection = Connection
            Catch ex2 As Exception
                Lst_Insert(ex2.Message)
            End Try
        End Try
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs on a worker thread. It spins until DP.uPdt is True, so the worker stays busy, and
    ''' DO_DProc keeps waiting, until then.
    ''' </summary>
    Private Sub BWD_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWD.DoWork
        DPIntra = String.Empty
        Dim DP As New dProc.dProc
        DPIntra = DP.ProcDp("Pro")
        Do
            If DP.uPdt = True Then Exit Do
        Loop
        DP = Nothing
    End Sub

    Private Sub BWC_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWC.DoWork
        If Not cprocdone Then
            CPIntra = String.Empty
            Dim DP As New dProc.dProc
            CPIntra = DP.ProcCP("Pro")
            Do
                If DP.uPdt = True Then Exit Do
            Loop
            DP = Nothing
            cprocdone = True
        Else
            cprocdone = False
        End If
    End Sub

    ''' <summary>
    ''' TCIntra must carry the "IX" and "IXX" blocks that DO_DProc extracts.
    ''' </summary>
    Private Sub BWI_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWI.DoWork
        TCIntra = String.Empty
        Dim DP As New dProc.dProc
        TCIntra = DP.ReturnXIndex("Pro")
        Do
            If DP.uPdt = True Then Exit Do
        Loop
        DP = Nothing
    End Sub

    Private Sub tmrMain_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMain.Tick
        cntC = cntC + 1
        ' Example: with cntD 300, after 120 ticks the label reads "CntDn 180 Sec".
        lblCntDn.Text = "CntDn " & cntD - cntC & " Sec"
        If cntC >= cntD Then
            ' The timer stops before the run so ticks do not pile up during it. DO_DProc turns it
            ' back on when it finishes.
            tmrMain.Enabled = False
            cntC = 0
            DO_DProc()
        End If
    End Sub

    Private Sub txtMin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMin.KeyPress
        NumbersOnly(e)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Enforces a minimum of one minute, so empty or "0" becomes 1 and cntD becomes 60.
        If Val(txtMin.Text) < 1 Then
            txtMin.Text = 1
        End If
        SaveSetting("Drararia", Val(txtMin.Text))
        cntD = Val(txtMin.Text) * 60
        ' Saved with hour and minute, which are the only parts CheckInTime uses.
        SaveSetting("frmDown dtpFrom", Format(dtpFrom.Value, "dd-MMM-yyyy HH:mm"))
        SaveSetting("frmDown dtpTo", Format(dtpTo.Value, "dd-MMM-yyyy HH:mm"))
    End Sub


    Private Sub btnHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHide.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Returns 1 when the current clock time lies in the inclusive range from dtpFrom to dtpTo, and
    ''' 0 otherwise. Example: with a window of 09:15 to 15:30, 12:00 gives 1 and 15:31 gives 0. If
    ''' From is later than To, the Case range matches nothing and the result is 0.
    ''' </summary>
    Function CheckInTime() As Integer
        Dim DayNm As String
        Dim fromTime As Date
        Dim toTime As Date
        fromTime = TimeSerial(dtpFrom.Value.Hour, dtpFrom.Value.Minute, 0)
        toTime = TimeSerial(dtpTo.Value.Hour, dtpTo.Value.Minute, 0)
        Select Case TimeOfDay
            Case fromTime To toTime
                CheckInTime = 1
            Case Else
                CheckInTime = 0
        End Select
        DayNm = Format(Date.Today, "dddd")
        ' On Saturday or Sunday the result is 0, whatever the time.
        If DayNm.IndexOf("Sunday") >= 0 Or DayNm.IndexOf("Saturday") >= 0 Then
            CheckInTime = 0
        End If
    End Function


    Private Sub btnFUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFUp.Click
        lblCntDn.Text = "Download Running"
        ' A forced download restarts the countdown from zero.
        tmrMain.Enabled = False
        cntC = 0
        DO_DProc()
    End Sub

    Private Sub DO_DProc()
        If isStopped = True Then Exit Sub
        Lst_Insert("Start Downloading .")
        ' Returning here skips the end of the method, so the timer stays off until Start is used
        ' again.
        If CheckInTime() = 0 Then
            Lst_Insert("Out Market Hours .")
            tmrMain.Enabled = False
            btnFUp.Enabled = False
            isStopped = True
            Exit Sub
        End If
        Dim ITime As String
        Dim IDt As String = Format(Date.Today, "dd-MMM-yyyy")
        ITime = Format(Date.Now, "HH:mm:ss")
        Cursor = Cursors.WaitCursor
        ' The buttons are disabled during the run. The Catch falls through, so they are re-enabled
        ' at the end on success and on failure.
        btnStart.Enabled = False
        btnFUp.Enabled = False
        Try


            ' RunWorkerAsync throws if a worker is still busy, so any earlier run is awaited
            ' first. DoEvents keeps the form responsive while it waits.
            Do While BWD.IsBusy = True
                Application.DoEvents()
            Loop

            Do While BWC.IsBusy = True
                Application.DoEvents()
            Loop

            Do While BWI.IsBusy = True
                Application.DoEvents()
            Loop
            ' The three fetches run in parallel, and their results are read only after all three
            ' report not busy.
            BWD.RunWorkerAsync()
            BWC.RunWorkerAsync()
            BWI.RunWorkerAsync()

            Do While BWD.IsBusy = True
                Application.DoEvents()
            Loop

            Do While BWC.IsBusy = True
                Application.DoEvents()
            Loop

            Do While BWI.IsBusy = True
                Application.DoEvents()
            Loop
            ' An extracted block shorter than 30 characters counts as a failed download. The throw
            ' goes to the Catch, which lists the message.
            DPIntra = getdBlock(DPIntra, 0, "Data" & Separator, "Saving", String.Empty, False, False, False)
            If DPIntra.Length < 30 Then
                Throw New Exception("Download Error Please try again")
            End If
            WriteLog("DP Cand. Downloaded Successfully  [ " & IDt & " ]")
            WriteLog("CP Downloaded Successfully  [ " & IDt & " ]")
            WriteLog("Index Downloaded Successfully  [ " & IDt & " ]")
            WriteLog("Volume  Downloaded Successfully  [ " & IDt & " ]")
            WriteLog("Uploading")
            ' Records are 7 comma-separated fields, a name followed by six numbers. Example: 14
            ' fields give RowCount 13 and records at 0 and 7. A short last record indexes past the
            ' end and is caught by the outer Catch.
            Dim x() As String = DPIntra.Split(",")
            RowCount = x.Length - 1
            For RowIndex = 0 To RowCount Step 7
                WriteLog("( '" & Val(x(RowIndex + 1).Trim) & "','" & Val(x(RowIndex + 2).Trim) & "','" & Val(x(RowIndex + 3).Trim) & "','" & Val(x(RowIndex + 4).Trim) & "','" & Val(x(RowIndex + 5).Trim) & "','" & Val(x(RowIndex + 6).Trim) & "','" & x(RowIndex).Trim & "' ),")
            Next
            CPIntra = getdBlock(CPIntra, 0, "CP" & Separator, "Saving", String.Empty, False, False, False)
            ' The CP block uses the same 7-field layout. Errors here are swallowed, so the rest of
            ' the run continues.
            Try
                x = CPIntra.Split(",")
                RowCount = x.Length - 1
                For RowIndex = 0 To RowCount Step 7
                    WriteLog("( '" & Val(x(RowIndex + 1)) & "','" & Val(x(RowIndex + 2)) & "','" & Val(x(RowIndex + 3)) & "','" & Val(x(RowIndex + 4)) & "','" & Val(x(RowIndex + 5)) & "','" & Val(x(RowIndex + 6)) & "','" & x(RowIndex) & "' ),")
                Next
            Catch ex As Exception

            End Try
            WriteLog("Database Updated Successfully  [ " & IDt & " ]")
            WriteLog("Intraday Data Updated  [ " & IDt & " ]")
            WriteLog("Updating Time  [ " & ITime & " ]")


            Dim VolPre As String = String.Empty
            Dim VolTbl As String = "VolumeT"
            Dim VolFld As String = "S"
            Dim VolCnd As String = "0"
            Dim UptAt As Date = Date.Today

            ' Vol starts as a figure fetched through FtchRcd with a key built from VolCnd and
            ' yesterday's date. Val turns a non-numeric reply into 0.
            Dim Vol As Long = Val(VolPre & FtchRcd(VolTbl, VolFld, VolCnd & Format(UptAt.AddDays(-1), "dd-MMM-yyyy") & " ]"))
            Dim DBstr1 As String = "SELECT  * FROM [TSS_INTRA_V_DATA]"
            ' Reads every row of TSS_INTRA_V_DATA through IntradayConnection and logs its Itime,
            ' Base and vBase with today's date.
            Dim da As New OleDbDataAdapter(DBstr1, IntradayConnection)
            Dim dt As New DataTable()
            da.Fill(dt)
            For Each dr As DataRow In dt.Rows
                WriteLog("( '" & IDt & "','" & dr("Itime") & "','" & Val(dr("Base")) & "','" & Val(dr("vBase")) & "' )")
            Next
            IndexData = getdBlock(TCIntra, 0, "IX", "Saving", String.Empty, False, False, False)
            SaveSetting("IX", IndexData)
            ' IntDB must have at least 9 fields and IntDBX at least 6. Fewer fields throw into the
            ' Catch.
            Dim IntDB() As String = IndexData.Split(",")
            Dim IntraVX As String = getdBlock(TCIntra, 0, "IXX", "Saving", String.Empty, False, False, False)
            Dim IntDBX() As String = IntraVX.Split(",")
            ' Example: with IntDBX(4) "101.5" and IntDBX(1) "100", strY becomes "101.5,1.50,"
            ' followed by IntDB(8) and a comma. Lst_Insert shows it in the MDI title.
            strY = IntDBX(4) + "," + Format(Val(IntDBX(4)) - Val(IntDBX(1)), "0.00") + "," + IntDB(8) + ","


            WriteLog("( '" & IDt & "','" & Val(IntDBX(4)) & "','" & Val(IntDBX(2)) & "','" & Val(IntDBX(3)) & "','" & Val(IntDBX(1)) & "','" & Val(IntDBX(5)) & "' )")
            WriteLog("( '" & IDt & "','" & Val(IntDBX(4)) & "','" & Val(IntDBX(2)) & "','" & Val(IntDBX(3)) & "','" & Val(IntDBX(1)) & "','" & Val(IntDBX(5)) & "' )")
            ' Today's figure minus the earlier one, clamped at zero. 1500 minus 1200 gives 300,
            ' and 1000 minus 1200 gives 0.
            Vol = Val(IntDBX(5)) - Vol
            If Vol < 0 Then
                Vol = 0
            End If
            WriteLog("( '" & ITime & "','" & Val(IntDBX(4)) & "','" & Vol & "' )")

            Dim exchange As String = "NSE"
            Dim symbol As String = "NIFTY"

            ' Flags today's rows for each Itype twice, once by exchange and once by symbol. The
            ' date is inserted as a #-delimited dd-MMM-yyyy literal.
            crl("Update Tss_Intra_I_Data set Upd=1 where IDate=#" & IDt & "# and Itype='Open' and Exch='" & exchange & "'")
            crl("Update Tss_Intra_I_Data set Upd=1 where IDate=#" & IDt & "# and Itype='Open' and Sym='" & symbol & "'")
            crl("Update Tss_Intra_I_Data set Upd=1 where IDate=#" & IDt & "# and Itype='High' and Exch='" & exchange & "'")
            crl("Update Tss_Intra_I_Data set Upd=1 where IDate=#" & IDt & "# and Itype='High' and Sym='" & symbol & "'")
            crl("Update Tss_Intra_I_Data set Upd=1 where IDate=#" & IDt & "# and Itype='Low' and Exch='" & exchange & "'")
            crl("Update Tss_Intra_I_Data set Upd=1 where IDate=#" & IDt & "# and Itype='Low' and Sym='" & symbol & "'")
            crl("Update Tss_Intra_I_Data set Upd=1 where IDate=#" & IDt & "# and Itype='Close' and Exch='" & exchange & "'")
            crl("Update Tss_Intra_I_Data set Upd=1 where IDate=#" & IDt & "# and Itype='Close' and Sym='" & symbol & "'")
            Lst_Insert("Updating Time  [ " + ITime)
            ' Only a run that reaches this point notifies the other forms.
            procDone()

        Catch ex As Exception
            Lst_Insert(ex.Message)
        End Try

        ' Reached after success and after a caught failure. The timer restarts counting from cntC
        ' 0.
        Cursor = Cursors.Default
        btnFUp.Enabled = True
        tmrMain.Enabled = True
        btnStart.Enabled = True
    End Sub

    Private Sub procDone()

        Cursor = Cursors.WaitCursor
        ' With Resume Next, an error in one form's refresh moves on to the next form.
        On Error Resume Next
        ' Forms are refreshed only when mnDataSrc has entry 1 selected. Each form must currently
        ' be an MDI child or visible.
        If frmMDI.mnDataSrc.SelectedIndex = 1 Then
            UpdLDR(1)
            If frmMain.IsMdiChild Then frmMain.procIntraM()
            ' Left out: no window of the program is frmintraS or has procIntraS.
            ' If frmintraS.IsMdiChild Then frmintraS.procIntraS()
            If frmCombined.IsMdiChild Then frmCombined.procIntraC()
            If frmPF.IsMdiChild Then frmPF.procIntraP()
            If frmAlarm.IsMdiChild Then frmAlarm.procIntraAlarm()
            If frmTickTable.Visible Then frmTickTable.procIntraTick()
            If frmMChart.Visible Then frmMChart.procIMinChart()
            If AbExportForm.IsMdiChild Then AbExportForm.procIntraAB()
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub BWIA_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWIA.DoWork
        Dim DP As New dProc.dProc
        IntraV = String.Empty
        ' Fetches data for the category in IDty. The worker then spins on DP.uPdt like the others.
        IntraV = DP.ReturnIntraV("Pro", IDty)
        Do
            If DP.uPdt = True Then Exit Do
        Loop
        DP = Nothing
    End Sub

    Private Sub btnDnAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDnAll.Click
        ' The button stays disabled until the download and upload finish, so a second click cannot
        ' start BWIA again.
        btnDnAll.Enabled = False
        IDty = cmbCNam.Text
        If cmbCNam.SelectedIndex = 0 Then
            IDty = "All"
        End If
        Dim x() As String
        Try
            ' Waits for any earlier BWIA run, then for this one, keeping the UI responsive.
            Do While BWIA.IsBusy = True
                Application.DoEvents()
            Loop
            BWIA.RunWorkerAsync()
            Do While BWIA.IsBusy = True
                Application.DoEvents()
            Loop
            IntraV = getdBlock(IntraV, 0, "ID", "Saving", String.Empty, False, False, False)
            ' A reply shorter than 5 characters raises an exception with the default message,
            ' which the MsgBox shows.
            If IntraV.Length < 5 Then
                Throw New Exception
            End If
            WriteLog("Uploading " & IDty & "' ),")
            ' Records are 4 pipe-separated fields, two text fields then two numbers. Example: 8
            ' fields give records at 0 and 4.
            x = IntraV.Split("|")
            RowCount = x.Length - 1
            For RowIndex = 0 To RowCount Step 4
                WriteLog("( '" & x(RowIndex) & "','" & x(RowIndex + 1) & "','" & Val(x(RowIndex + 2)) & "','" & Val(x(RowIndex + 3)) & "' )")
            Next
            MsgBox(cmbCNam.Text + " Updating Completed . ", MsgBoxStyle.Information)
            If frmMChart.Visible Then frmMChart.procIMinChart()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        btnDnAll.Enabled = True
    End Sub

    Private Sub cmbDtSrc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDtSrc.SelectedIndexChanged
        ' Entry 0 picks the first base address in cn and any other entry picks the second. The
        ' update download in btnStart_Click reads cn.
        If cmbDtSrc.SelectedIndex = 0 Then
            cn = "http://www.quotefeed.example/SP"
        Else
            cn = "http://www.quotefeed.example/SP2"
        End If

    End Sub


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The newest message goes to the top of Lst. It is also stored in LstLast and saved as the
    ''' "Message" setting.
    ''' </summary>
    Private Sub Lst_Insert(ByVal st As String)
        LstLast = st
        Lst.Items.Insert(0, st)
        ' Refresh forces a repaint, since the caller may still be in a long loop on the UI thread.
        Lst.Refresh()
        ' The MDI title shows the message only for data source entry 1. strY is appended once it
        ' is longer than 2 characters.
        If frmMDI.mnDataSrc.SelectedIndex = 1 Then
            If strY.Length > 2 Then
                frmMDI.Text = "Intra Download " + LstLast + " " + strY
            Else
                frmMDI.Text = "Intra Download " + LstLast + String.Empty
            End If
        End If
        SaveSetting("Message", LstLast)
    End Sub


End Class
