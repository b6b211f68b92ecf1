' Exports price rows from the database as delimited text: one file per day over a date range, one
' file for a single scrip, or one file of intraday rows. Each start handler copies control values
' into form fields, starts a BackgroundWorker whose DoWork calls the matching export method, then
' pumps Application.DoEvents until the worker finishes. The worker methods take their dates, flags
' and scrip name from those fields, build text starting with the gCRRVALDes header, end each row
' with Database.Separator, and pass the result to Database.crrSqlCsv. The start date and the
' sector checkbox are kept between sessions through Database.SaveSetting and ReadSetting.
Imports dProc.General
Imports System.ComponentModel
Imports dProc.Data

Imports OleDb = System.Data.OleDb

Public Class AbExportForm

#Region "Variable"
    ''' <summary>
    ''' Set by btnExAll_Click and cleared by AbExIntra when it is used, so a later intraday run,
    ''' such as one from procIntraAB, falls back to gSQL7.
    ''' </summary>
    Dim exportChosenScrip As Boolean = False
    Dim ScriptName As String
    Dim chosenScrip As String
    ''' <summary>
    ''' The fields below hold control values captured on the UI thread before a worker starts, so
    ''' the export methods run from them.
    ''' </summary>
    Dim directExport As Boolean
    Dim useAdjusted As Boolean
    Dim ExFrom As Date
    Dim ExTo As Date
    Dim ExSector As Boolean
#End Region
#Region "Form Event"
    ''' <summary>
    ''' Stores chkSector here so that frmAB_Load can restore it the next time the form opens.
    ''' </summary>
    Private Sub frmAB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Database.SaveSetting("chkSector", chkSector.Checked)
    End Sub

    Private Sub frmAB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The order of cmbBCat's items sets the two-digit prefix that ExportDateRange adds to
        ' sector names.
        Database.FillComboBox(cmbBCat, Database.Connection, "Select * From TblScripVal", False, False)
        Database.FillComboBox(cmbCNam, Database.Connection, "Select * From TblScripVal", False, False)
        Database.FillComboBox(cmbECNam, Database.Connection, "Select * From TblScripVal", False, False)
        ' Inserted at index 0 so that SelectedIndex = 0 below selects it. The export handlers turn
        ' it into the "<ALL SCRIPT>" marker.
        cmbCNam.Items.Insert(0, "<All Script>")
        cmbECNam.Items.Insert(0, "<All Script>")
        Try
            ' The saved value may be missing or not a date. A CDate failure falls back to today.
            dtpFrom.Value = CDate(Database.ReadSetting("dtpFrom", Today))
        Catch ex As Exception
            dtpFrom.Value = Today
        End Try

        dtpTo.Value = Today
        cmbCNam.SelectedIndex = 0
        cmbECNam.SelectedIndex = 0

        chkSector.Checked = CBool(Database.ReadSetting("chkSector", "False"))

        ' These controls are enabled only for data source index 1. Otherwise they keep their
        ' designer state.
        If frmMDI.mnDataSrc.SelectedIndex = 1 Then
            chkABAuto.Enabled = True
            btnExAll.Enabled = True
            cmbCNam.Enabled = True
        End If

        ' AppPath is joined without a separator, so it is expected to end with one.
        Dim tDir As String = Database.AppPath & "Temp"
        If Not (IO.Directory.Exists(tDir)) Then
            IO.Directory.CreateDirectory(tDir)
        End If
    End Sub
#End Region
#Region "Backgroundworker"
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

#Region "Intra"
    Private Sub bwAbIntra_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwAbIntra.DoWork
        AbExIntra()
    End Sub
    ''' <summary>
    ''' Re-enables btnExAll, which both intraday start paths disable.
    ''' </summary>
    Private Sub bwAbIntra_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwAbIntra.RunWorkerCompleted
        lblDet.Text = "IMPORT FINISHED: " & Database.AppPath & ""
        btnExAll.Enabled = True
    End Sub
#End Region
#Region "BWAbEOD"
    Private Sub BWAbEOD_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWAbEOD.DoWork
        ExportDateRange()
    End Sub

    Private Sub BWAbEOD_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BWAbEOD.ProgressChanged
        lblDet.Text = e.ProgressPercentage & e.UserState
    End Sub

    Private Sub BWAbEOD_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWAbEOD.RunWorkerCompleted
        lblDet.Text = "IMPORT FINISHED: " & Database.AppPath & ""
    End Sub

#End Region
#End Region
#Region "Function"
    ''' <summary>
    ''' Disabling the button blocks a second start. If neither option is checked, nothing runs and
    ''' the button is simply re-enabled.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click
        btnExport.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        directExport = chkDirect.Checked
        ExFrom = dtpFrom.Value
        ExTo = dtpTo.Value
        ExSector = chkSector.Checked

        If optFrom.Checked = True Then
            BWAbEOD.RunWorkerAsync()
            ' Waits here while still handling messages, so ProgressChanged and RunWorkerCompleted
            ' fire before the cursor and button are restored.
            Do While BWAbEOD.IsBusy
                Application.DoEvents()
            Loop

        ElseIf optScrip.Checked = True Then
            chosenScrip = cmbECNam.Text
            If cmbECNam.Text = "<All Script>" Then chosenScrip = "<ALL SCRIPT>"
            useAdjusted = chkAdjust.Checked
            bwCEOD.RunWorkerAsync()
            Do While bwCEOD.IsBusy
                Application.DoEvents()
            Loop
        End If
        Me.Cursor = Cursors.Default

        btnExport.Enabled = True

    End Sub
#Region "Backtest"


    ''' <summary>
    ''' Writes one file per day from ExFrom to ExTo, optionally adding sector rows, and names each
    ''' file with the date in gDTFRM format.
    ''' </summary>
    Private Sub ExportDateRange()
        ' A return of 9 from crrConDialog ends the export before any query runs.
        If Database.crrConDialog(True, True) = 9 Then Exit Sub
        Dim strFDTE As String
        Dim lastExportedDate As String
        Dim r As DataRow
        Dim i As Integer
        Dim strData As String
        Dim strQ As String
        Dim ds As New DataTable
        Dim dsS As New DataTable
        Dim strDTES As String = Nothing
        ' Counts days inclusively. For ExFrom on the 1st and ExTo on the 3rd, DateDiff gives 2, so
        ' DiffDays is 3. If ExTo is before ExFrom, the loop does not run.
        Dim DiffDays As Integer = DateAndTime.DateDiff(DateInterval.Day, ExFrom, ExTo) + 1

        Dim Da As OleDb.OleDbDataAdapter

        Dim dA2 As OleDb.OleDbDataAdapter
        For xDay As Integer = 1 To DiffDays
            ' strFDTE goes into the SQL date literal. strDTES names the output file and becomes
            ' the saved start date.
            strFDTE = Format(ExFrom.AddDays(xDay - 1), "dd-MMM-yyyy")
            strDTES = Format(ExFrom.AddDays(xDay - 1), gDTFRM)

            strData = String.Empty
            ' Both tables are reused for every day, so they are cleared to stop rows carrying over
            ' from the previous day.
            ds.Clear()
            dsS.Clear()

            ' gSQL2 is expected to end with an opening quote, which this line closes after the
            ' date.
            strQ = gSQL2 & strFDTE & "' Order by Id"


            strData = gCRRVALDes & Database.Separator

            Da = New OleDb.OleDbDataAdapter(strQ, Database.Connection)
            Da.Fill(ds)

            ' A day with fewer than three rows produces no file and no progress report.
            If ds.Rows.Count < 3 Then
                Database.crrConDialog(1)
            Else

                ' Records the last day that produced a file. It is saved as the start date at the
                ' end.
                lastExportedDate = strDTES

                For Each r In ds.Rows
                    ' Columns 0 and 6 are written as they are, column 1 as a date, and columns 2
                    ' to 5 with gMfVal.
                    For i = 0 To 6

                        If i = 1 Then
                            '' date
                            strData = strData & Format(r(i), "dd-MMM-yyyy") & gDC
                        ElseIf i = 0 Or i = 6 Then
                            strData = strData & r(i) & gDC
                        Else
                            'val
                            strData = strData & Format(r(i), gMfVal) & gDC
                        End If
                    Next
                    ' Removes the trailing gDC. Cutting one character assumes gDC is one character
                    ' long.
                    strData = strData.Substring(0, strData.Length - 1)
                    strData = strData & Database.Separator

                Next
                If ExSector Then
                    ' Sector
                    strQ = gSQL1 & strFDTE & "' Order by Id"
                    dA2 = New OleDb.OleDbDataAdapter(strQ, Database.Connection)
                    dA2.Fill(dsS)
                    For Each r In dsS.Rows
                        For i = 0 To 6

                            If i = 1 Then
                                '' date
                                strData = strData & Format(r(i), "dd-MMM-yyyy") & gDC
                            ElseIf i = 0 Or i = 6 Then
                                strData = strData & r(i) & gDC
                            Else
                                'val
                                strData = strData & Format(r(i), gMfVal) & gDC
                            End If
                        Next
                        strData = strData.Substring(0, strData.Length - 1)
                        strData = strData & Database.Separator

                    Next
                    'Tfsec
                    For Database.RowIndex = 0 To cmbBCat.Items.Count - 1

                        ' For the item at index k, every Separator followed by its name becomes
                        ' Separator, then k+1 as two digits, then TFSEC, then the name. For
                        ' example, index 0 "Bank" gives "01TFSECBank".
                        strData = strData.Replace(Database.Separator & cmbBCat.Items(Database.RowIndex), Database.Separator & Format(Database.RowIndex + 1, "0#") & "TFSEC" & cmbBCat.Items(Database.RowIndex))

                    Next
                End If
                ' Cutting two characters removes the final Separator, assuming it is two
                ' characters long.
                strData = strData.Substring(0, strData.Length - 2)
                Database.crrSqlCsv(strData, strDTES, directExport)

                ' Percentage of days processed. Day 2 of 4 reports 50.
                BWAbEOD.ReportProgress(CInt((xDay / DiffDays) * 100), ("Processing AB: " & strDTES & "% done"))

            End If
        Next
        ' Skipped when no day produced a file, so the saved start date then stays unchanged.
        If lastExportedDate IsNot Nothing Then Database.SaveSetting("dtpFrom", lastExportedDate.Replace("TFSEC", "TFsector"))
    End Sub

    ''' <summary>
    ''' Writes every row for chosenScrip to one file named after the scrip. useAdjusted chooses
    ''' gSQL5 as the table, otherwise gSQL4.
    ''' </summary>
    Private Sub ExportScrip()
        If Database.crrConDialog(False, True) = 9 Then Exit Sub
        Dim ds As New DataTable
        Dim da As OleDb.OleDbDataAdapter
        Dim r As DataRow
        Dim i As Integer
        Dim strData As String
        Dim strQ As String
        Dim strq2 As String
        ds.Clear()

        strData = String.Empty
        strQ = gSQL5
        If useAdjusted = False Then
            strQ = gSQL4

        End If

        ' Doubling single quotes keeps a name such as O'Neil inside the SQL string literal.
        strq2 = "Select* from " & strQ & " Where SCRIPNAME ='" & chosenScrip.Replace("'", "''") & "' Order by Id"

        strData = gCRRVALDes & Database.Separator

        da = New OleDb.OleDbDataAdapter(strq2, Database.Connection)
        da.Fill(ds)

        ' With fewer than three rows, no file is written.
        If ds.Rows.Count < 3 Then
            Exit Sub
        End If
        For Each r In ds.Rows
            For i = 0 To 6

                If i = 1 Then
                    '' date
                    strData = strData & Format(r(i), "dd-MMM-yyyy") & gDC
                ElseIf i = 0 Or i = 6 Then
                    strData = strData & r(i) & gDC

                Else
                    'val
                    strData = strData & Format(r(i), gMfVal) & gDC
                End If
            Next
            strData = strData.Substring(0, strData.Length - 1)
            strData = strData & Database.Separator
        Next
        strData = strData.Substring(0, strData.Length - 2)
        Database.crrSqlCsv(strData, chosenScrip, directExport)

    End Sub

    Private Sub bwCEOD_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwCEOD.DoWork
        ExportScrip()
    End Sub

    Private Sub bwCEOD_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwCEOD.RunWorkerCompleted
        lblDet.Text = "IMPORT FINISHED: " & Database.AppPath & ""
    End Sub

    Private Sub bwCEOD_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwCEOD.ProgressChanged
        lblDet.Text = e.ProgressPercentage & e.UserState
    End Sub
    ''' <summary>
    ''' Reads intraday rows over IntradayConnection and writes Ticker, date, time, Open and Close
    ''' for each row to a file named with today's date.
    ''' </summary>
    Public Sub AbExIntra()
        If Database.crrConDialog(True, True) = 9 Then Exit Sub
        Dim da As OleDb.OleDbDataAdapter
        Dim ds As New DataTable
        Dim r As DataRow
        ds.Clear()
        Dim strdate As String = Format(Today, gDTFRM)
        Dim strData As String = gCRRVALDes & Database.Separator
        Dim sqlcmd As String = gSQL7

        If exportChosenScrip = True Then
            exportChosenScrip = False
            ' Doubling "]" keeps the scrip name inside the bracketed table identifier.
            sqlcmd = "SELECT * FROM [Intraday" & ScriptName.Replace("]", "]]") & "2012] Order by Date Desc,ID Desc"
        End If

        da = New OleDb.OleDbDataAdapter(sqlcmd, Database.IntradayConnection)
        da.Fill(ds)

        ' With fewer than five rows, nothing is written.
        If ds.Rows.Count < 5 Then
            Exit Sub
        End If
        For Each r In ds.Rows
            strData = strData & r("Ticker") & gDC & Format(DateValue(CDate(r("Date Time"))), "dd-MMM-yyyy") & gDC & Format(TimeValue(CDate(r("Date Time"))), gTMF) & gDC & r("Open") & gDC & r("Close") & Database.Separator
        Next
        strData = strData.Substring(0, strData.Length - 2)

        Database.crrSqlCsv(strData, strdate, directExport)

    End Sub
#End Region

#Region "Procintraab"
    ''' <summary>
    ''' Runs only in auto mode. It waits for any earlier run, then starts a new one and waits again,
    ''' so calls never overlap.
    ''' </summary>
    Public Sub procIntraAB()
        If chkABAuto.Checked Then
            While bwAbIntra.IsBusy
                Application.DoEvents()
            End While
            btnExAll.Enabled = False
            directExport = chkDirect.Checked
            Me.bwAbIntra.RunWorkerAsync()
            While bwAbIntra.IsBusy
                Application.DoEvents()
            End While
        End If
    End Sub
#End Region

#End Region

    ''' <summary>
    ''' Handles chkABAuto. Auto mode resets both dates to today, locks the manual export controls
    ''' and unchecks chkSector. Leaving auto mode does the reverse.
    ''' </summary>
    Private Sub chkSector_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkABAuto.CheckedChanged
        dtpFrom.Value = Today
        dtpTo.Value = Today
        dtpFrom.Enabled = chkABAuto.Checked = False
        dtpTo.Enabled = chkABAuto.Checked = False
        cmbECNam.Enabled = chkABAuto.Checked = False
        btnExport.Enabled = chkABAuto.Checked = False
        chkSector.Enabled = chkABAuto.Checked = False
        chkSector.Checked = Not chkABAuto.Checked
        chkDirect.Enabled = chkABAuto.Checked = False
        optFrom.Enabled = chkABAuto.Checked = False
        optScrip.Enabled = chkABAuto.Checked = False
    End Sub

    Private Sub btnRules_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRules.Click
        ' Enlarges the form to 490 pixels, centres it vertically on the primary screen and moves
        ' lblDet into the added space.
        Me.Height = 490
        Me.Top = CInt((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        lblDet.Top = 422
        lblDet.BringToFront()
    End Sub
    'Select scrip form list dBase
    Private Sub btnExAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExAll.Click
        ' The flag and ScriptName are set before the worker starts, because AbExIntra reads them
        ' on the worker thread.
        exportChosenScrip = True
        ScriptName = cmbCNam.Text
        If cmbCNam.Text = "<All Script>" Then ScriptName = "<ALL SCRIPT>"
        While bwAbIntra.IsBusy
            Application.DoEvents()
        End While
        btnExAll.Enabled = False
        directExport = chkDirect.Checked
        bwAbIntra.RunWorkerAsync()
        While bwAbIntra.IsBusy
            Application.DoEvents()
        End While

    End Sub
    ''' <summary>
    ''' chkAdjust only affects the scrip export through useAdjusted, so it is shown only for that
    ''' option.
    ''' </summary>
    Private Sub optScrip_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optScrip.CheckedChanged
        chkAdjust.Visible = optScrip.Checked
    End Sub
End Class
