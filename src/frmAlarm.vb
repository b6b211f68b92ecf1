' Manages price alarms for scrips. Close prices are read from the NSECM table into closePrices,
' and alarms are read from alarm.dat as scrip,min,max triples into DTAAlarm, which is bound to the
' grid. After each load, AlarmTimer is switched on if any alarm's close price lies on or outside
' its MIN/MAX range. While the timer is on, each tick plays a sound. Adding or removing an alarm
' changes DTAAlarm first and then rewrites alarm.dat from it.
Imports System.IO
Imports System.Data.OleDb

Public Class frmAlarm
    ''' <summary>
    ''' Columns are SCRIP (unique), CLOSE, MIN and MAX. They are created in Alarm_Load before any
    ''' row is filled.
    ''' </summary>
    Dim DTAAlarm As New DataTable
    ''' <summary>
    ''' Maps each scrip to its close price. It is cleared and refilled on every LoadAlarm call.
    ''' </summary>
    Dim closePrices As New Dictionary(Of String, Double)

    ''' <summary>
    ''' StopButton's caption acts as the sound state: "Mute" means silent and "Sound" means playing.
    ''' An empty grid forces the state to muted.
    ''' </summary>
    Private Sub AlarmVariableReset(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlarmTimer.Tick
        If AlarmGrid.RowCount = 0 Then
            AlarmTimer.Enabled = False
            StopButton.Text = "Mute"
        End If
        If StopButton.Text = "Mute" Then Exit Sub
        My.Computer.Audio.Play("alarm.wav")
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddButton.Click
        ' Val yields 0 for blank or non-numeric text, so either empty box rejects the alarm.
        If Val(MaxTextBox.Text) = 0 Or Val(MinTextBox.Text) = 0 Then
            MsgBox("Please set appropriate values for MIN & MAX.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Try
            CurrentRow = DTAAlarm.NewRow()
            CurrentRow.Item("SCRIP") = ScripCombo.Text
            If (closePrices.ContainsKey(ScripCombo.Text)) Then
                CurrentRow.Item("CLOSE") = closePrices(ScripCombo.Text)
            Else
                CurrentRow.Item("CLOSE") = 0
            End If
            CurrentRow.Item("MIN") = Val(MinTextBox.Text)
            CurrentRow.Item("MAX") = Val(MaxTextBox.Text)
            DTAAlarm.Rows.Add(CurrentRow)
            SaveAlarms()
        Catch ex As ConstraintException
            MsgBox("Duplicate entity in Investor Corner.", MsgBoxStyle.OkOnly)
        Catch ex As Exception
            ' A failure after the row was added, such as in SaveAlarms, takes the row back out.
            If CurrentRow.RowState <> DataRowState.Detached Then DTAAlarm.Rows.Remove(CurrentRow)
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "SYREREN")
        End Try
    End Sub

    Private Sub SaveAlarms()
        Dim STRAlarm As String = String.Empty

        ' No alarms writes an empty file.
        If DTAAlarm.Rows.Count = 0 Then
            STRAlarm = String.Empty
        Else
            ' Only SCRIP, MIN and MAX are saved, because CLOSE is re-read from the database. For
            ' example, rows A 10 20 and B 5 8 give "A,10,20,B,5,8," before the trailing comma is
            ' cut.
            For Each CurrentRow In DTAAlarm.Rows
                STRAlarm &= CurrentRow.Item(0) & "," & CurrentRow.Item(2) & "," & CurrentRow.Item(3) & ","
            Next

            STRAlarm = STRAlarm.Substring(0, STRAlarm.Length() - 1)
        End If

        File.WriteAllText(AppPath & "alarm.dat", STRAlarm)
    End Sub

    Private Sub LoadAlarm()
        Dim LNGRowCnt As Integer
        Try

            closePrices.Clear()
            Dim scripAdapter As New OleDbDataAdapter("SELECT SCRIP,[CLOSE] FROM NSECM", Connection)
            Dim DTACommon As New DataTable
            DTACommon.Rows.Clear()
            scripAdapter.Fill(DTACommon)
            For LNGRowCnt = 0 To DTACommon.Rows.Count - 1
                ' Prefixing String.Empty turns a DBNull close into text that Val can read. A
                ' duplicate scrip makes Add throw, which jumps to the outer Catch.
                closePrices.Add(DTACommon.Rows(LNGRowCnt)(0), Val(String.Empty & DTACommon.Rows(LNGRowCnt)(1)))

            Next
            scripAdapter.Dispose()
            DTACommon.Dispose()

            DTAAlarm.Clear()

            If File.Exists(AppPath & "alarm.dat") Then

                Dim STRInput = File.ReadAllText(AppPath & "alarm.dat")
                Dim fields As String() = STRInput.Split(","c)

                ' Reads the file three fields at a time. A short final triple or a duplicate scrip
                ' throws, and the inner Catch silently skips it.
                For LNGRowCnt = 0 To fields.Length - 1 Step 3
                    Try
                        CurrentRow = DTAAlarm.NewRow
                        CurrentRow.Item(0) = fields(LNGRowCnt)

                        If (closePrices.ContainsKey(fields(LNGRowCnt))) Then
                            CurrentRow.Item("CLOSE") = closePrices(fields(LNGRowCnt))
                        Else
                            CurrentRow.Item("CLOSE") = 0
                        End If
                        CurrentRow.Item(2) = fields(LNGRowCnt + 1)
                        CurrentRow.Item(3) = fields(LNGRowCnt + 2)
                        DTAAlarm.Rows.Add(CurrentRow)
                    Catch ex As Exception
                    End Try
                Next
            End If

            ' The first row with CLOSE <= MIN or CLOSE >= MAX enables the timer and stops the
            ' check. A scrip with no price gets CLOSE 0, so with MIN 10 the check 0 <= 10 raises
            ' the alarm.
            For LNGRowCnt = 0 To DTAAlarm.Rows.Count - 1
                CurrentRow = DTAAlarm.Rows(LNGRowCnt)
                If (Val(CurrentRow.Item("CLOSE"))) <= Val(CurrentRow.Item("MIN")) Or Val(CurrentRow.Item("CLOSE")) >= Val(CurrentRow.Item("MAX")) Then
                    AlarmTimer.Enabled = True
                    Exit Sub
                End If

                ' Each in-range row disables the timer, so it stays off only when no row trips.
                AlarmTimer.Enabled = False
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "SYREREN")
        End Try

    End Sub

    ''' <summary>
    ''' Applies the same range rule per row to tint tripped rows red. The foreground is reset to
    ''' black on every call.
    ''' </summary>
    Private Sub MaxMinValueFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles AlarmGrid.CellFormatting
        e.CellStyle.ForeColor = Color.Black


        If (Val(String.Empty & AlarmGrid("clDLTP", e.RowIndex).Value) <= Val(String.Empty & AlarmGrid("clmnMin", e.RowIndex).Value)) Or (Val(String.Empty & AlarmGrid("clDLTP", e.RowIndex).Value) >= Val(String.Empty & AlarmGrid("clmnMax", e.RowIndex).Value)) Then
            e.CellStyle.SelectionBackColor = Color.FromArgb(100, 0, 0)
            e.CellStyle.BackColor = Color.FromArgb(255, 220, 220)
            e.CellStyle.SelectionForeColor = Color.White
        End If
    End Sub

    Private Sub btnRem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RemoveButton.Click
        If AlarmGrid.CurrentCell Is Nothing Then Exit Sub
        ' The grid is bound to DTAAlarm, so each bound item is a DataRowView.
        CurrentRow = CType(AlarmGrid.CurrentRow.DataBoundItem, DataRowView).Row
        CurrentRow.Delete()
        ' AcceptChanges removes the deleted row from the table, so the loop in SaveAlarms does not
        ' read a deleted row.
        DTAAlarm.AcceptChanges()
        SaveAlarms()
    End Sub

    Private Sub Alarm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillComboBox(ScripCombo, Connection, "NSECM", False, False)

        ' The schema must exist before LoadAlarm sets columns by name.
        DTAAlarm.Columns.Add(New DataColumn("SCRIP", Type.GetType("System.String")))
        DTAAlarm.Columns.Add(New DataColumn("CLOSE", Type.GetType("System.Double")))
        DTAAlarm.Columns.Add(New DataColumn("MIN", Type.GetType("System.Double")))
        DTAAlarm.Columns.Add(New DataColumn("MAX", Type.GetType("System.Double")))
        DTAAlarm.Columns("SCRIP").Unique = True

        LoadAlarm()

        AlarmGrid.DataSource = DTAAlarm

        ' This raises SelectedIndexChanged, which reads closePrices, so it must run after LoadAlarm.
        ScripCombo.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Lets other code reload prices and alarms and recheck the ranges.
    ''' </summary>
    Public Sub procIntraAlarm()
        LoadAlarm()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Close()
    End Sub

    ''' <summary>
    ''' Toggles between playing and silent. It does nothing while there are no alarms.
    ''' </summary>
    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopButton.Click
        If (AlarmGrid.RowCount = 0) Then
            Exit Sub
        End If

        If StopButton.Text = "Sound" Then
            AlarmTimer.Enabled = False
            StopButton.Text = "Mute"
        Else
            AlarmTimer.Enabled = True
            StopButton.Text = "Sound"
        End If
    End Sub

    Private Sub cmbScrip_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ScripCombo.SelectedIndexChanged
        If (closePrices.ContainsKey(ScripCombo.Text)) Then
            DltpLabel.Text = "Price : " & closePrices(ScripCombo.Text)
        Else
            DltpLabel.Text = "Price : "
        End If

    End Sub

    ''' <summary>
    ''' Both limit boxes pass every keystroke to NumberKey.
    ''' </summary>
    Private Sub KeyChk(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles MinTextBox.KeyPress, MaxTextBox.KeyPress
        NumberKey(e)
    End Sub

End Class
