Imports System.IO

''' <summary>
''' A Windows form that pulls market data from a remote server and writes it into the local database
''' through crl, one SQL statement per record. UpdateButton_Click calls UpdatePrice, UpdateNews,
''' UpdateSoftware or DownloadFinData, depending on which radio buttons are checked. Each task
''' builds its request from the shared host, fetches a text reply with getdFromWebS and cuts it into
''' marker-delimited blocks with getdBlock. It then splits each block into a flat array and reads
''' that array in fixed-size strides. The console field, set on load from the last_warned setting,
''' adds a software check to the next click. The data source combo picks the host used in the
''' request URLs.
''' </summary>
Public Class frmUpdate

    'Tasks:
    '1) Price
    '2) News
    '3) Software

    Dim console As Boolean = False

    Private Sub UpdateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateButton.Click

        ' The button is disabled and the cursor set to wait while the chosen tasks run, so the
        ' work cannot be started twice from this button; both are restored only after the tasks
        ' return.
        UpdateButton.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        DetailLabel.Text = "Preparing to update ..."
        ' Refresh repaints the label at once, because the UI thread is busy with the synchronous
        ' work that follows and would not otherwise show the new text.
        DetailLabel.Refresh()

        If PriceRadio.Checked = True Then 'update price
            UpdatePrice()
        End If

        If NewsRadio.Checked = True Then
            UpdateNews()
        End If

        If SoftRadio.Checked = True Then
            Call UpdateSoftware()
            ' Clearing console here stops the check at the end of this handler from running
            ' UpdateSoftware a second time in the same click.
            console = False
        End If

        If FinPerformRadio.Checked = True Then
            DownloadFinData()
        End If

        ' console is set in frmUpdate_Load when today is one to three days before last_warned, so
        ' whatever task was picked is followed by one software check, and the flag is then cleared
        ' for later clicks.
        If console = True Then
            Call UpdateSoftware()
            console = False
        End If

        Me.Cursor = Cursors.Default
        UpdateButton.Enabled = True


    End Sub

    ''' <summary>
    ''' The filter is the stored lastupdate date formatted as yyyyMMdd, eight digits with year, then
    ''' month, then day. The reply's blocks are written to companies, news, prices and further
    ''' tables, followed by one wide statement per 52-field price row, and today's date is then
    ''' stored both in the database and in a setting.
    ''' </summary>
    Public Sub UpdatePrice()

        Try
            ' The setting is converted to Date implicitly, so it must hold a valid date; a failed
            ' conversion is reported by the outer Catch.
            Dim cD As Date = ReadSetting("lastupdate", String.Empty)
            Dim fD As String = Format(cD, "yyyyMMdd") 'fD will be the value for the filter

            Dim msg As String = getFileState("lastupdate")
            ' getFileState reports success with the exact text "1*1"; any other text is used as
            ' the error message shown by the outer Catch.
            If msg <> "1*1" Then
                Throw New Exception(msg)
            Else
                DetailLabel.Text = "Sending request to censor ..."
                DetailLabel.Refresh()

                'get the data with websevice, result:string
                Dim str As String = getdFromWebS(host + "/daily.asp?filter=" + fD + StringLookup.om(-339678535) + market, String.Empty, True, String.Empty, True)

                ' A reply containing SEP is treated as a notice that must be accepted first, so
                ' nothing is written.
                If str.IndexOf(SEP) <> -1 Then
                    Throw New Exception(SYSC + Separator + "Accept the letter from the censor first before you update.")
                End If

                ' Without the ^S1- marker the reply is not a data package.
                If str.IndexOf("^S1-") = -1 Then
                    Throw New Exception(SYSC + Separator + "Invalid data from censor.")
                End If

                ' Each block is the text between two markers: s from ^S1- to ^P1-, p from ^P1- to
                ' ^N, n from ^N to ^D, d from ^D on, and t between markers looked up through
                ' StringLookup.
                Dim s, p, n, d, t As String
                'so, now this data will be in the str string, every separate data follows the SEP char
                'we can get news, prices, alphabet, deals with the getblock function from this string
                s = getdBlock(str, 0, "^S1-", "^P1-", String.Empty, False, False, False)
                p = getdBlock(str, 0, "^P1-", "^N", String.Empty, False, False, False)
                n = getdBlock(str, 0, "^N", "^D", String.Empty, False, False, False)
                d = getdBlock(str, 0, "^D", StringLookup.om(-339669603), String.Empty, False, False, False)
                t = getdBlock(str, 0, StringLookup.om(-339669523), StringLookup.om(-339669505), String.Empty, False, False, False)

                ' Only s, p and n must be non-empty; d and t may be empty, and their loops run
                ' inside Try blocks that discard errors.
                If s = String.Empty Or p = String.Empty Or n = String.Empty Then
                    Throw New Exception(SYSC + Separator + "Invalid data from censor.")
                End If

                'these are the data from the censor
                'S1 - the alphabet, the companies
                'P1 - the prices
                'N - news

                Dim s_s As String() = s.Split("|")
                ' Like s_s, every block becomes a flat field array read in strides: 10 fields per
                ' company row, 4 per news row, 7 per d or t row and 52 per price row. The array
                ' length must cover whole rows.
                Dim p_s As String() = p.Split("|")
                Dim n_s As String() = n.Split("|")
                Dim d_s As String() = d.Split("|")
                Dim t_s As String() = t.Split("|")

                DetailLabel.Text = "Updating alphabet ..."
                DetailLabel.Refresh()

                ' For BSE and VSE, companies.TTSV is first copied to a backup named from the day
                ' number and the short month name; overwrite is True, so a second run on the same
                ' day replaces that day's copy.
                If market = BSE Or market = VSE Then
                    Dim ttsvFile As String = db_dir & "companies.TTSV"
                    File.Copy(ttsvFile, db_dir + "companies_" + CStr(Today.Day) + MonthName(Today.Month, True) + ".TTSV", True)
                End If

                'write s
                For RowIndex = 0 To s_s.Length - 1 Step 10
                    ' A company row has two quoted text fields escaped by SqlText, followed by
                    ' eight numbers passed through Val, so a non-numeric field becomes 0 rather
                    ' than failing.
                    Dim q As String = "Insert into companies values( " + vbQuote + SqlText(s_s(RowIndex)) + vbQuote + ", " + vbQuote + SqlText(s_s(RowIndex + 1)) + vbQuote + ", " + CStr(Val(s_s(RowIndex + 2))) + ", " + CStr(Val(s_s(RowIndex + 3))) + ", " + CStr(Val(s_s(RowIndex + 4))) + ", " + CStr(Val(s_s(RowIndex + 5))) + ", " + CStr(Val(s_s(RowIndex + 6))) + ", " + CStr(Val(s_s(RowIndex + 7))) + ", " + CStr(Val(s_s(RowIndex + 8))) + ", " + CStr(Val(s_s(RowIndex + 9))) + " )"
                    crl(q)
                    ' The second statement reuses the same row's two text fields and its next five
                    ' numbers, behind a statement head taken from StringLookup.
                    Dim q1 As String = StringLookup.om(-339669681) + SqlText(s_s(RowIndex)) + vbQuote + ", " + vbQuote + SqlText(s_s(RowIndex + 1)) + vbQuote + ", " + CStr(Val(s_s(RowIndex + 2))) + ", " + CStr(Val(s_s(RowIndex + 3))) + ", " + CStr(Val(s_s(RowIndex + 4))) + ", " + CStr(Val(s_s(RowIndex + 5))) + ", " + CStr(Val(s_s(RowIndex + 6))) + " )"
                    crl(q1)
                Next

                'write n 
                For RowIndex = 0 To n_s.Length - 1 Step 4
                    ' A news row has two quoted text fields and two numbers.
                    Dim q = "insert into news values ( " + vbQuote + SqlText(n_s(RowIndex)) + vbQuote + ", " + vbQuote + SqlText(n_s(RowIndex + 1)) + vbQuote + ", " + CStr(Val(n_s(RowIndex + 2))) + ", " + CStr(Val(n_s(RowIndex + 3))) + " )"
                    crl(q)
                Next

                ' One Try wraps the whole d loop, so the first failing row stops the remaining d
                ' rows but not the rest of the update.
                Try
                    'write d
                    For RowIndex = 0 To d_s.Length - 1 Step 7
                        ' A d row has one quoted name and six numbers.
                        crl("insert into prices values( " + vbQuote + SqlText(d_s(RowIndex)) + vbQuote + ", " + CStr(Val(d_s(RowIndex + 1))) + ", " + CStr(Val(d_s(RowIndex + 2))) + ", " + CStr(Val(d_s(RowIndex + 3))) + ", " + CStr(Val(d_s(RowIndex + 4))) + ", " + CStr(Val(d_s(RowIndex + 5))) + ", " + CStr(Val(d_s(RowIndex + 6))) + " )")
                    Next
                Catch ex As Exception

                End Try

                Try
                    'write t
                    For RowIndex = 0 To t_s.Length - 1 Step 7
                        ' A t row has four quoted text fields and three numbers.
                        crl(StringLookup.om(-339668288) + SqlText(t_s(RowIndex)) + "', dspread='" + SqlText(t_s(RowIndex + 1)) + vbQuote + ", " + vbQuote + SqlText(t_s(RowIndex + 2)) + vbQuote + ", " + vbQuote + SqlText(t_s(RowIndex + 3)) + vbQuote + ", " + CStr(Val(t_s(RowIndex + 4))) + ", " + CStr(Val(t_s(RowIndex + 5))) + ", " + CStr(Val(t_s(RowIndex + 6))) + " )")
                    Next
                Catch ex As Exception

                End Try

                'write p
                For RowIndex = 0 To p_s.Length - 1 Step 52
                    ' This Try sits inside the loop, so a failing pair for one price row is
                    ' skipped and the loop goes on to the next row 52 fields later; only the row's
                    ' first field is used.
                    Try
                        crl(StringLookup.om(-339668429) + SqlText(p_s(RowIndex)) + vbQuote + " )")
                        crl(StringLookup.om(-339668453) + SqlText(p_s(RowIndex)) + vbQuote + " )")
                    Catch ex As Exception

                    End Try
                Next

                ' This is the second pass over the same rows. Fields 31, 33, 36 and 37 become "and
                ' ...date=" clauses only when IsDate accepts them; otherwise they add an empty
                ' string. For the second row RowIndex is 52, so its odate field is p_s(83).
                For RowIndex = 0 To p_s.Length - 1 Step 52
                    Dim o As Object
                    Dim h, op, hp As String
                    o = String.Empty
                    h = String.Empty
                    op = String.Empty
                    hp = String.Empty

                    If IsDate(p_s(RowIndex + 31)) = True Then
                        o = "and odate= " + vbQuote + SqlText(p_s(RowIndex + 31)) + vbQuote
                    End If

                    If IsDate(p_s(RowIndex + 33)) Then
                        h = "and hdate= " + vbQuote + SqlText(p_s(RowIndex + 33)) + vbQuote
                    End If

                    If IsDate(p_s(RowIndex + 36)) Then
                        op = "and opdate= " + vbQuote + SqlText(p_s(RowIndex + 36)) + vbQuote
                    End If

                    If IsDate(p_s(RowIndex + 37)) Then
                        hp = "and hpdate= " + vbQuote + SqlText(p_s(RowIndex + 37)) + vbQuote
                    End If

                    ' Fields 1, 3 to 6, 15, 32, 34 and 35 go in as text, and the other fields up
                    ' to 50 go in as numbers through Val. Field 0 is appended last, and field 51
                    ' is never read.
                    CommandText = StringLookup.om(-339668085) & p_s(RowIndex + 1) & StringLookup.om(-339667994) & Val(p_s(RowIndex + 2)) & _
                    StringLookup.om(-339667978) & p_s(RowIndex + 3) & StringLookup.om(-339668026) & p_s(RowIndex + 4) & _
                    StringLookup.om(-339668009) & p_s(RowIndex + 5) & StringLookup.om(-339668187) & p_s(RowIndex + 6) & _
                    StringLookup.om(-339668171) & Val(p_s(RowIndex + 7)) & StringLookup.om(-339668213) & Val(p_s(RowIndex + 8)) & _
                    StringLookup.om(-339668197) & Val(p_s(RowIndex + 9)) & StringLookup.om(-339668117) & Val(p_s(RowIndex + 10)) & _
                    StringLookup.om(-339668101) & Val(p_s(RowIndex + 11)) & StringLookup.om(-339722983) & Val(p_s(RowIndex + 12)) & _
                    StringLookup.om(-339668153) & Val(p_s(RowIndex + 13)) & StringLookup.om(-339668142) & Val(p_s(RowIndex + 14)) & _
                    StringLookup.om(-339668132) & p_s(RowIndex + 15) & StringLookup.om(-339668813) & Val(p_s(RowIndex + 16)) & _
                    StringLookup.om(-339668861) & Val(p_s(RowIndex + 17)) & StringLookup.om(-339668848) & Val(p_s(RowIndex + 18)) & _
                    StringLookup.om(-339668767) & Val(p_s(RowIndex + 19)) & StringLookup.om(-339668750) & Val(p_s(RowIndex + 20)) & _
                    StringLookup.om(-339668800) & Val(p_s(RowIndex + 21)) & StringLookup.om(-339668777) & Val(p_s(RowIndex + 22)) & _
                    StringLookup.om(-339668954) & Val(p_s(RowIndex + 23)) & StringLookup.om(-339668944) & Val(p_s(RowIndex + 24)) & _
                    StringLookup.om(-339668986) & Val(p_s(RowIndex + 25)) & StringLookup.om(-339668969) & Val(p_s(RowIndex + 26)) & _
                    StringLookup.om(-339668890) & Val(p_s(RowIndex + 27)) & StringLookup.om(-339668880) & Val(p_s(RowIndex + 28)) & _
                    StringLookup.om(-339668922) & Val(p_s(RowIndex + 29)) & StringLookup.om(-339668905) & Val(p_s(RowIndex + 30)) & "" & _
                    o & StringLookup.om(-339668574) & p_s(RowIndex + 32) & StringLookup.om(-339734307) & h & _
                    StringLookup.om(-339668560) & p_s(RowIndex + 34) & StringLookup.om(-339668601) & p_s(RowIndex + 35) & _
                    StringLookup.om(-339734307) & op & hp & _
                    StringLookup.om(-339668586) & Val(p_s(RowIndex + 38)) & StringLookup.om(-339727079) & Val(p_s(RowIndex + 39)) & _
                    StringLookup.om(-339726998) & Val(p_s(RowIndex + 40)) & StringLookup.om(-339726988) & Val(p_s(RowIndex + 41)) & _
                    StringLookup.om(-339727033) & Val(p_s(RowIndex + 42)) & StringLookup.om(-339668512) & Val(p_s(RowIndex + 43)) & _
                    StringLookup.om(-339727023) & Val(p_s(RowIndex + 44)) & StringLookup.om(-339668495) & Val(p_s(RowIndex + 45)) & _
                    StringLookup.om(-339725669) & Val(p_s(RowIndex + 46)) & StringLookup.om(-339725596) & Val(p_s(RowIndex + 47)) & _
                    StringLookup.om(-339725578) & Val(p_s(RowIndex + 48)) & StringLookup.om(-339725631) & Val(p_s(RowIndex + 49)) & _
                    StringLookup.om(-339725613) & Val(p_s(RowIndex + 50)) & _
                    StringLookup.om(-339737497) & p_s(RowIndex) & StringLookup.om(-339734307)
                    crl(CommandText)

                Next

                ' This is reached only when every step that has no Try of its own has succeeded.
                MsgBox("Data successfully saved.", MsgBoxStyle.Information)
                DetailLabel.Text = "Awaiting instructions ..."

                frmMain.Text = getLastDate()

                ' Today's date is written to the database and, through encodeValue, to a setting;
                ' a failure here is reported without undoing the data already written.
                Try
                    crl(StringLookup.om(-339668731) + Format(Today, "yyyyMMdd") + StringLookup.om(-339667227))
                    SaveSetting(StringLookup.om(-339667416), encodeValue(Format(Today, "yyyyMMdd")))
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                End Try

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

        ' This runs whether or not the update succeeded, because it sits after the outer Try;
        ' AbCheckBox_CheckedChanged keeps the checkbox value saved.
        If AbCheckBox.Checked = True Then
            frmTickTable.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Follows the same request pattern as UpdatePrice, using todaysNews.asp and a date setting
    ''' named through StringLookup. The ^N block is read as 3-field rows into tt, and the ^L block
    ''' as single links, each stored with today's date.
    ''' </summary>
    Public Sub UpdateNews()

        DetailLabel.Text = "Sending request to censor ..."
        DetailLabel.Refresh()

        Try
            Dim cD As Date = ReadSetting(StringLookup.om(-339716082), String.Empty)
            Dim fD As String = Format(cD, "yyyyMMdd") 'fD will be the value for the filter

            Dim msg As String = getFileState(StringLookup.om(-339716082))
            If msg <> "1*1" Then
                Throw New Exception(msg)
            Else
                DetailLabel.Text = "Sending request to censor ..."
                DetailLabel.Refresh()

                'get the data with websevice, result:string
                Dim str As String = getdFromWebS(host + "/todaysNews.asp?filter=" + fD + StringLookup.om(-339678535) + market, String.Empty, True, String.Empty, True)

                If str.IndexOf(SEP) <> -1 Then
                    Throw New Exception(SYSC + Separator + "Accept the letter from the censor first before you update.")
                End If

                If str.IndexOf("^S1-") = -1 Then
                    Throw New Exception(SYSC + Separator + "Invalid data from censor.")
                End If

                Dim n, l As String
                'so, now this data will be in the str string, every separate data follows the SEP char
                'we can get news, prices, alphabet, deals with the getblock function from this string
                n = getdBlock(str, 0, "^N", "^L", String.Empty, False, False, False)
                l = getdBlock(str, 0, "^L", StringLookup.om(-339667368), String.Empty, False, False, False)
                'title|mbreak^link|mbreak^date|mbreak
                'the last | will give a "null" value

                Dim n_s As String() = n.Split("|")
                Dim l_s As String() = l.Split("|")

                'write new values to the DB.
                For RowIndex = 0 To n_s.Length - 1 Step 3
                    ' Each tt row has three quoted text fields.
                    crl("insert into tt values ( " + vbQuote + SqlText(n_s(RowIndex)) + vbQuote + ", " + vbQuote + SqlText(n_s(RowIndex + 1)) + vbQuote + ", " + vbQuote + SqlText(n_s(RowIndex + 2)) + vbQuote + " )")
                Next

                ' Links are one field each, so the step is 1; empty entries are skipped, and a
                ' failing insert only drops that one link.
                For RowIndex = 0 To l_s.Length - 1
                    Try
                        If l_s(RowIndex) <> String.Empty Then
                            crl("insert into links values ( " + vbQuote + Format(Today, "yyyyMMdd") + vbQuote + ", " + vbQuote + SqlText(l_s(RowIndex)) + vbQuote + " )")
                        End If
                    Catch ex As Exception

                    End Try
                Next

                MsgBox("Data successfully saved.", MsgBoxStyle.Information)
                DetailLabel.Text = "Awaiting instructions ..."

                ' tCount is read from a setting, not counted here; prefixing "" and using Val
                ' turns a missing value into 0, and then no message is shown.
                Dim tCount As Integer = Val("" + ReadSetting("tCount", String.Empty))
                frmMain.lnkNews.Text = "Unused news (" + CStr(tCount) + " )"
                frmMain.lnkNews.Text = "Unused news (" + CStr(tCount) + " )"

                If tCount > 0 Then
                    MsgBox("There are " + CStr(tCount) + " unused news.", MsgBoxStyle.Information)
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub frmUpdate_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The form's resources are released as soon as it closes.
        Me.Dispose()
    End Sub

    Private Sub frmUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When the index actually changes, this assignment runs
        ' DataSourceCombo_SelectedIndexChanged, which points host at budapest.
        DataSourceCombo.SelectedIndex = 0
        CriteriaCombo.SelectedIndex = 0
        DurationText.Text = 1
        ' Assigning Checked can raise AbCheckBox_CheckedChanged, which saves the same value back.
        AbCheckBox.Checked = CBool(ReadSetting("bprice", CStr(False)))
        ProxyCheck.Checked = dUseProxy

        Dim last_warned As String = ReadSetting("last_warned", String.Empty)

        ' console is raised when today is one, two or three days before last_warned; for example,
        ' if last_warned is three days from today, bD equals Today. On the warned day itself, or
        ' after it, console stays False.
        If last_warned <> String.Empty Then
            Dim bD As Date = CDate(last_warned).AddDays(-3)
            Dim cD As Date = CDate(last_warned).AddDays(-2)
            Dim dD As Date = CDate(last_warned).AddDays(-1)

            If cD.Date = Today Or dD.Date = Today Or bD.Date = Today Then
                console = True
            End If
        End If


    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The number p is read from the first double-quoted text in the server reply; Val turns a
    ''' missing number into 0, which is reported as invalid. If p exceeds FileNumber, the user is
    ''' offered a download and the update program is started; otherwise only a message is shown. For
    ''' example, p = 12 with FileNumber 10 brings up the prompt.
    ''' </summary>
    Private Sub UpdateSoftware()

        Try
            Dim a As String = getdFromWebS(StringLookup.om(-339666982), String.Empty, True, String.Empty, True)
            Dim p As Single = Val("" + getdBlock(a, 0, vbQuote, vbQuote, String.Empty, False, False, _
            False))

            If p = 0 Then
                Throw New Exception(SYSC + Separator + "Invalid data from censor.")
            Else
                If p > FileNumber Then
                    If MsgBox("Your uptodate period is " + _
                    CStr(p) + " days. If you update your database" + _
                    " now you will lose " + PointUnit + "." + Separator + _
                    "Continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Information) = _
                    MsgBoxResult.No Then
                        Exit Sub
                    Else
                        ' DownloadFile is called with showUI True, a connection timeout of 5000 ms
                        ' and overwrite True, and saves the file into db_dir as updateFileV.
                        My.Computer.Network.DownloadFile(StringLookup.om(-339667824), db_dir + updateFileV, String.Empty, String.Empty, True, 5000, True)

                        ' The database connection is closed before the downloaded file starts, and
                        ' End then stops the process, so nothing after this point in the branch
                        ' runs.
                        Connection.Close()
                        UpdLDR(2)
                        Connection.Dispose()
                        Process.Start(db_dir + updateFileV)
                        UpdLDR(1)
                        End


                    End If
                Else
                    MsgBox("You should've downloaded the db. some time ago.", MsgBoxStyle.Information)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
        ' This runs on every path except the No answer, which exits early, and the confirmed
        ' download, which ends the process.
        DetailLabel.Text = "Awaiting instructions ..."
    End Sub

    Private Sub AbCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbCheckBox.CheckedChanged
        ' The Boolean is saved as it is; frmUpdate_Load reads it back through CBool.
        SaveSetting("bprice", AbCheckBox.Checked)
    End Sub

    Private Sub ProxyCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProxyCheck.CheckedChanged
        ' The shared dUseProxy changes at once as well as in the saved setting.
        dUseProxy = ProxyCheck.Checked
        SaveSetting("UseProxy", ProxyCheck.Checked)
    End Sub

    Private Sub ShowStatus(ByVal msg As String)
        DetailLabel.Text = msg
        DetailLabel.Refresh()
    End Sub

    ''' <summary>
    ''' Doubles every vbQuote so that a value containing one stays a single quoted literal: one
    ''' vbQuote becomes two.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, vbQuote, vbQuote & vbQuote)
    End Function

    ''' <summary>
    ''' Runs in three stages. First, one statement is issued per distinct dname in prices. Next, the
    ''' ^S1- block of a server reply is split on "^" into 3-field rows for companies. Last, account
    ''' data is requested using the stored lastac number, and each 5-field row is applied as an
    ''' update to companies.
    ''' </summary>
    Public Sub DownloadFinData()
        'refreshing fin performace data first
        Reader = dy("Select distinct dname from prices")
        ' Errors for a single name are discarded, so one failure does not stop the loop; Reader is
        ' closed after the loop whether or not any rows were found.
        If Reader.HasRows Then
            While Reader.Read
                Try
                    crl(StringLookup.om(-339668453) & Reader.Item("dname") & vbQuote + " )")
                Catch ex As Exception
                End Try
            End While
        End If
        Reader.Close()

        Try
            Dim l As String = getFileState("lastUpdate.txt")
            If l <> "1*1" Then
                Throw New Exception(l)
            End If

            ShowStatus("Sending request to censor ...")
            Dim a As String = getdFromWebS(StringLookup.om(-339667559), String.Empty, True)
            If a.IndexOf("^S1-") = -1 Then
                Throw New Exception(SYSC + Separator + "Invalid data from censor.")
            End If

            Dim ud As String = getdBlock(a, 0, "^S1-", "^P1-", String.Empty, False, False, False)
            ' This block splits on "^", not "|". In each row, fields 1 and 2 come first in the
            ' statement and field 0 is placed after the StringLookup text.
            Dim ud_s As String() = ud.Split("^")

            For RowIndex = 0 To ud_s.Length - 1 Step 3

                crl("insert into companies values( " + vbQuote + SqlText(ud_s(RowIndex + 1)) + vbQuote + ", " + _
                vbQuote + SqlText(ud_s(RowIndex + 2)) + StringLookup.om(-339721289) + SqlText(ud_s(RowIndex)) + StringLookup.om(-339734307))

            Next

            ShowStatus("Reading account data ...")

            ' A missing setting gives 0 through Val, and that number is appended to the request
            ' URL.
            Dim lastac As Long = Val("" + ReadSetting(StringLookup.om(-339667639), String.Empty))
            UpdLDR(1)

            ShowStatus("Sending request to server ...")
            Dim ac As String = getdFromWebS(host + StringLookup.om(-339666298) + CStr(lastac), String.Empty, True, String.Empty, True)
            ' Unlike the other tasks, a SEP here only shows a status message and skips the writes,
            ' and the success message below still appears.
            If ac.IndexOf(SEP) <> -1 Then
                ShowStatus("Wrong account or no access.")

            Else
                If ac.IndexOf("^S1-") = -1 Then
                    Throw New Exception(SYSC + Separator + "Invalid data from censor.")
                End If

                Dim ud2 As String = getdBlock(ac, 0, "^S1-", "^A1-", String.Empty, False, False, False)
                If ud2 = String.Empty Then
                    Throw New Exception(SYSC + Separator + "Invalid data from censor.")
                End If

                Dim ud2_s As String() = ud2.Split("|")

                Dim q2 As String
                ' Each account row has 5 fields: field 0 is not read, and field 3 goes in as a
                ' number through Val.
                For RowIndex = 0 To ud2_s.Length - 1 Step 5

                    q2 = "update companies set dhalt='" + SqlText(ud2_s(RowIndex + 1)) + "', dspread='" + _
                    SqlText(ud2_s(RowIndex + 2)) + vbQuote + ", " + CStr(Val(ud2_s(RowIndex + 3))) + dSEP + _
                    SqlText(ud2_s(RowIndex + 4)) + vbQuote + " )"

                    crl(q2)

                Next

                ShowStatus(StringLookup.om(-339666322))

            End If

            MsgBox("Data successfully saved.", MsgBoxStyle.Information)
            DetailLabel.Text = "Awaiting instructions ..."


        Catch ex As Exception
            ' Errors here are shown with the Information style, while the other tasks use
            ' Critical.
            MsgBox(ex.Message, MsgBoxStyle.Information)

        End Try

    End Sub

    Private Sub DurationText_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DurationText.KeyPress
        ' Keystrokes pass through NumbersOnly; DurationText_TextChanged then clamps whatever text
        ' results.
        NumbersOnly(e)
    End Sub

    Private Sub DurationText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DurationText.TextChanged

        ' Keeps the value between 1 and 30: 45 becomes 30, and 0 or empty becomes 1 because Val
        ' gives 0. Assigning Text raises this handler again, which then finds the value in range.
        If Val(DurationText.Text) > 30 Then
            DurationText.Text = 30
        End If
        If Val(DurationText.Text) < 1 Then
            DurationText.Text = 1
        End If

    End Sub

    ''' <summary>
    ''' After confirmation, the cut-off date is today minus dur days in yyyyMMdd form. It is
    ''' appended to five statements for criterion 0, or to one statement otherwise.
    ''' </summary>
    Private Sub RemoveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveButton.Click

        Dim dur As Integer = Val(DurationText.Text)
        If MsgBox("You also want to be reminded to update your database " + _
                "after " + CStr(dur) + " days?", MsgBoxStyle.Information + _
                MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        Else
            Dim lastDate As Date = ReadSetting("lastupdate", String.Empty)
            ' If the last update was today, dur drops by one; for example, dur 5 gives a cut-off
            ' four days before today.
            If lastDate = Today Then
                dur -= 1
            End If

            If Me.CriteriaCombo.SelectedIndex = 0 Then
                crl(StringLookup.om(-339666040) + _
                   Format(Today.AddDays(-dur), "yyyyMMdd") + _
                vbQuote)
                crl(StringLookup.om(-339665940) + _
             Format(Today.AddDays(-dur), "yyyyMMdd") + _
          vbQuote)

                crl(StringLookup.om(-339665961) + _
             Format(Today.AddDays(-dur), "yyyyMMdd") + _
          vbQuote)

                crl(StringLookup.om(-339666118) + _
            Format(Today.AddDays(-dur), "yyyyMMdd") + _
         vbQuote)

                crl(StringLookup.om(-339666146) + _
           Format(Today.AddDays(-dur), "yyyyMMdd") + _
        vbQuote)

            Else
                crl(StringLookup.om(-339666107) + _
              Format(Today.AddDays(-dur), "yyyyMMdd") + _
           vbQuote)
            End If

            lastDate = ReadSetting("lastupdate", String.Empty)

            ' frmMain's title is refreshed from getLastDate after the statements have run.
            frmMain.Text = getLastDate()

            MsgBox("You will be reminded.", MsgBoxStyle.Information)

        End If
    End Sub

    Private Sub DataSourceCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataSourceCombo.SelectedIndexChanged

        ' Index 0 selects budapest and any other index selects vienna; host is shared and read
        ' when the request URLs are built.
        If DataSourceCombo.SelectedIndex = 0 Then
            host = budapest
        Else
            host = vienna
        End If

    End Sub

End Class
