' Restores a panel's saved settings into check boxes and text boxes, defines the result table's
' columns, and on the refresh button builds one result row per queried record from indicator
' fields. The indicator values are class-level fields shared by the calculation routines and the
' refresh handler: the handler zeroes them, calls RunCalculations for each record, then copies
' whatever the fields hold into that record's row. InitializeGrid must run before a refresh,
' because only it adds the ResultTable columns the loop writes to. SaveSettings writes the
' controls in the same positional order InitializeGrid reads them back. ComputeRsi and
' ComputeRangeScore derive a smoothed relative strength index and the position of the latest RSI
' within its recent range from HistoryRows.
Partial Public NotInheritable Class ConfigurationPanel
   Inherits System.Windows.Forms.UserControl

   ' R S I
   ' Filter

   Public Sub InitializeGrid()
      ' Ausgangsbasis
      Panel1.Left = OriginalLeft
      ' Panel2 is moved inside Panel1 at its top-left corner with Panel1's width and starts
      ' hidden, so showing it later covers Panel1's area instead of taking its own place on the
      ' form.
      Panel2.Parent = Panel1
      Panel2.Left = 0
      Panel2.Top = 0
      Panel2.Width = Panel1.Width
      Panel2.Visible = False

      ' Default Dropdown item selection
      Database.FillComboBox(ComboBox14, Database.Connection, StringTable.GetString(-339738320), True, False)
      ' Setting SelectedIndex outside the item range throws, so index 5 needs ComboBox22 to hold
      ' at least six items, and index 0 on ComboBox14 needs the fill call above to have added at
      ' least one.
      ComboBox22.SelectedIndex = 5
      ComboBox15.SelectedIndex = 0
      ComboBox14.SelectedIndex = 0

      ' Defaultwerte
      DateTimePicker1.Value = Today

      ' Info
      Dim arr() As String = Database.ReadSetting(StringTable.GetString(-339660191), StringTable.GetString(-339660165)).Split(",")
      ' A stored list that splits into fewer than 31 fields cannot fill the controls below, so the
      ' setting is rewritten with the same string the reread passes as its second argument, and
      ' UpdLDR is called with 2; for example, a list with 29 separators gives 30 fields and takes
      ' this branch.
      If arr.Length < 31 Then
         Database.SaveSetting(StringTable.GetString(-339660191), StringTable.GetString(-339659789))
         Database.UpdLDR(2L)
      End If

      ' Gespeicherte Einstellungen anzeigen
      arr = Database.ReadSetting(StringTable.GetString(-339660191), StringTable.GetString(-339659789)).Split(",")
      ' Fields are read purely by position, so indices 0 to 12 feed check boxes and 13 to 30 feed
      ' text boxes, and this order must stay in step with the concatenation order in SaveSettings.
      ' A Boolean joined with & becomes "True" or "False", and the implicit conversion here turns
      ' that text back into a Boolean; text it cannot convert throws.
      CheckBox7.Checked = arr(0)
      CheckBox12.Checked = arr(1)
      CheckBox6.Checked = arr(2)
      CheckBox1.Checked = arr(3)
      CheckBox2.Checked = arr(4)
      CheckBox42.Checked = arr(5)
      CheckBox3.Checked = arr(6)
      CheckBox62.Checked = arr(7)
      CheckBox32.Checked = arr(8)
      CheckBox52.Checked = arr(9)
      CheckBox5.Checked = arr(10)
      CheckBox4.Checked = arr(11)
      CheckBox22.Checked = arr(12)
      TextBox9.Text = arr(13)
      TextBox72.Text = arr(14)
      TextBox82.Text = arr(15)
      TextBox6.Text = arr(16)
      TextBox2.Text = arr(17)
      TextBox4.Text = arr(18)
      TextBox5.Text = arr(19)
      TextBox10.Text = arr(20)
      TextBox92.Text = arr(21)
      TextBox8.Text = arr(22)
      TextBox12.Text = arr(23)
      TextBox7.Text = arr(24)
      TextBox52.Text = arr(25)
      TextBox62.Text = arr(26)
      TextBox11.Text = arr(27)
      TextBox42.Text = arr(28)
      TextBox3.Text = arr(29)
      TextBox1.Text = arr(30)

      ' PerformClick raises Button4's Click handlers now, after the restored values are in the
      ' controls, so whatever those handlers read sees the loaded settings.
      Button4.PerformClick()

      ' Struktur der Detailtabelle
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339737096), Type.GetType(StringTable.GetString(-339735709))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339737302), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339663836), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339663864), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339663756), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339663779), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339663435), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339663459), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339663417), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339663576), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339663612), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339663508), Type.GetType(StringTable.GetString(-339735709))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339663521), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339662197), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339662090), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339662304), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339662326), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339662217), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339662247), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339661892), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339661871), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339662018), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339661977), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339661843), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339662004), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339662662), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339662621), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339662652), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339662798), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339662821), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339662724), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339662415), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339662362), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339662390), Type.GetType(StringTable.GetString(-339735689))))
      ResultTable.Columns.Add(New DataColumn(StringTable.GetString(-339662546), Type.GetType(StringTable.GetString(-339735689))))
   End Sub
   ''' <summary>
   ''' Joins the 13 check box states and 18 text box values, 31 fields in all, with one separator
   ''' string and stores them under the setting key InitializeGrid reads, in the exact order
   ''' InitializeGrid assigns them; reordering either side shifts every later value.
   ''' </summary>
   Public Sub SaveSettings()
      Dim sglist As String
      sglist = CheckBox7.Checked & StringTable.GetString(-339736643) & CheckBox12.Checked & StringTable.GetString(-339736643) & _
               CheckBox6.Checked & StringTable.GetString(-339736643) & CheckBox1.Checked & StringTable.GetString(-339736643) & _
               CheckBox2.Checked & StringTable.GetString(-339736643) & CheckBox42.Checked & StringTable.GetString(-339736643) & _
               CheckBox3.Checked & StringTable.GetString(-339736643) & CheckBox62.Checked & StringTable.GetString(-339736643) & _
               CheckBox32.Checked & StringTable.GetString(-339736643) & CheckBox52.Checked & StringTable.GetString(-339736643) & _
               CheckBox5.Checked & StringTable.GetString(-339736643) & CheckBox4.Checked & StringTable.GetString(-339736643) & _
               CheckBox22.Checked & StringTable.GetString(-339736643) & TextBox9.Text & StringTable.GetString(-339736643) & _
               TextBox72.Text & StringTable.GetString(-339736643) & TextBox82.Text & StringTable.GetString(-339736643) & _
               TextBox6.Text & StringTable.GetString(-339736643) & TextBox2.Text & StringTable.GetString(-339736643) & _
               TextBox4.Text & StringTable.GetString(-339736643) & TextBox5.Text & StringTable.GetString(-339736643) & _
               TextBox10.Text & StringTable.GetString(-339736643) & TextBox92.Text & StringTable.GetString(-339736643) & _
               TextBox8.Text & StringTable.GetString(-339736643) & TextBox12.Text & StringTable.GetString(-339736643) & _
               TextBox7.Text & StringTable.GetString(-339736643) & TextBox52.Text & StringTable.GetString(-339736643) & _
               TextBox62.Text & StringTable.GetString(-339736643) & TextBox11.Text & StringTable.GetString(-339736643) & _
               TextBox42.Text & StringTable.GetString(-339736643) & TextBox3.Text & StringTable.GetString(-339736643) & _
               TextBox1.Text
      Database.SaveSetting(StringTable.GetString(-339660191), sglist)
   End Sub
   ''' <summary>
   ''' Returns the layout to the same start state as the first steps of InitializeGrid, without
   ''' reparenting Panel2 again.
   ''' </summary>
   Public Sub ResetLayout()
      Panel1.Left = OriginalLeft
      Panel2.Visible = False
   End Sub
   ''' <summary>
   ''' Raises SelectionChanged, shows a busy state, rebuilds the filter, queries the records, loads
   ''' the history table, zeroes the shared indicator fields and sets column visibility, then fills
   ''' one ResultTable row per record and binds the grid.
   ''' </summary>
   Private Sub OnRefreshClick(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
      ' Datensätze durchsuchen, Werte berechnen, Auswahl ausführen

      Dim strOption As String
      Dim aRow As DataRow
      Dim aDataAdapter As OleDb.OleDbDataAdapter
      Dim aDataTable As DataTable

      ' Raised before anything is loaded, so subscribers run while ResultTable still holds the
      ' previous refresh's rows.
      RaiseEvent SelectionChanged()        ' PostProcessing

      Label3.Text = StringTable.GetString(-339660008) ' Anzeige des Programmstand
      ' Refresh repaints the label immediately; the loop below runs on the UI thread and would
      ' otherwise block the repaint until the handler ends.
      Label3.Refresh()
      Me.Cursor = System.Windows.Forms.Cursors.WaitCursor                ' Wartecursor anzeigen

      ' Both buttons stay disabled for the whole run and are re-enabled only in the last lines of
      ' this handler.
      Button1.Enabled = False                                            ' Ein-/Auschalten relevanter Knöpfe
      Button3.Enabled = False

      ' The record query below concatenates SecondaryFilter into its SQL, so Button4's handlers
      ' and BuildSecondaryFilter run before that string is built.
      Button4.PerformClick()
      BuildSecondaryFilter()

      ' The row filter is cleared as well, so none of the new rows is hidden by a filter left over
      ' from earlier.
      ResultTable.Rows.Clear()                                           ' Detailsatz initialisieren
      ResultTable.Clear()
      ResultTable.DefaultView.RowFilter = String.Empty

      ' The query string is built by concatenation around SecondaryFilter; DbDataAdapter.Fill
      ' opens a closed connection itself and closes it again afterwards.
      aDataAdapter = New OleDb.OleDbDataAdapter(StringTable.GetString(-339659946) & SecondaryFilter & StringTable.GetString(-339705048), Database.Connection)
      aDataTable = New DataTable
      aDataAdapter.Fill(aDataTable)

      ' Header
      Database.Reader = Database.dy(StringTable.GetString(-339660613))
      ' The result of Read is not checked, so the query must return a row for the column read
      ' below to succeed. The new row takes aDataTable's schema, gets a fixed value in its first
      ' column and the reader's value in the second, and is appended last, so the loop processes
      ' it after the queried records.
      Database.Reader.Read()
      Database.CurrentRow = aDataTable.NewRow
      Database.CurrentRow(StringTable.GetString(-339737096)) = StringTable.GetString(-339738285)
      Database.CurrentRow(StringTable.GetString(-339737302)) = Database.Reader(StringTable.GetString(-339737302))
      aDataTable.Rows.Add(Database.CurrentRow)
      Database.Reader.Close()

      ' The default option string is swapped for another one when RadioButton1 is checked; it is
      ' concatenated into the history query.
      strOption = StringTable.GetString(-339737379)
      If RadioButton1.Checked Then
         strOption = StringTable.GetString(-339737390)
      End If

      ' The history window runs from 250 days before the picker date up to the picker date, both
      ' formatted with the same format string. Rows are cleared first because Fill adds to a table
      ' that already holds rows.
      HistoryAdapter = New OleDb.OleDbDataAdapter(StringTable.GetString(-339660595) & strOption & StringTable.GetString(-339660768) & Format(DateTimePicker1.Value.AddDays(-250), StringTable.GetString(-339687332)) & StringTable.GetString(-339689749) & Format(DateTimePicker1.Value, StringTable.GetString(-339687332)) & StringTable.GetString(-339699065), Database.Connection)
      HistoryTable.Rows.Clear()
      HistoryAdapter.Fill(HistoryTable)

      ' Indicators
      PreviousRsi = 0
      ' Zeroed so that no value from an earlier refresh reaches the first row; inside the loop
      ' each row copies whatever these fields hold once RunCalculations returns.
      CurrentRsi = 0
      Baseline = 0
      Momentum = 0
      Deviation = 0
      Momentum4 = 0
      Ratio1 = 0
      Ratio2 = 0
      SignalLabel = String.Empty
      Score1 = 0
      Score2 = 0
      Score3 = 0
      Score4 = 0
      Spread1 = 0
      Change1 = 0
      Change2 = 0
      Delta2 = 0
      Delta1 = 0
      StochasticValue = 0
      Ratio3 = 0
      TrendStrength = 0
      Volatility = 0
      Momentum5 = 0
      Ratio4 = 0
      Percentage1 = 0
      Percentage2 = 0
      Percentage3 = 0
      Deviation1 = 0
      Deviation2 = 0
      Deviation3 = 0
      Deviation4 = 0
      Deviation5 = 0
      Deviation6 = 0
      Deviation7 = 0

      '  Kopfdaten aufbereiten und anzeigen
      DataGrid.Columns(StringTable.GetString(-339663767)).Visible = CheckBox3.Checked
      ' DataGrid.Columns by name must find an existing column, and DataSource is only assigned
      ' after the loop, so these columns must already exist in the grid. One check box can control
      ' several columns: CheckBox4 and CheckBox32 each switch five, CheckBox22 three, and
      ' CheckBox7, CheckBox2 and CheckBox62 two each.
      DataGrid.Columns(StringTable.GetString(-339663790)).Visible = CheckBox52.Checked
      DataGrid.Columns(StringTable.GetString(-339663447)).Visible = CheckBox42.Checked
      DataGrid.Columns(StringTable.GetString(-339663471)).Visible = CheckBox7.Checked
      DataGrid.Columns(StringTable.GetString(-339663372)).Visible = CheckBox7.Checked
      DataGrid.Columns(StringTable.GetString(-339663544)).Visible = CheckBox12.Checked
      DataGrid.Columns(StringTable.GetString(-339661901)).Visible = CheckBox6.Checked
      DataGrid.Columns(StringTable.GetString(-339662234)).Visible = CheckBox1.Checked
      DataGrid.Columns(StringTable.GetString(-339663557)).Visible = CheckBox2.Checked
      DataGrid.Columns(StringTable.GetString(-339660738)).Visible = CheckBox2.Checked
      DataGrid.Columns(StringTable.GetString(-339662106)).Visible = CheckBox62.Checked
      DataGrid.Columns(StringTable.GetString(-339662127)).Visible = CheckBox62.Checked
      DataGrid.Columns(StringTable.GetString(-339661922)).Visible = CheckBox5.Checked
      DataGrid.Columns(StringTable.GetString(-339662035)).Visible = CheckBox4.Checked
      DataGrid.Columns(StringTable.GetString(-339662059)).Visible = CheckBox4.Checked
      DataGrid.Columns(StringTable.GetString(-339662013)).Visible = CheckBox4.Checked
      DataGrid.Columns(StringTable.GetString(-339661882)).Visible = CheckBox4.Checked
      DataGrid.Columns(StringTable.GetString(-339662679)).Visible = CheckBox4.Checked
      DataGrid.Columns(StringTable.GetString(-339662597)).Visible = CheckBox32.Checked
      DataGrid.Columns(StringTable.GetString(-339662838)).Visible = CheckBox32.Checked
      DataGrid.Columns(StringTable.GetString(-339662733)).Visible = CheckBox32.Checked
      DataGrid.Columns(StringTable.GetString(-339662756)).Visible = CheckBox32.Checked
      DataGrid.Columns(StringTable.GetString(-339662447)).Visible = CheckBox32.Checked
      DataGrid.Columns(StringTable.GetString(-339662344)).Visible = CheckBox22.Checked
      DataGrid.Columns(StringTable.GetString(-339662372)).Visible = CheckBox22.Checked
      DataGrid.Columns(StringTable.GetString(-339662592)).Visible = CheckBox22.Checked

      ' Enable/Disable control elements
      ComboBox11.Enabled = CheckBox3.Checked
      ' Each combo box is enabled only while the check box for its indicator group is ticked,
      ' using the same pairing as the column visibility above.
      ComboBox13.Enabled = CheckBox3.Checked
      ComboBox8.Enabled = CheckBox6.Checked
      ComboBox10.Enabled = CheckBox6.Checked
      ComboBox4.Enabled = CheckBox52.Checked
      ComboBox6.Enabled = CheckBox42.Checked
      ComboBox2.Enabled = CheckBox2.Checked
      ComboBox12.Enabled = CheckBox2.Checked
      ComboBox1.Enabled = CheckBox1.Checked
      ComboBox5.Enabled = CheckBox1.Checked
      ComboBox3.Enabled = CheckBox62.Checked
      ComboBox7.Enabled = CheckBox62.Checked
      ComboBox9.Enabled = CheckBox12.Checked

      ' Table based loop
      For Database.RowIndex = 0 To aDataTable.Rows.Count - 1
         ' Infos für Suchlauf - Anzeige aktualisieren
         Database.SetCaption(Label3, StringTable.GetString(-339660792) & aDataTable.Rows(Database.RowIndex).Item(0))
         ' The loop counter is Database.RowIndex, a shared member rather than a local, so any code
         ' that writes it during RunCalculations would move this loop. Item(0) of each record is
         ' passed as the key.
         RunCalculations(aDataTable.Rows(Database.RowIndex).Item(0))

         ' NewRow takes ResultTable's schema from InitializeGrid; the row joins the table only at
         ' Rows.Add below.
         aRow = ResultTable.NewRow

         ' Basis
         aRow(StringTable.GetString(-339737096)) = aDataTable.Rows(Database.RowIndex).Item(0)
         ' The first two columns are copied by position, so the record query must return the key
         ' first and the value second.
         aRow(StringTable.GetString(-339737302)) = aDataTable.Rows(Database.RowIndex).Item(1)

         ' Add values to current row
         aRow(StringTable.GetString(-339663836)) = PreviousRsi
         ' Values are assigned by column name, so the order of these lines does not have to match
         ' the column order in InitializeGrid.
         aRow(StringTable.GetString(-339663864)) = CurrentRsi
         aRow(StringTable.GetString(-339663756)) = Score2
         aRow(StringTable.GetString(-339663779)) = Score1
         aRow(StringTable.GetString(-339663435)) = Change2
         aRow(StringTable.GetString(-339663459)) = Change1
         aRow(StringTable.GetString(-339663417)) = Baseline
         aRow(StringTable.GetString(-339663576)) = Momentum
         aRow(StringTable.GetString(-339663612)) = Deviation
         aRow(StringTable.GetString(-339663521)) = Momentum4
         aRow(StringTable.GetString(-339662197)) = Ratio2
         aRow(StringTable.GetString(-339662090)) = Ratio1
         aRow(StringTable.GetString(-339662304)) = Score4
         aRow(StringTable.GetString(-339662326)) = Score3
         aRow(StringTable.GetString(-339662217)) = Delta1
         aRow(StringTable.GetString(-339662247)) = Delta2
         ' SignalLabel is the only string field; its column is the one created with the same type
         ' name as the key column.
         aRow(StringTable.GetString(-339663508)) = SignalLabel
         aRow(StringTable.GetString(-339661892)) = StochasticValue
         aRow(StringTable.GetString(-339661871)) = TrendStrength
         aRow(StringTable.GetString(-339662018)) = Volatility
         aRow(StringTable.GetString(-339661977)) = Momentum5
         aRow(StringTable.GetString(-339661843)) = Ratio3
         aRow(StringTable.GetString(-339662004)) = Ratio4
         aRow(StringTable.GetString(-339662662)) = Percentage1
         aRow(StringTable.GetString(-339662621)) = Percentage3
         aRow(StringTable.GetString(-339662652)) = Percentage2
         aRow(StringTable.GetString(-339662798)) = Deviation1
         aRow(StringTable.GetString(-339662821)) = Deviation2
         aRow(StringTable.GetString(-339662724)) = Deviation3
         aRow(StringTable.GetString(-339662415)) = Deviation4
         aRow(StringTable.GetString(-339662362)) = Deviation5
         aRow(StringTable.GetString(-339662390)) = Deviation6
         aRow(StringTable.GetString(-339662546)) = Deviation7

         ResultTable.Rows.Add(aRow)
      Next

      ' Binding happens once, after all rows exist, so the grid is not redrawn for every added
      ' row; the label then shows the grid's row count.
      DataGrid.DataSource = ResultTable
      Label3.Text = StringTable.GetString(-339694196) & DataGrid.RowCount & StringTable.GetString(-339660771)   ' Anzeige des Programmstand
      Me.Cursor = System.Windows.Forms.Cursors.Default

      Button1.Enabled = True                                            ' Ein-/Auschalten relevanter Knöpfe
      Button3.Enabled = True
   End Sub
   ''' <summary>
   ''' Builds up and down moves from consecutive HistoryRows values, seeds both averages with a
   ''' simple mean over the first Period moves, then applies Wilder smoothing to the remaining
   ''' moves; CurrentRsi comes from the final averages and PreviousRsi from the averages one step
   ''' earlier.
   ''' </summary>
   Private Sub ComputeRsi(ByVal pWkn As String)
      Dim aNV As Single
      Dim prevUp As Single, avgP As Single, prevDown As Single

      Try
         ' Val reads the leading number of the text, for example "14" gives 14; the result is
         ' stored in the shared Period field.
         Period = Val(TextBox10.Text)
         aNV = 0
         avgP = 0
         prevUp = 0
         prevDown = 0
         CurrentRsi = 0
         PreviousRsi = 0

         ' Needs more than Period + 3 rows, for example at least 18 rows when Period is 14; that
         ' leaves at least three smoothing steps, so prevUp and prevDown are always set before
         ' they are used.
         If HistoryRows.Length > (Period + 3) Then
            Dim UpDiff As New List(Of Single)
            UpDiff.Clear()
            Dim DownDiff As New List(Of Single)
            DownDiff.Clear()
            ' Prepare difference table up/down
            LastIndex = HistoryRows.Length - 1
            ' The loop counter is the shared Database.RowCount. Each pair of neighbouring rows
            ' yields one move: a rise goes to UpDiff, and a fall or no change goes to DownDiff as
            ' a positive size. Values 10, 12, 11 give UpDiff [2, 0] and DownDiff [0, 1].
            For Database.RowCount = 1 To LastIndex
               Dim drPrev As DataRow = HistoryRows(Database.RowCount - 1)
               Dim drCurr As DataRow = HistoryRows(Database.RowCount)
               aNV = drCurr.Item(StringTable.GetString(-339737302)) - drPrev.Item(StringTable.GetString(-339737302))
               If aNV > 0 Then
                  UpDiff.Add(aNV)
                  DownDiff.Add(0)
               Else
                  UpDiff.Add(0)
                  DownDiff.Add(-aNV)
               End If
            Next

            ' R S I : Calculate initial average up and downs
            aNV = 0
            ' The seed is the plain mean of the first Period moves; with the moves above and
            ' Period 2, the average up is 1 and the average down is 0.5.
            For Database.RowCount = 0 To Period - 1
               aNV = aNV + UpDiff(Database.RowCount)
               avgP = avgP + DownDiff(Database.RowCount)
            Next
            aNV = aNV / Period
            avgP = avgP / Period

            ' R S I : Calculate WSMA average up and downs
            LastIndex = UpDiff.Count - 1
            ' Each step computes (old * (Period - 1) + move) / Period; with Period 2, an average
            ' of 1 and a new up move of 3 it gives 2. The values saved just before the last step
            ' feed PreviousRsi.
            For Database.RowCount = Period To LastIndex
               ' Save prev value
               prevUp = aNV
               prevDown = avgP
               ' New Value
               aNV = ((aNV * (Period - 1) + UpDiff(Database.RowCount)) / Period)
               avgP = ((avgP * (Period - 1) + DownDiff(Database.RowCount)) / Period)
            Next

            ' RSI is 100 - 100 / (1 + up / down); an up average of 2 and a down average of 1 give
            ' 100 - 33.33 = 66.67. A zero down average is treated as 100 so that no division by
            ' zero occurs.
            If avgP > 0 Then
               CurrentRsi = 100 - (100 / (1 + aNV / avgP))
            Else
               CurrentRsi = 100.0
            End If
            If prevDown > 0 Then
               PreviousRsi = 100 - (100 / (1 + prevUp / prevDown))
            Else
               PreviousRsi = 100.0
            End If
         End If

      Catch ex As Exception
         ' Any failure during the calculation, for example a history value that cannot be
         ' subtracted, leaves both values at zero instead of stopping the refresh loop.
         PreviousRsi = 0
         CurrentRsi = 0
      End Try

   End Sub
   ''' <summary>
   ''' Computes the same smoothed RSI series, using TextBox7's period, and keeps every value; it
   ''' then places the last RSI between the minimum and maximum of the last Period values on a scale
   ''' of 0 to 100.
   ''' </summary>
   Private Sub ComputeRangeScore(ByVal pWkn As String)
      Dim aNV As Single, avgP As Single
      Dim aRsi As Object

      Try
         Period = Val(TextBox7.Text)
         aNV = 0
         avgP = 0
         aRsi = 0
         StochasticValue = 0

         ' Needs more than 2 * Period + 3 rows, for example at least 32 rows when Period is 14, so
         ' the RSI list holds at least Period + 3 values and the window below starts at a
         ' non-negative index.
         If HistoryRows.Length > (Period * 2 + 3) Then
            Dim UpDiff As New List(Of Single)
            UpDiff.Clear()
            Dim DownDiff As New List(Of Single)
            DownDiff.Clear()
            Dim RsiList As New List(Of Single)
            RsiList.Clear()
            ' Prepare difference table up/down
            LastIndex = HistoryRows.Length - 1
            For Database.RowCount = 1 To LastIndex
               Dim drPrev As DataRow = HistoryRows(Database.RowCount - 1)
               Dim drCurr As DataRow = HistoryRows(Database.RowCount)
               aNV = drCurr.Item(StringTable.GetString(-339737302)) - drPrev.Item(StringTable.GetString(-339737302))
               If aNV > 0 Then
                  UpDiff.Add(aNV)
                  DownDiff.Add(0)
               Else
                  UpDiff.Add(0)
                  DownDiff.Add(-aNV)
               End If
            Next

            ' R S I : Calculate initial average up and downs
            aNV = 0
            For Database.RowCount = 0 To Period - 1
               aNV = aNV + UpDiff(Database.RowCount)
               avgP = avgP + DownDiff(Database.RowCount)
            Next
            aNV = aNV / Period
            avgP = avgP / Period

            ' R S I : Calculate WSMA average up and downs and keep each RSI
            LastIndex = UpDiff.Count - 1
            ' One RSI is kept per smoothing step, so the list holds the number of moves minus
            ' Period.
            For Database.RowCount = Period To LastIndex
               aNV = ((aNV * (Period - 1) + UpDiff(Database.RowCount)) / Period)
               avgP = ((avgP * (Period - 1) + DownDiff(Database.RowCount)) / Period)
               If avgP > 0 Then
                  aRsi = 100 - (100 / (1 + aNV / avgP))
               Else
                  aRsi = 100
               End If
               RsiList.Add(aRsi)
            Next

            ' Position of the last RSI within its range
            LastIndex = RsiList.Count - 1
            ' The shared Period field is reused as the window's start index, which is how this
            ' method leaves it. With 20 RSI values and Period 14, LastIndex is 19 and the window
            ' covers indexes 6 to 19, which is 14 values.
            Period = LastIndex - Period + 1
            aNV = 0
            ' The maximum starts at 0 and the minimum at 10000, outside the range of RSI values,
            ' so the first value in the window replaces both.
            avgP = 10000
            For Database.RowCount = Period To LastIndex
               aNV = Math.Max(aNV, RsiList(Database.RowCount))
               avgP = Math.Min(avgP, RsiList(Database.RowCount))
            Next
            ' A flat window, where the maximum equals the minimum, leaves the value at 0. With a
            ' minimum of 30, a maximum of 70 and a last RSI of 60, the result is (60 - 30) / 40 *
            ' 100 = 75.
            If aNV > avgP Then
               StochasticValue = (RsiList(LastIndex) - avgP) / (aNV - avgP) * 100
            End If
         End If

      Catch ex As Exception
         ' Any failure during the calculation leaves the value at zero, so the record's row still
         ' gets a number.
         StochasticValue = 0
      End Try

   End Sub
End Class
