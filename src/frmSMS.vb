''' <summary>
''' Lets a logged-in user add, list, remove one of, and clear price-threshold entries held on a
''' server, each sent as a prefixed text request through Database.getdFromWebS whose reply must
''' contain "OK". Add, remove and clear all end by clicking the refresh button in code, so the grid
''' is rebuilt from the server after every change, whether it worked or not. Refresh parses the
''' reply into the form-level table dtAlarm, whose columns are created once on load. It also saves
''' the summary counts as settings so the labels show the last known values on the next load.
''' </summary>
Public Class frmSMS

    ''' <summary>
    ''' Created empty with the form. Its columns are added only in Load, and each refresh that gets
    ''' past validation clears it and refills it.
    ''' </summary>
    Dim dtAlarm As New DataTable

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click

        ' Val returns 0 for blank or non-numeric text, so "", "abc" and "0" are all rejected here.
        If Val(TxtMax.Text) = 0 Then
            MsgBox("Enter the Maximum Threshold Target Price for the scrip", MsgBoxStyle.Information)
            TxtMax.Focus()
            Exit Sub
        End If

        If Val(TxtMin.Text) = 0 Then
            MsgBox("Enter the Minimum Threshold Target Price for the scrip", MsgBoxStyle.Information)
            TxtMin.Focus()
            Exit Sub
        End If

        ' Joining with "" turns a Nothing user name into an empty string, so one test catches
        ' both.
        If CStr("" & Database.dUserName) = "" Then
            MsgBox("Client Code not found! Please logout and login again.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        lblStatus.Text = "Sending Updates to Server.  Please wait...."

        Try
            ' Seven fields joined by "|" in this order: user, timestamp (day, short month,
            ' four-digit year, 24-hour time), scrip, max, min, the CmbSe choice and remarks.
            Dim request As String = Database.dUserName & "|" & Format(Now, "dd-MMM-yyyy, HH:mm:ss") & "|" & CmbScrip.Text & "|" & TxtMax.Text & "|" & TxtMin.Text & "|" & CmbSe.Text & "|" & TxtRem.Text
            Dim IfSuccess As String = Database.getdFromWebS("WUN" & request, "", True, "", True)

            ' A reply with "OK" anywhere in it counts as success; otherwise the thrown message is
            ' shown and also left in lblStatus.
            If IfSuccess.IndexOf("OK") = -1 Then
                Throw New Exception("Update was unsuccessfully.  " & Database.Separator & "Please try again.")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            lblStatus.Text = ex.Message
        End Try

        ' Refresh runs even after a failure, so the grid always shows the server's current list.
        BtnRefresh.PerformClick()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnRem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRem.Click
        Dim iSerialNo As Integer

        Try
            ' With no current row, CurrentRow is Nothing and .Index throws; the Catch below shows
            ' that message, and refresh still runs.
            iSerialNo = DgvSms.CurrentRow.Index
            iSerialNo = CInt(DgvSms.Item(0, iSerialNo).Value)
            If MsgBox("Are you sure you want to remove serial no " & iSerialNo, MsgBoxStyle.YesNo Or MsgBoxStyle.Information) = MsgBoxResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                ' Only the serial number follows the prefix; the user name is not sent for a
                ' single removal.
                Dim IfSuccess As String = Database.getdFromWebS("WUR" & iSerialNo, "", True, "", True)

                If IfSuccess.IndexOf("OK") >= 0 Then
                    MsgBox("Selected update successfully removed!", MsgBoxStyle.Information)

                Else
                    MsgBox("Update was unsuccessfully.  " & Database.Separator & "Please try again.", MsgBoxStyle.Information)

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)

        End Try

        BtnRefresh.PerformClick()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmSMS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The scrip list must be filled before SelectedIndex is set to 0 below, which throws on an
        ' empty list.
        Database.FillComboBox(CmbScrip, Database.Connection, "EQ", False, False)

        ' Columns are added once, in this order; refresh only clears rows, so a second Load on the
        ' same instance would add duplicate names and throw.
        dtAlarm.Columns.Add(New DataColumn("Serial", Type.GetType("System.Int32")))
        dtAlarm.Columns.Add(New DataColumn("Candidate", Type.GetType("System.String")))
        dtAlarm.Columns.Add(New DataColumn("DateTime", Type.GetType("System.String")))
        dtAlarm.Columns.Add(New DataColumn("Location", Type.GetType("System.String")))
        dtAlarm.Columns.Add(New DataColumn("CandNm", Type.GetType("System.String")))
        dtAlarm.Columns.Add(New DataColumn("SendOut", Type.GetType("System.Int32")))
        dtAlarm.Columns.Add(New DataColumn("MaxPrice", Type.GetType("System.Int32")))
        dtAlarm.Columns.Add(New DataColumn("ThresholdReached", Type.GetType("System.String")))
        dtAlarm.Columns.Add(New DataColumn("SerialNo", Type.GetType("System.String")))
        dtAlarm.Columns.Add(New DataColumn("Remarks", Type.GetType("System.String")))

        ' Shows the counts saved by the last refresh that got this far, so the labels have values
        ' before any server call.
        Lbl1.Text = Database.ReadSetting("CRW", CStr(2)) & " Records in Proper."
        Lbl2.Text = "Searching Alarms: " & Database.ReadSetting("UNM", CStr(0)) & " "

        ' Moving from -1 to 0 raises cmbScrip_SelectedIndexChanged, which fills LblDltp for the
        ' first scrip.
        CmbScrip.SelectedIndex = 0
        CmbSe.SelectedIndex = 0

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub cmbScrip_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbScrip.SelectedIndexChanged
        ' Single quotes are doubled to keep the filter a valid SQL literal, so A'B is sent as
        ' 'A''B'.
        LblDltp.Text = "Candidate " & Database.FtchRcd("NM", "COM_CSV", "EQS1 = '" & CmbScrip.Text.Replace("'", "''") & "'")
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefresh.Click
        Me.Cursor = Cursors.WaitCursor
        lblStatus.Text = "Gathering updates from server.  Please wait..."

        Dim RowsReturned As Double
        Dim iLastIndex As Integer
        Dim strLocation As String
        Dim strData() As String
        Dim TotalRecords As Double
        Dim strSummary, strRecords, strServerReturned As String

        Try
            strServerReturned = Database.getdFromWebS("WUE" & Database.dUserName, "", True, "", True)

            If strServerReturned.IndexOf("OK") = -1 Then
                Throw New Exception("Update was unsuccessfully.  " & Database.Separator & "Please try again.")
            End If

            ' Records and summary are cut from the reply with paired markers. A reply that
            ' contains "OK" but yields neither block is still treated as a failure.
            strRecords = Database.getdBlock(strServerReturned, 0, "REC~", "~REC", "", False, False, False)
            strSummary = Database.getdBlock(strServerReturned, 0, "CRW~", "~CRW", "", False, False, False)

            If strRecords = "" And strSummary = "" Then
                Throw New Exception("Update was unsuccessfully.  " & Database.Separator & "Please try again.")
            End If

            strData = strRecords.Split("|"c)
            ' Rows are cleared only after the reply passes both checks, so a rejected reply leaves
            ' the previous rows in place.
            dtAlarm.Rows.Clear()

            ' The summary is split by "," and "|": the part between them is the total, the part
            ' before the comma is the rows count, and the part after the bar is the location. CDbl
            ' throws on non-numeric text, which the Catch shows.
            TotalRecords = CDbl(Database.getdBlock(strSummary, 0, ",", "|", "", False, False, False))
            Lbl1.Text = CStr(TotalRecords) & " Records in Proper."
            Database.SaveSetting("CRW", CStr(TotalRecords))

            RowsReturned = CDbl(Database.getdBlock(strSummary, 0, "", ",", "", False, False, False))
            Lbl2.Text = "Searching Alarms: " & CStr(RowsReturned) & " "
            Database.SaveSetting("UNM", CStr(RowsReturned))

            strLocation = Database.getdBlock(strSummary, 0, "|", "", "", False, False, False)

            ' Splitting "" gives one empty element, so without the -1 the loop would run once and
            ' the index +3 would be out of range.
            iLastIndex = If(strRecords = "", -1, strData.Length - 1)
            'Each record holds 10 fields
            For Database.RowIndex = 0 To iLastIndex Step 10
                Database.CurrentRow = dtAlarm.NewRow
                Database.CurrentRow("Serial") = Val(strData(Database.RowIndex))
                Database.CurrentRow("Candidate") = strData(Database.RowIndex + 3)
                Database.CurrentRow("DateTime") = strData(Database.RowIndex + 2)
                Database.CurrentRow("MaxPrice") = Val(strData(Database.RowIndex + 4))
                Database.CurrentRow("SendOut") = Val(strData(Database.RowIndex + 5))
                Database.CurrentRow("CandNm") = strData(Database.RowIndex + 6)
                ' Every row gets the same location, taken from the summary and not from the
                ' record.
                Database.CurrentRow("Location") = strLocation
                Database.CurrentRow("ThresholdReached") = strData(Database.RowIndex + 7)
                Database.CurrentRow("SerialNo") = strData(Database.RowIndex + 8)
                Database.CurrentRow("Remarks") = strData(Database.RowIndex + 9)
                dtAlarm.Rows.Add(Database.CurrentRow)
            Next

            DgvSms.DataSource = dtAlarm
            lblStatus.Text = "Update Completed Successfully."

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click

        Try
            ' Nothing is sent unless the user answers Yes; the refresh below runs either way.
            If MsgBox("Are you sure you want to remove all updates?", MsgBoxStyle.YesNo Or MsgBoxStyle.Information) = MsgBoxResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                ' The request carries only the user name, so it covers all of that user's entries.
                Dim IfSuccess As String = Database.getdFromWebS("WUC" & Database.dUserName, "", True, "", True)

                If IfSuccess.IndexOf("OK") >= 0 Then
                    MsgBox("Selected update successfully removed!", MsgBoxStyle.Information)
                Else
                    MsgBox("Update was unsuccessfully.  " & Database.Separator & "Please try again.", MsgBoxStyle.Information)
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

        BtnRefresh.PerformClick()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' One handler serves both price boxes, so they filter keystrokes the same way.
    ''' </summary>
    Private Sub txtKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMin.KeyPress, TxtMax.KeyPress
        Database.NumberKey(e)
    End Sub
End Class
