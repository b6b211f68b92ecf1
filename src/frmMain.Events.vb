' Loads the saved groups, sets up the form's selectors when it opens, and refreshes the detail
' panels for whichever row the user picks in MainResultsGrid. ReloadCatalog reads tblGroups into
' _lookupMap, cmbFav and favTree. SelectRow sets the shared ReportName, and FillData and
' FillFinData then read it through the shared Reader. _suppressEvents is raised while controls are
' being filled or reset, so handlers that test it return early. OnFormLoad and OnClearFilter both
' clear that flag before they call DoAnalysis. FillData always finishes by calling FillFinData.
#Region "Imports"

Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.DataTable
Imports System.ComponentModel
Imports System.Text
Imports Microsoft.Win32
Imports System.Net.Mail

Imports VB = Microsoft.VisualBasic
Imports doStuff
Imports ChartDirector

#End Region

Partial Public Class frmMain
  Inherits System.Windows.Forms.Form


#Region " Objects / Variables "


  Friend WithEvents CategoryBox As ComboBox
  Friend WithEvents StatusLabel2 As Label
  Friend WithEvents RefreshButton2 As Button
  ''' <summary>
  ''' SelectRow calls LoadCharts with the chosen ReportName only while this panel is visible.
  ''' </summary>
  Friend WithEvents DetailPanel2 As ChartDashboard
  Friend WithEvents TitleLabel As Label
  Friend WithEvents YearBox As ComboBox
  Friend WithEvents MonthBox As ComboBox
  Friend WithEvents QuarterBox As ComboBox
  Friend WithEvents ReportBox As ComboBox
  Friend WithEvents ValueLabel As Label
  Friend WithEvents ChangeLabel As Label
  Friend WithEvents PercentLabel As Label
  Friend WithEvents NoteLabel As Label
  ''' <summary>
  ''' OnFormLoad fills this box from the netchange source. SelectRow writes ReportName into its Text
  ''' inside an empty Try, so a failure here does not stop the panel refreshes that follow.
  ''' </summary>
  Friend WithEvents SymbolBox As ComboBox


#End Region


#Region " Events "


  ''' <summary>
  ''' Empties all three stores first, so calling this again rebuilds the catalog rather than
  ''' appending to it. Each tblGroups row adds one map entry, one combo item and one top-level tree
  ''' node, all keyed by the row's Group value.
  ''' </summary>
  Private Sub ReloadCatalog()

    _lookupMap.Clear()

    cmbFav.Items.Clear()
    cmbFav.Items.Add(StringTable.GetString(-339716588))

    favTree.Nodes.Clear()

    ' Tree redraw is paused during the rebuild, and both the normal path and the Catch call
    ' EndUpdate to resume it.
    favTree.BeginUpdate()

    ' The Try covers only the query and the loop, so cmbFav keeps its fixed first item even
    ' when the table cannot be read, and SelectedIndex = 0 below always has an item to select.
    Try
      Reader = dy("Select * from tblGroups")

      If Reader.HasRows Then

        While Reader.Read

          Dim strategystringsplit() As String

          ' The map value is GroupSet with one separator string replaced by another, and the same
          ' string is added at both the start and the end.
          Dim str As String = StringTable.GetString(-339734307) & Reader("GroupSet").ToString.Replace(StringTable.GetString(-339718697), StringTable.GetString(-339708807)) & StringTable.GetString(-339734307)

          _lookupMap.Add(CStr(Reader("Group")), str)

          cmbFav.Items.Add(Reader("Group"))

          favTree.Nodes.Add(CStr(Reader("Group")), CStr(Reader("Group")))

          ' The member list is split on '|' and sorted, so the child nodes appear in sorted order
          ' and not in stored order.
          strategystringsplit = Reader("GroupSet").ToString.Split("|"c)

          Array.Sort(strategystringsplit)

          For RowIndex = 0 To strategystringsplit.Length - 1

            ' Pieces of length 0 or 1 are skipped. For example, "MSFT|IBM||" splits to MSFT, IBM,
            ' "" and "", which sort to "", "", IBM and MSFT, so only IBM and MSFT become child
            ' nodes.
            If strategystringsplit(RowIndex).Length > 1 Then favTree.Nodes(Reader("Group").ToString).Nodes.Add(strategystringsplit(RowIndex))

          Next

        End While
      End If

      Reader.Close()

      favTree.EndUpdate()

    Catch ex As Exception
      Reader.Close()
      favTree.EndUpdate()
      MsgBox(ex.Message, MsgBoxStyle.Critical)
    End Try

    cmbFav.SelectedIndex = 0

    ' More than one item means at least one group was read, so favTree has a first node to select.
    If cmbFav.Items.Count > 1 Then
      favTree.SelectedNode = favTree.Nodes(0)
    End If


  End Sub

  ''' <summary>
  ''' Form-level KeyDown only sees keys pressed inside child controls when the form's KeyPreview is
  ''' True. Each key runs the same code as clicking its menu item or button.
  ''' </summary>
  Private Sub HandleFunctionKeys(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    Select Case e.KeyCode
      Case Keys.F7
        gridMenuItem.PerformClick()
      Case Keys.F8
        chartMenuItem.PerformClick()
      Case Keys.F6
        btnExit.PerformClick()
    End Select
  End Sub


  Private Sub OnFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    MdiParent = My.Forms.frmMDI

    Dock = DockStyle.Fill
    ' Raised before anything is filled or selected, so the many SelectedIndex and Checked changes
    ' below do not reach handlers that test it.
    _suppressEvents = True

    ReloadCatalog()


    panCCrit.Parent = FirstTabPage
    panCCrit.Top = 1
    panCCrit.Left = 0
    panCCrit.BringToFront()

    ' Panel2 starts off-screen to the left. SelectRow checks Panel2.Left >= 0 to tell whether it
    ' has been moved into view.
    Panel2.Parent = FirstTabPage
    Panel2.Top = 0
    Panel2.Left = -700

    wb1Control.Reset()

    SummaryView.Initialize()

    fillComboBox(FirstSelectorBox, Connection, StringTable.GetString(-339738320), True, False)
    fillComboBox(cmbSector, Connection, StringTable.GetString(-339738320), False, False)
    fillComboBox(cmbLastPrice, Connection, "lastprice", True, False)
    fillComboBox(GetFilterComboBox, Connection, "totalvolume", True, False)
    fillComboBox(SymbolBox, Connection, "netchange", False, False)

    ' Both the font family and the size come from Decrypt. CSng needs the decrypted size text to
    ' read as a number, or Load throws here.
    Dim NewFntGrid1 As New Font(Decrypt("4F6362636567536D75", "3C9283110C07A953B63D"), CSng(Decrypt("34", 8)), FontStyle.Regular)

    MainResultsGrid.DefaultCellStyle.Font = NewFntGrid1
    MainResultsGrid.ColumnHeadersDefaultCellStyle.Font = NewFntGrid1

    FourthSelectorBox.SelectedIndex = 0

    ' Val takes the leading numeric part of the decrypted text, and gives 0 when there is none.
    FifthSelectorBox.SelectedIndex = Val(Decrypt("67685764536468595668", "4C1C371C78187B"))

    cmbInputD.SelectedIndex = 0

    ' These assignments need the boxes to hold enough items already. Index 1 here needs at least
    ' two.
    SecondSelectorBox.SelectedIndex = 1

    GetFilterComboBox.SelectedIndex = 0

    FirstSelectorBox.SelectedIndex = 0

    cmbSector.SelectedIndex = 0

    cmbLastPrice.SelectedIndex = 0

    ThirteenthSelectorBox.SelectedIndex = 0

    TenthSelectorBox.SelectedIndex = 0

    ReportBox.SelectedIndex = 0

    cmbProcType.SelectedIndex = 0

    tickBox.SelectedIndex = 0


    ' intraRefMenuItem is checked only in this mode, and procIntraM does nothing unless it is checked.
    If My.Forms.frmMDI.mnDataSrc.SelectedIndex = 1 Then

      intraRefMenuItem.Checked = True
      tickBox.Enabled = True
      intraOption.Enabled = True
      intraRefMenuItem.Visible = True

    End If

    ' Items are added after the index assignments above, and no SelectedIndex is set for these
    ' three boxes here. All three get the same first item.
    EighthSelectorBox.Items.Add(StringTable.GetString(-339708633))
    EighthSelectorBox.Items.Add(StringTable.GetString(-339708628))
    EighthSelectorBox.Items.Add(StringTable.GetString(-339708670))
    EighthSelectorBox.Items.Add(StringTable.GetString(-339708656))
    EighthSelectorBox.Items.Add(StringTable.GetString(-339708572))
    EighthSelectorBox.Items.Add(StringTable.GetString(-339708551))
    EighthSelectorBox.Items.Add(StringTable.GetString(-339708595))

    SeventhSelectorBox.Items.Add(StringTable.GetString(-339708633))
    SeventhSelectorBox.Items.Add(StringTable.GetString(-339707232))
    SeventhSelectorBox.Items.Add(StringTable.GetString(-339707205))
    SeventhSelectorBox.Items.Add(StringTable.GetString(-339707252))

    SixthSelectorBox.Items.Add(StringTable.GetString(-339708633))
    SixthSelectorBox.Items.Add(StringTable.GetString(-339707160))
    SixthSelectorBox.Items.Add(StringTable.GetString(-339707141))
    SixthSelectorBox.Items.Add(StringTable.GetString(-339707191))
    SixthSelectorBox.Items.Add(StringTable.GetString(-339707176))

    NinthSelectorBox.SelectedIndex = 0

    eodOption.Checked = True
    FirstRadioButton.Checked = True
    cbxReversalLine.Checked = True
    adjustOption.Checked = True

    ' Concatenating with String.Empty turns a Nothing result into "", which Val reads as 0. A
    ' stored value of "5" gives 5 / 100 = 0.05.
    _rateFactor = Val(String.Empty & FtchRcd(StringTable.GetString(-339727543), StringTable.GetString(-339727527), StringTable.GetString(-339728217))) / 100

    _suppressEvents = False

    ' Runs once, after every selection above is in place and events are enabled again.
    DoAnalysis()
  End Sub

#End Region


#Region ".."


  ''' <summary>
  ''' Reruns the analysis on demand. When SecondRadioButton or ThirdRadioButton is checked, it also
  ''' reloads daily data, then sets all five chg flags True. OnFormLoad checks intraRefMenuItem only
  ''' when the parent's data source index is 1.
  ''' </summary>
  Public Sub procIntraM()

    If intraRefMenuItem.Checked = False Then Exit Sub

    DoAnalysis()

    If SecondRadioButton.Checked = True Or ThirdRadioButton.Checked = True Then

      getDailyData()

    End If

    chg1d = True
    chg5d = True
    chg20d = True
    chg50d = True
    chg100d = True

  End Sub

#End Region

  Private Sub OnGridCellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles MainResultsGrid.CellClick

    ' Clicks are ignored while controls are being reset and until _isGridReady is set again.
    ' OnClearFilter clears _isGridReady.
    If _suppressEvents = True Then Exit Sub
    If _isGridReady = False Then Exit Sub

    ' A header click gives RowIndex -1. Reading the cell then throws inside SelectRow, and its
    ' Catch clears chrtFin's image.
    SelectRow(e.RowIndex)

  End Sub

  'Row Selected
  Private Sub SelectRow(ByVal RowNo As Integer)

    ' Any exception in the block below ends the method quietly, with no message. The only visible
    ' sign is the cleared chart image.
    Try

      ' The row's "float" cell becomes ReportName. That value is then reused as a table name in
      ' FillData and FillFinData and passed to the chart and report panels.
      ReportName = CStr(MainResultsGrid("float", RowNo).Value)
      SyncReportName()

      ' Only these six form names record the selection, each in its own slot 0 to 5 of
      ' Database.SelectedKeys. Any other form name stores nothing.
      If Me.Name = "Form3" Then
        Database.SelectedKeys(0) = ReportName
      End If

      If Me.Name = "Form7" Then
        Database.SelectedKeys(1) = ReportName
      End If

      If Me.Name = "Form29" Then
        Database.SelectedKeys(2) = ReportName
      End If

      If Me.Name = "positiondetail" Then
        Database.SelectedKeys(3) = ReportName
      End If

      If Me.Name = "Form18" Then
        Database.SelectedKeys(4) = ReportName
      End If

      If Me.Name = "controlPanel" Then
        Database.SelectedKeys(5) = ReportName
      End If

      dTextLabel.Text = String.Empty

      ' The linked panels refresh only while _isShown is True. Otherwise only ReportName and
      ' the history slot change.
      If _isShown = True Then

        ' FourthRadioButton picks between RefreshGrid and getDailyData, so exactly one of them
        ' runs per selection.
        If FourthRadioButton.Checked = True Then

          RefreshGrid()

        Else

          getDailyData()

        End If

        Try
          SymbolBox.Text = ReportName

        Catch ex As Exception
        End Try

        ' Each panel check below is independent, so every panel that is currently visible gets
        ' refreshed.
        If fundPanel.Visible = True Then
          FillData()
        End If

        If newsPanel.Visible = True Then
          LoadDataTable(String.Empty, CStr(20))
        End If

        If DetailPanel2.Visible = True Then
          DetailPanel2.LoadCharts(ReportName)
        End If

        If findPanel.Visible = True Then
          SecondInputBox.Text = String.Empty & MainResultsGrid(StringTable.GetString(-339737302), RowNo).Value
        End If

        ' The note is fetched only when Panel2 has been moved on-screen from its starting Left of
        ' -700, and none of the fund, news or find panels is showing.
        If Panel2.Left >= 0 And fundPanel.Visible = False And newsPanel.Visible = False And findPanel.Visible = False Then

          txtNote.Text = String.Empty & FtchRcd(StringTable.GetString(-339707268), StringTable.GetString(-339707320), StringTable.GetString(-339734328) & ReportName & StringTable.GetString(-339734307))

        End If

        ' Only the third tab, index 2, gets the report for the new ReportName together with the
        ' current ReportIndex.
        If MainTabs.SelectedIndex = 2 Then

          wb1Control.ShowReport(ReportName, ReportIndex)


        End If

      End If

    Catch ex As Exception
      Me.chrtFin.Image = Nothing
    End Try

  End Sub


  ''' <summary>
  ''' Turns the first record of the ReportName query into a two-column label/value table of eight
  ''' fixed rows for ThirdGrid. Some rows join several fields into one value.
  ''' </summary>
  Public Sub FillData()

    Dim DT As New DataTable

    Try

      Reader = dy("Select * from " & ReportName & StringTable.GetString(-339734307))

      DT.Rows.Clear()

      Dim column As DataColumn = New DataColumn(StringTable.GetString(-339713258), Type.GetType(StringTable.GetString(-339735709)))
      Dim column2 As DataColumn = New DataColumn("strategystring", Type.GetType(StringTable.GetString(-339735709)))
      DT.Columns.Add(column)
      DT.Columns.Add(column2)

      'fill the table
      If Reader.HasRows Then


        ' Only the first record is used, and any later rows are ignored.
        Reader.Read()

        CurrentRow = DT.NewRow

        CurrentRow(StringTable.GetString(-339713258)) = StringTable.GetString(-339706947)
        CurrentRow("strategystring") = Reader(StringTable.GetString(-339706995))
        DT.Rows.Add(CurrentRow)

        CurrentRow = DT.NewRow
        CurrentRow(StringTable.GetString(-339713258)) = StringTable.GetString(-339706982)
        CurrentRow("strategystring") = Reader(StringTable.GetString(-339726054))
        DT.Rows.Add(CurrentRow)

        CurrentRow = DT.NewRow
        CurrentRow(StringTable.GetString(-339713258)) = StringTable.GetString(-339706894)
        CurrentRow("strategystring") = Reader(StringTable.GetString(-339706928))
        DT.Rows.Add(CurrentRow)

        CurrentRow = DT.NewRow
        CurrentRow(StringTable.GetString(-339713258)) = StringTable.GetString(-339707102)
        CurrentRow("strategystring") = Reader(StringTable.GetString(-339709058))
        DT.Rows.Add(CurrentRow)

        CurrentRow = DT.NewRow
        CurrentRow(StringTable.GetString(-339713258)) = StringTable.GetString(-339707133)
        CurrentRow("strategystring") = Reader(StringTable.GetString(-339707040))
        DT.Rows.Add(CurrentRow)

        CurrentRow = DT.NewRow
        CurrentRow(StringTable.GetString(-339713258)) = StringTable.GetString(-339707021)
        ' Five fields are joined with the same separator string into one value cell.
        CurrentRow("strategystring") = Reader(StringTable.GetString(-339709197)) & StringTable.GetString(-339730228) & Reader(StringTable.GetString(-339709399)) & StringTable.GetString(-339730228) & Reader(StringTable.GetString(-339709410)) & StringTable.GetString(-339730228) & Reader(StringTable.GetString(-339709354)) & StringTable.GetString(-339730228) & Reader(StringTable.GetString(-339709042))
        DT.Rows.Add(CurrentRow)

        CurrentRow = DT.NewRow
        CurrentRow(StringTable.GetString(-339713258)) = StringTable.GetString(-339707041)
        CurrentRow("strategystring") = Reader(StringTable.GetString(-339734284)) & StringTable.GetString(-339707729) & Reader(StringTable.GetString(-339723211))
        DT.Rows.Add(CurrentRow)

        CurrentRow = DT.NewRow
        CurrentRow(StringTable.GetString(-339713258)) = StringTable.GetString(-339734827)
        CurrentRow("strategystring") = Reader(StringTable.GetString(-339707723))
        DT.Rows.Add(CurrentRow)

        ' The second field joined into the row above is also parsed with CInt into _lotSize. A
        ' value that is not a whole number throws and sends control to the Catch.
        _lotSize = CInt(Reader(StringTable.GetString(-339723211)))

      End If

      ' When the query has no rows, ThirdGrid gets the empty table that has just the two columns.
      ThirdGrid.DataSource = DT

      Reader.Close()

    Catch exception As Exception

      MsgBox(exception.Message, MsgBoxStyle.Critical, StringTable.GetString(-339707776))

      DT.Rows.Clear()

    End Try

    ' Called outside the Try, so the financial grids reload even when FillData fails.
    FillFinData()

  End Sub

  ''' <summary>
  ''' Reads one record for ReportName and cuts two blocks out of the same field with getdBlock. Both
  ''' blocks are comma-separated: the first fills DGVFin in rows of four, and the second fills
  ''' DGVInt in rows of seven.
  ''' </summary>
  Public Sub FillFinData()

    Dim DT As New DataTable
    Dim DtFinData As New DataTable

    Try

      Reader = dy(StringTable.GetString(-339707760) & ReportName & StringTable.GetString(-339734307))

      DtFinData.Rows.Clear()

      Reader.Read()

      Dim s As String = getdBlock(CStr(Reader(StringTable.GetString(-339707652))), 0, StringTable.GetString(-339707698), StringTable.GetString(-339707686), String.Empty, False, False, False)
      Dim s1 As String = getdBlock(CStr(Reader(StringTable.GetString(-339707652))), 0, StringTable.GetString(-339707867), StringTable.GetString(-339707849), String.Empty, False, False, False)

      Reader.Close()

      Dim fData() As String = s.Split(",")
      Dim fDataG() As String = s1.Split(",")

      DtFinData.Columns.Add(New DataColumn(StringTable.GetString(-339713477), Type.GetType(StringTable.GetString(-339735709))))
      DtFinData.Columns.Add(New DataColumn(StringTable.GetString(-339713434), Type.GetType(StringTable.GetString(-339735709))))
      DtFinData.Columns.Add(New DataColumn(StringTable.GetString(-339713447), Type.GetType(StringTable.GetString(-339735709))))
      DtFinData.Columns.Add(New DataColumn(StringTable.GetString(-339713140), Type.GetType(StringTable.GetString(-339735709))))
      DtFinData.Columns.Add(New DataColumn(StringTable.GetString(-339713081), Type.GetType(StringTable.GetString(-339735709))))

      ' U takes the values 0, 4, 8, 12 and 16, so five rows are built. Each row reads fData(U) to
      ' fData(U + 3), and each gets its own label in the first column. Fewer than 20 values make
      ' the last row go out of range.
      Dim U As Integer = 0
      While U <= 16

        CurrentRow = DtFinData.NewRow

        If U = 0 Then CurrentRow(StringTable.GetString(-339713477)) = StringTable.GetString(-339707903)
        If U = 4 Then CurrentRow(StringTable.GetString(-339713477)) = StringTable.GetString(-339707891)
        If U = 8 Then CurrentRow(StringTable.GetString(-339713477)) = StringTable.GetString(-339707875)
        If U = 12 Then CurrentRow(StringTable.GetString(-339713477)) = StringTable.GetString(-339713361)
        If U = 16 Then CurrentRow(StringTable.GetString(-339713477)) = StringTable.GetString(-339713798)
        CurrentRow(StringTable.GetString(-339713434)) = fData(U)
        CurrentRow(StringTable.GetString(-339713447)) = fData(U + 1)
        CurrentRow(StringTable.GetString(-339713140)) = fData(U + 2)
        CurrentRow(StringTable.GetString(-339713081)) = fData(U + 3)

        DtFinData.Rows.Add(CurrentRow)

        U = U + 4

      End While

      DGVFin.DataSource = DtFinData

      DT.Clear()
      DT.Columns.Add(New DataColumn(StringTable.GetString(-339713907), Type.GetType(StringTable.GetString(-339735709))))
      DT.Columns.Add(New DataColumn(StringTable.GetString(-339713824), Type.GetType(StringTable.GetString(-339735709))))
      DT.Columns.Add(New DataColumn(StringTable.GetString(-339707796), Type.GetType(StringTable.GetString(-339735709))))
      DT.Columns.Add(New DataColumn(StringTable.GetString(-339713856), Type.GetType(StringTable.GetString(-339735709))))
      DT.Columns.Add(New DataColumn(StringTable.GetString(-339713827), Type.GetType(StringTable.GetString(-339735709))))
      DT.Columns.Add(New DataColumn(StringTable.GetString(-339714031), Type.GetType(StringTable.GetString(-339735709))))
      DT.Columns.Add(New DataColumn(StringTable.GetString(-339714018), Type.GetType(StringTable.GetString(-339735709))))

      Dim fdgLen As Integer = fDataG.Length - 1
      ' History values come in groups of seven, one group per row. For example, 21 values give
      ' rows at fx = 0, 7 and 14. A partial last group goes out of range, and the Catch runs
      ' instead of the binding below and shows both grids empty.
      For fx As Integer = 0 To fdgLen Step 7

        CurrentRow = DT.NewRow
        CurrentRow(StringTable.GetString(-339713907)) = fDataG(fx)
        CurrentRow(StringTable.GetString(-339713824)) = fDataG(fx + 1)
        CurrentRow(StringTable.GetString(-339707796)) = fDataG(fx + 2)
        CurrentRow(StringTable.GetString(-339713856)) = fDataG(fx + 3)
        CurrentRow(StringTable.GetString(-339713827)) = fDataG(fx + 4)
        CurrentRow(StringTable.GetString(-339714031)) = fDataG(fx + 5)
        CurrentRow(StringTable.GetString(-339714018)) = fDataG(fx + 6)
        DT.Rows.Add(CurrentRow)

      Next

      DGVInt.DataSource = DT
      ' DGVInt is sorted descending on its first column after binding.
      DGVInt.Sort(DGVInt.Columns(0), ListSortDirection.Descending)

    Catch ex As Exception
      ' Both grids are rebound to emptied tables, so no earlier report's figures stay on screen
      ' after a failure.
      DtFinData.Rows.Clear()
      DT.Rows.Clear()
      DGVFin.DataSource = DtFinData
      DGVInt.DataSource = DT
      MsgBox(ex.Message, MsgBoxStyle.Critical)
    End Try

  End Sub


#Region " Advanced Stuff "

  ''' <summary>
  ''' Removes the text filter so every row of _dataTable shows again, then reruns the analysis.
  ''' </summary>
  Private Sub OnClearFilter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clFilterButton.Click

    _suppressEvents = True
    ' Stays False after this method ends, so grid clicks stay ignored until other code sets it
    ' again.
    _isGridReady = False

    FourthInputBox.Text = String.Empty

    _dataTable.DefaultView.RowFilter = String.Empty

    ' Cleared before DoAnalysis, so the analysis runs with handlers active again.
    _suppressEvents = False

    DoAnalysis()

  End Sub

  Private Sub OnSearchKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FourthInputBox.KeyDown

    ' Keys.D0 is the top-row 0 key, not NumPad0. The key press is not suppressed, so the 0
    ' character is still inserted into the emptied box after this handler.
    If e.KeyCode = Keys.D0 Then
      FourthInputBox.Text = String.Empty
    End If

  End Sub

#End Region

End Class
