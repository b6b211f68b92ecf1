' Runs the group and window toolbar of the main form, of which several copies live as children of
' frmMDI. Each toolbar button opens or reuses a child copy whose Name is later tested to pick the
' Database.DoAnalize flag its irefTimer consumes, and to decide what it saves and closes on exit.
' The group panel edits a two-level tree of groups and their stocks, kept in tblGroups as rows of
' a Group name and a GroupSet stock list joined by c2, through Database.crl and ReloadCatalog.
' Other handlers merge all rows into one, export them to a file and send it on through Database
' web calls.
Imports System.IO

Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' Searches frmMDI's children by Name first, so repeated clicks bring the existing "novA"
    ''' window forward instead of opening a second copy. Only when none is found does it build a new
    ''' frmMain, colour its own button, show it, and then enable irefTimer so RunPendingAnalysis
    ''' starts ticking only after the window exists.
    ''' </summary>
    Private Sub OpenChildOne(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles a2Button.Click
        ' Exiting from this loop leaves the cursor alone, because WaitCursor has not been set yet.
        For Each chl As Form In My.Forms.frmMDI.MdiChildren
            If chl.Name = "novA" Then
                chl.BringToFront()
                Exit Sub
            End If
        Next
        Me.Cursor = Cursors.WaitCursor
        ' The child is another frmMain, so it carries these same handlers; clicking a button
        ' inside it searches frmMDI in the same way.
        Dim frm As New frmMain
        frm.MdiParent = My.Forms.frmMDI
        frm.Name = "novA"
        frm.Text = "novA"
        frm.a2Button.BackColor = System.Drawing.Color.Blue
        frm.a2Button.ForeColor = System.Drawing.Color.White
        frm.a1Button.BackColor = System.Drawing.Color.Black
        frm.Show()
        frm.BringToFront()
        frm.irefTimer.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same open-or-reuse steps as OpenChildOne, for the "dvA" window and its a3Button.
    ''' </summary>
    Private Sub OpenChildTwo(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles a3Button.Click
        For Each chl As Form In My.Forms.frmMDI.MdiChildren
            If chl.Name = "dvA" Then
                chl.BringToFront()
                Exit Sub
            End If
        Next
        Me.Cursor = Cursors.WaitCursor
        Dim frm As New frmMain
        frm.MdiParent = My.Forms.frmMDI
        frm.Name = "dvA"
        frm.Text = "dvA"
        frm.a3Button.BackColor = System.Drawing.Color.Blue
        frm.a3Button.ForeColor = System.Drawing.Color.White
        frm.a1Button.BackColor = System.Drawing.Color.Black
        frm.Show()
        frm.BringToFront()
        frm.irefTimer.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same open-or-reuse steps as OpenChildOne, for the "omv" window and its a4Button.
    ''' </summary>
    Private Sub OpenChildThree(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles a4Button.Click
        For Each chl As Form In My.Forms.frmMDI.MdiChildren
            If chl.Name = "omv" Then
                chl.BringToFront()
                Exit Sub
            End If
        Next
        Me.Cursor = Cursors.WaitCursor
        Dim frm As New frmMain
        frm.MdiParent = My.Forms.frmMDI
        frm.Name = "omv"
        frm.Text = "omv"
        frm.a4Button.BackColor = System.Drawing.Color.Blue
        frm.a4Button.ForeColor = System.Drawing.Color.White
        frm.a1Button.BackColor = System.Drawing.Color.Black
        frm.Show()
        frm.BringToFront()
        frm.irefTimer.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same open-or-reuse steps as OpenChildOne, for the "piva" window and its a5Button.
    ''' </summary>
    Private Sub OpenChildFour(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles a5Button.Click
        For Each chl As Form In My.Forms.frmMDI.MdiChildren
            If chl.Name = "piva" Then
                chl.BringToFront()
                Exit Sub
            End If
        Next
        Me.Cursor = Cursors.WaitCursor
        Dim frm As New frmMain
        frm.MdiParent = My.Forms.frmMDI
        frm.Name = "piva"
        frm.Text = "piva"
        frm.a5Button.BackColor = System.Drawing.Color.Blue
        frm.a5Button.ForeColor = System.Drawing.Color.White
        frm.a1Button.BackColor = System.Drawing.Color.Black
        frm.Show()
        frm.BringToFront()
        frm.irefTimer.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same open-or-reuse steps as OpenChildOne, for the "zlJs" window and its a6Button.
    ''' </summary>
    Private Sub OpenChildFive(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles a6Button.Click
        For Each chl As Form In My.Forms.frmMDI.MdiChildren
            If chl.Name = "zlJs" Then
                chl.BringToFront()
                Exit Sub
            End If
        Next
        Me.Cursor = Cursors.WaitCursor
        Dim frm As New frmMain
        frm.MdiParent = My.Forms.frmMDI
        frm.Name = "zlJs"
        frm.Text = "zlJs"
        frm.a6Button.BackColor = System.Drawing.Color.Blue
        frm.a6Button.ForeColor = System.Drawing.Color.White
        frm.a1Button.BackColor = System.Drawing.Color.Black
        frm.Show()
        frm.BringToFront()
        frm.irefTimer.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs for every frmMain instance that closes. Each one saves the six captions, but only the
    ''' "novA" window also stores FifthSelectorBox's index and closes the other named children.
    ''' </summary>
    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Captions 0 to 5 are joined by c1 in the same order ShowTipAboveControl maps to a1Button
        ' through a6Button, so whatever reads "Captions" must split on c1.
        Database.SaveSetting("Captions", Database.ButtonCaptions(0) & c1 & Database.ButtonCaptions(1) & c1 & Database.ButtonCaptions(2) & c1 & _
                            Database.ButtonCaptions(3) & c1 & Database.ButtonCaptions(4) & c1 & Database.ButtonCaptions(5))

        Dim frm As Form
        If Me.Name = "novA" Then
            Database.SaveSetting("DoUmb", FifthSelectorBox.SelectedIndex)
            For Each frm In My.Forms.frmMDI.MdiChildren
                If frm Is Me Then Continue For ' already closing; Close here would raise FormClosing again
                If frm.Name = "novA" Or frm.Name = "dvA" Or frm.Name = "omv" Or _
                frm.Name = "piva" Or frm.Name = "zlJs" Then
                    ' Each Close raises that child's own FormClosing, which saves the captions
                    ' again; those children are not named "novA", so they close no further
                    ' windows.
                    frm.Close()
                End If
            Next
        End If

        wb1Control.Reset()
    End Sub

    ''' <summary>
    ''' Each window consumes only the flag that belongs to its Name and clears it after one run.
    ''' While intraRefMenuItem is unchecked the flags stay set, so the analysis runs on the first
    ''' call after it is checked.
    ''' </summary>
    Private Sub RunPendingAnalysis(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles irefTimer.Tick
        If Not intraRefMenuItem.Checked Then Exit Sub
        ' In a single-line If both statements belong to Then, so the flag is cleared only after
        ' DoAnalysis returns; if DoAnalysis throws, the flag stays set and the next tick runs it
        ' again.
        If Me.Name = "novA" And Database.DoAnalize Then DoAnalysis() : Database.DoAnalize = False
        If Me.Name = "dvA" And Database.DoAnalize1 Then DoAnalysis() : Database.DoAnalize1 = False
        If Me.Name = "omv" And Database.DoAnalize2 Then DoAnalysis() : Database.DoAnalize2 = False
        If Me.Name = "piva" And Database.DoAnalize3 Then DoAnalysis() : Database.DoAnalize3 = False
        If Me.Name = "zlJs" And Database.DoAnalize4 Then DoAnalysis() : Database.DoAnalize4 = False
    End Sub

    Private Sub ShowDropDownMenu(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles moreButton.MouseDown
        ' The point is in this form's client coordinates, just below toolPanel and at
        ' moreButton's horizontal offset.
        Dim p As New Point(Me.toolPanel.Left + moreButton.Left, Me.toolPanel.Top + Me.toolPanel.Height)
        GroupMenu.Show(Me, p)
    End Sub

    ''' <summary>
    ''' Moves favPanel onto this form just under toolPanel and fills SymbolBox with ReportName,
    ''' which AddTreeNode then adds to the selected group.
    ''' </summary>
    Private Sub ShowInfoPanel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles favButton.Click
        favPanel.Parent = Me
        favPanel.Left = toolPanel.Left
        favPanel.Top = toolPanel.Top + toolPanel.Height
        ' Any exception while reading ReportName is ignored and SymbolBox keeps its previous text.
        Try
            SymbolBox.Text = ReportName
        Catch ex As Exception

        End Try
        favPanel.Visible = True
        favPanel.BringToFront()
        favTree.Focus()
    End Sub

    ''' <summary>
    ''' With no node selected, SelectedNode is Nothing and the Index read throws, so the catch shows
    ''' the same message as the explicit check.
    ''' </summary>
    Private Sub AddTreeNode(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addButton.Click
        Try
            If favTree.SelectedNode.Index < 0 Then
                MsgBox("News selected.", MsgBoxStyle.Information)
                Exit Sub
            End If
            If favTree.Nodes.Count = 0 Then
                MsgBox("No Groups to delete.", MsgBoxStyle.Information)
                Exit Sub
            End If
            EditTreeNode(0, Me.favTree.SelectedNode)
        Catch ex As Exception
            MsgBox("News selected.", MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Mode 0 adds SymbolBox.Text to the group of node; any other mode removes node. Both paths
    ''' then rebuild the whole group's stock list, write it to tblGroups and refresh _lookupMap for
    ''' that group.
    ''' </summary>
    Private Sub EditTreeNode(ByVal mode As Byte, ByVal node As TreeNode)
        Dim stockList As String
        Dim groupNode As TreeNode
        Dim PrevNode As TreeNode
        If mode = 0 Then
            ' Za dodavanje nove grupe
            If node.Level = 1 Then
                groupNode = node.Parent
            Else
                groupNode = node
            End If
            For Each nd As TreeNode In groupNode.Nodes
                ' The comparison is exact and case-sensitive; a duplicate leaves before the tree
                ' or the database is touched.
                If nd.Text = SymbolBox.Text Then Exit Sub
            Next

            groupNode.Nodes.Add(SymbolBox.Text, SymbolBox.Text)
            PrevNode = groupNode.LastNode
        Else
            ' PrevNode is read before Remove, so the selection later moves to the sibling above;
            ' for the first stock it is Nothing.
            PrevNode = node.PrevNode
            groupNode = node.Parent
            node.Remove()
        End If

        ' For stocks "A" and "B" the loop builds c2 & "A" & c2 & "B". Substring(1) then drops the
        ' first character, which is the leading separator when c2 is one character.
        stockList = String.Empty
        ' An empty group skips the join and the length check, so removing its last stock writes an
        ' empty GroupSet.
        If groupNode.Nodes.Count > 0 Then
            ' The shared Database.RowIndex is used as the loop counter, so any value stored there
            ' before is overwritten.
            For Database.RowIndex = 0 To groupNode.Nodes.Count - 1
                stockList &= c2 & groupNode.Nodes.Item(Database.RowIndex).Text
            Next
            stockList = stockList.Substring(1)
            ' On a list over 254 characters the method leaves without writing, and the tree change
            ' made above is not undone.
            If stockList.Length > 254 Then
                MsgBox("++ Too many stocks in group.", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If
        ' Quotes are doubled so names with apostrophes stay inside the SQL string literals; each
        ' edit inserts a row.
        Database.crl("insert into tblGroups (GroupSet, [Group]) values('" & _
                    stockList.Replace("'", "''") & "', '" & groupNode.Text.Replace("'", "''") & "')")
        Try
            favTree.SelectedNode = PrevNode
            favTree.Focus()

            ' The map value is the stock list with c2 swapped for c5, wrapped in single quotes;
            ' exceptions in this block are swallowed.
            _lookupMap(groupNode.Text) = "'" & stockList.Replace(c2, c5) & "'"

        Catch exx As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A group node is deleted, after a Yes answer, with every tblGroups row of that name, and then
    ''' the catalog is reloaded; a stock node goes through EditTreeNode in remove mode.
    ''' </summary>
    Private Sub DeleteSelectedNode(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles removeButton.Click
        Try
            If favTree.SelectedNode.Index < 0 Then
                MsgBox("News selected.", MsgBoxStyle.Information)
                Exit Sub
            End If

            If favTree.SelectedNode.Level = 0 Then
                ' Answering No falls through and changes nothing.
                If MsgBox("Delete Group " & favTree.SelectedNode.Text & " ??", MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Database.crl("delete from tblGroups where [group] ='" & favTree.SelectedNode.Text.Replace("'", "''") & "'")
                    MsgBox("Group removed.", MsgBoxStyle.Information)
                    ReloadCatalog()
                    ' After the reload the first group is selected when any exists, which
                    ' refreshes the button captions through UpdateSelectionInfo.
                    If favTree.Nodes.Count > 0 Then favTree.SelectedNode = favTree.Nodes(0)
                    Exit Sub
                End If
            Else
                EditTreeNode(1, Me.favTree.SelectedNode)
            End If
        Catch ex As Exception
            MsgBox("Please select Group to delete.", MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub FindNodeByInput(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newButton.Click
        Dim DiaTitle As String = "Insert new Group Name"
        Dim DiaPromt As String = "Insert new Group Name"
        Dim DiaText As String = String.Empty
        ' InputBox returns an empty string both on Cancel and on an empty entry, so both reach the
        ' message below.
        Dim newData As String = InputBox(DiaPromt, DiaTitle, DiaText)

        If newData = "" Then
            MsgBox(newData & " is not a Name.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Names of one character are dropped without a message.
        If newData.Length < 2 Then Exit Sub
        ' Separator characters and apostrophes are stripped so the name can be placed in SQL and
        ' in the c1/c2-joined formats; for example "Tech's" becomes "Techs".
        newData = newData.Replace(c1, String.Empty).Replace(c2, String.Empty).Replace(c3, String.Empty).Replace("'", String.Empty).Replace(c6, String.Empty)
        Try
            Database.crl("insert into tblGroups ([Group], GroupSet) values('" & newData & "', '')")
            Database.UpdLDR(1)
            ReloadCatalog()
            Try
                ' Selecting by key finds the new group only if its key equals the stripped name; a
                ' failed lookup is ignored.
                favTree.SelectedNode = favTree.Nodes(newData)
                favTree.Focus()
                Exit Sub
            Catch exx As Exception
                Exit Sub
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Joins the GroupSet of every tblGroups row with c2, trims the result to at most 254
    ''' characters, replaces the whole table with one row under an empty group name and reloads the
    ''' tree.
    ''' </summary>
    Private Sub LoadFromDatabase(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles syncButton.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Database.Reader = Database.dy("select * from tblGroups")
            If Database.Reader.HasRows Then
                Dim containerNewGroupSet As String

                containerNewGroupSet = String.Empty
                While Database.Reader.Read
                    ' Rows with an empty GroupSet add separators with nothing between them.
                    containerNewGroupSet &= c2 & Database.Reader.Item("GroupSet")
                End While
                containerNewGroupSet = containerNewGroupSet.Substring(1)
                If containerNewGroupSet.Length > 254 Then
                    ' Trimming stops at the last c2, so no stock is cut in half; if the first 254
                    ' characters hold a c2 at index 250, 250 characters remain. With no c2 there,
                    ' LastIndexOf gives -1, Substring throws, and the outer catch reports it
                    ' before anything is deleted.
                    containerNewGroupSet = containerNewGroupSet.Substring(0, 254)
                    Database.RowIndex = containerNewGroupSet.LastIndexOf(c2)
                    containerNewGroupSet = containerNewGroupSet.Substring(0, Database.RowIndex)
                End If
                Try
                    ' Errors from the delete are ignored and the insert still runs.
                    Database.crl("delete * from tblGroups")
                    Database.UpdLDR(1)
                Catch cas As Exception
                End Try
                ' OleDb matches ? placeholders by position, so the name passed to AddWithValue
                ' does not matter; the value needs no quote doubling.
                Using cmd As New OleDb.OleDbCommand("insert into tblGroups (GroupSet, [Group]) values(?, '')", Database.Connection)
                    cmd.Parameters.AddWithValue("?", containerNewGroupSet)
                    cmd.ExecuteNonQuery()
                End Using
                Database.UpdLDR(1)
                ReloadCatalog()
                Try
                    ' Selects the root keyed by the empty group name written above; if there is
                    ' none, the error is ignored.
                    favTree.SelectedNode = favTree.Nodes("")
                    favTree.Focus()
                Catch cas As Exception
                End Try
            Else
                MsgBox("No Groups to delete.", MsgBoxStyle.Information)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
        ' The cursor is reset after both the success and the catch paths, because the catch does
        ' not exit.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Places findPanel inside Panel2 at fundPanel's width, resets the filter controls to their
    ''' defaults, puts the selected group into cmbFav and runs SecondButton's search.
    ''' </summary>
    Private Sub ShowSettingsPanel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles applyButton.Click
        Me.Cursor = Cursors.WaitCursor
        Me.applyButton.Enabled = False
        Me.findPanel.Parent = Me.Panel2
        Me.findPanel.Width = Me.fundPanel.Width
        ' Right-aligns the panel: with Panel2 800 wide and fundPanel 300 wide, Left is 500.
        ' Top 1 and Height minus 2 leave a one-pixel margin above and below.
        Me.findPanel.Left = Me.Panel2.Width - Me.findPanel.Width
        Me.findPanel.Top = 1
        Me.findPanel.Height = Me.Panel2.Height - 2
        Me.findPanel.Visible = True
        Me.findPanel.BringToFront()

        ' The numbers are turned into text by implicit conversion. Each selector must hold at
        ' least one item, because SelectedIndex 0 on an empty list throws.
        txtPrice1.Text = 0
        txtPrice2.Text = 30000
        FirstSelectorBox.SelectedIndex = 0
        PeriodBox2.SelectedIndex = 0
        GetFilterComboBox.SelectedIndex = 0
        ThirteenthSelectorBox.SelectedIndex = 0
        TenthSelectorBox.SelectedIndex = 0
        EleventhSelectorBox.SelectedIndex = 0
        TwelfthSelectorBox.SelectedIndex = 0
        SecondSelectorBox.SelectedIndex = 0
        FourthSelectorBox.SelectedIndex = 0
        ' Tag is set by UpdateSelectionInfo from the last selected tree node.
        cmbFav.Text = Me.applyButton.Tag
        ' Runs synchronously with the defaults set above, and applyButton stays disabled until
        ' it returns.
        SecondButton.PerformClick()
        Me.Cursor = Cursors.Default
        Me.applyButton.Enabled = True
    End Sub

    ''' <summary>
    ''' Flattens tblGroups into one text file under Database.DataFolder, then has the web service
    ''' accept, import and transfer it. Each stage updates portButton's caption, and the button is
    ''' re-enabled whether the stages succeed or fail.
    ''' </summary>
    Private Sub ExportToFile(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles portButton.Click
        Me.Cursor = Cursors.WaitCursor
        Me.portButton.Enabled = False
        Database.SetCaption(Me.portButton, "Reading...")
        Try
            Dim oiDA As New OleDb.OleDbDataAdapter("select * from tblGroups", Database.Connection)
            Dim dtDataTable As New DataTable
            oiDA.Fill(dtDataTable)

            Database.CommandText = String.Empty
            ' The shared Database.CurrentRow is the loop variable, and the shared
            ' Database.CommandText is the buffer.
            For Each Database.CurrentRow In dtDataTable.Rows
                ' Rows (G1, N1) and (G2, N2) give c1 G1 c1 N1 c1 G2 c1 N2, so GroupSet and Group
                ' alternate.
                Database.CommandText &= c1 & Database.CurrentRow("GroupSet") & c1 & Database.CurrentRow("Group")
            Next
            oiDA.Dispose()
            dtDataTable.Dispose()
            ' An empty table leaves CommandText empty, so Substring(1) throws and the outer catch
            ' reports it before any file is written.
            Database.CommandText = Database.CommandText.Substring(1)

            Database.CommandText = "[GroupSet]" & Database.CommandText & "[End]"
            Database.SetCaption(Me.portButton, "tempCreat")
            Dim fileName As String = Database.ExportName & ".txt"
            File.WriteAllText(Database.DataFolder & fileName, Database.CommandText)

            ' Failures after this point are reported here, but the file already written stays in
            ' place.
            Try
                Dim configReply As String = Database.getdFromWebS("GroupSet")
                If configReply <> "OK" Then
                    ' Any reply other than exactly "OK" becomes the error message shown.
                    Throw New Exception(configReply)
                End If
                Database.SetCaption(Me.portButton, "Creating...")
                Database.ImportFile(fileName)
                Database.SetCaption(Me.portButton, "Tranfering...")
                Database.UpdLDR(4)
                Dim transferReply As String = Database.getdFromWebS("exec ReadUDP_txt " & Database.ExportName, String.Empty, True, String.Empty, True)
                ' IndexOf returning -1 means the marker is absent from the reply.
                If transferReply.IndexOf("UDP_RECEIVED") = -1 Then Throw New Exception("UDPstring was not received by IB." & Database.Separator & "Check port and IP address.")

                MsgBox("GroupSet data successfuly received in IB.", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try

            ' These resets run after the inner Try whatever its outcome; the outer catch repeats
            ' them for failures before it.
            Me.Cursor = Cursors.Default
            Me.portButton.Enabled = True
            Database.SetCaption(Me.portButton, "Create" & Database.Separator & "Group")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Me.portButton.Enabled = True
            Database.SetCaption(Me.portButton, "Create" & Database.Separator & "Group")
        End Try
    End Sub

    ''' <summary>
    ''' For a group it shows the group's own child count; for a stock it shows its parent's name and
    ''' count, so a stock in a three-stock group shows "(3) stocks". Nodes deeper than level 1
    ''' change nothing.
    ''' </summary>
    Private Sub UpdateSelectionInfo(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles favTree.AfterSelect
        If e.Node.Level = 0 Then
            Me.removeButton.Text = c3 & Database.Separator & e.Node.Text
            Me.applyButton.Text = c4 & Database.Separator & e.Node.Text
            ' Tag holds the group name whether a group or one of its stocks is selected;
            ' ShowSettingsPanel copies it into cmbFav.
            Me.applyButton.Tag = e.Node.Text
            Me.groupLabel.Text = "Group: " & e.Node.Text & " (" & e.Node.Nodes.Count & ") stocks"
        ElseIf e.Node.Level = 1 Then
            Me.removeButton.Text = c3 & Database.Separator & e.Node.Text
            Me.groupLabel.Text = "Group: " & e.Node.Parent.Text & " (" & e.Node.Parent.Nodes.Count & ") stocks"
            Me.applyButton.Text = c4 & Database.Separator & e.Node.Parent.Text
            Me.applyButton.Tag = e.Node.Parent.Text
        End If
    End Sub

    Private Sub HideInfoPanel(ByVal sender As Object, ByVal e As System.EventArgs) Handles hideButton.Click
        Me.favPanel.Visible = False
    End Sub

    Private Sub ToggleTooltipMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles openCheck.CheckedChanged
        ' Only the unchecked state moves Panel2, 600 pixels left of the form's edge; the checked
        ' state changes only the caption and tooltip.
        If Not openCheck.Checked Then
            Panel2.Left = -600
        End If
        If openCheck.Checked Then
            openCheck.Text = "Hide"
            toolTip.SetToolTip(CType(sender, Control), "Hide the group panel")
        Else
            openCheck.Text = "Show"
            toolTip.SetToolTip(CType(sender, Control), "Show the group panel")
        End If
    End Sub

    Private Sub ShowTipAboveControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles a1Button.MouseEnter, a2Button.MouseEnter, a3Button.MouseEnter, a4Button.MouseEnter, a5Button.MouseEnter, a6Button.MouseEnter
        ' Centres the label over the sender. For example, toolPanel.Left 10, sender.Left 40,
        ' sender.Width 30 and label width 60 give 10 + 40 + 15 - 30 = 35. sender is
        ' late-bound, so it must expose Left and Width.
        GetPrimaryLabel.Left = CInt(toolPanel.Left + sender.Left + sender.Width / 2 - GetPrimaryLabel.Width / 2)
        ' The label's bottom edge meets toolPanel's top: toolPanel.Top 50 and label height 20 give
        ' 30.
        GetPrimaryLabel.Top = toolPanel.Top - GetPrimaryLabel.Height
        ' Buttons a1 to a6 map to caption indexes 0 to 5, the same order HandleFormClosing saves.
        If sender Is a1Button Then
            GetPrimaryLabel.Text = Database.ButtonCaptions(0)
        ElseIf sender Is a2Button Then
            GetPrimaryLabel.Text = Database.ButtonCaptions(1)
        ElseIf sender Is a3Button Then
            GetPrimaryLabel.Text = Database.ButtonCaptions(2)
        ElseIf sender Is a4Button Then
            GetPrimaryLabel.Text = Database.ButtonCaptions(3)
        ElseIf sender Is a5Button Then
            GetPrimaryLabel.Text = Database.ButtonCaptions(4)
        ElseIf sender Is a6Button Then
            GetPrimaryLabel.Text = Database.ButtonCaptions(5)
        End If
        GetPrimaryLabel.Visible = True
    End Sub

    Private Sub HideTipLabel(ByVal sender As Object, ByVal e As System.EventArgs) Handles a1Button.MouseLeave, a2Button.MouseLeave, a3Button.MouseLeave, a4Button.MouseLeave, a5Button.MouseLeave, a6Button.MouseLeave
        ' Runs on MouseLeave of any of the six buttons that show the label.
        GetPrimaryLabel.Visible = False
    End Sub

    Private Sub OpenLinkInBrowser(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles webLink.LinkClicked
        ' The link's text is appended to a fixed base address and handed to the shell, which opens
        ' it with the default handler.
        Process.Start("http://www.stockviewer.example/viewer/" & Me.webLink.Text)
    End Sub
End Class
