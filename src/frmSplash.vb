' Startup gate shown before the main window: on load it checks that the two database files exist
' and reads a stored admin password, showing the password controls only when that password is
' non-empty. After the form appears, stored settings and flags decide whether to run CleanDB, and
' once "CovDate" is 25 or more days old the shared connection is closed and frmMaintain opens
' instead. Otherwise frmMDI opens at once, or after GoButton matches the password. Reader,
' Connection, DbCommand, CommandText and RowCount are shared state from outside the form.
Imports System.IO
Imports System.Data.OleDb

Public Class frmSplash
    ''' <summary>
    ''' Decrypted admin password; empty means no prompt is shown.
    ''' </summary>
    Private vPwd As String = String.Empty
    Sub New()
        InitializeComponent()
    End Sub
    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If either file is missing, End stops the whole application.
        If File.Exists(sysAppFolder & "D.pdat") = False Or File.Exists(sysAppFolder & "D.pcfg") = False Then
            MsgBox("No Database Found!", MsgBoxStyle.Critical)
            End
        End If
        Reader = dy("SELECT * FROM [tAdmins]")
        ' Only the first row of tAdmins is used.
        Reader.Read()
        ' Prepending String.Empty turns a DBNull field into an empty string before decryption.
        vPwd = String.Empty & Decrypt(CStr(String.Empty & Reader("pPass")))
        Reader.Close()
        If vPwd.Length > 0 Then
            PassBox.Visible = True
            GoButton.Visible = True
            PassCaption.Visible = True
        End If
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoButton.Click

        ' Exact, case-sensitive comparison.
        If PassBox.Text = vPwd Then
            My.Forms.frmMDI.Show()
            Me.Close()
        Else
            MsgBox("Invalid Password", MsgBoxStyle.Critical)
            PassBox.Text = String.Empty
            PassBox.Focus()
        End If
    End Sub
    Private Sub frmSplash_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' CovDate is saved as yyyy-MM-dd so that CDate can parse it below; on first run it is set
        ' to today.
        Dim strCov As String = ReadSetting("CovDate", String.Empty)

        If strCov = String.Empty Then
            crl("")
            SaveSetting("CovDate", Format(Today(), "yyyy-MM-dd"))
            strCov = Format(Today(), "yyyy-MM-dd")
        End If
        If getFlag("arch", String.Empty, String.Empty) = True Then
            crl("")
            crl("_2")
            crl("")
            CleanDB()
        End If
        If getFlag("pCertify", String.Empty, String.Empty) = True Then
            crl("_cert")
        End If

        ' A date saved 25 days ago gives 25 and takes this branch; 24 days does not.
        If DateDiff(DateInterval.Day, CDate(strCov), Today()) >= 25 Then
            CBC()
            SaveSetting("CovDate", Format(Today(), "yyyy-MM-dd"))
            MsgBox("You’ve chosen convenience! Your Database will be free for the table " & vbNewLine & "volatility during this sesion.", MsgBoxStyle.Information)
            ' The command and connection are released before frmMaintain opens.
            DbCommand.Connection = Nothing
            DbCommand.Dispose()
            Connection.Close()
            UpdLDR(3)
            Connection.Dispose()
            MsgBox("Please Restart Syreren: www.vendor.example" & vbNewLine & "Register Tool Available", MsgBoxStyle.Information)
            UpdLDR(2)
            My.Forms.frmMaintain.Show()
            Me.Close()
            UpdLDR(2)
            Exit Sub
        End If
        ' With a password set, the form stays open for GoButton.
        If vPwd.Length > 0 Then Exit Sub
        My.Forms.frmMDI.Show()
        Me.Close()
    End Sub
    Private Sub CleanDB()
        MsgBox("", MsgBoxStyle.Information)
        Me.Cursor = Cursors.WaitCursor
        crl("")
        crl("")
        UpdLDR(3)
        crl("")
        UpdLDR(2)
        crl("")
        MsgBox("", MsgBoxStyle.Information)
        CommandText = ""
        Dim adapter As New OleDbDataAdapter(CommandText, Connection)
        Dim table As New DataTable
        adapter.Fill(table)
        ' RowCount is the last row index, so an empty result gives -1 and returns early with the
        ' cursor restored.
        RowCount = table.Rows.Count - 1
        If RowCount < 0 Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim balances As Dictionary(Of String, Double)
        Dim lastDate As Date = CDate(table.Compute("", String.Empty))
        balances = New Dictionary(Of String, Double)
        Dim rows() As DataRow
        Dim prevKey As String
        Dim groupNo As Integer = 1
        prevKey = String.Empty
        table.Columns.Add(New DataColumn("", Type.GetType("")))
        ' Rows are walked in sorted order; groupNo rises whenever the key differs from the
        ' previous row, so keys A, A, B get 1, 1, 2.
        rows = table.Select(String.Empty, "")
        For Each CurrentRow In rows
            If Not balances.ContainsKey(CurrentRow("")) Then
                balances.Add(CurrentRow(""), 0)
            End If
            ' balances keeps a running total per key.
            balances(CurrentRow("")) = balances(CurrentRow("")) + CurrentRow("")
            If prevKey = String.Empty Then
                prevKey = CurrentRow("")
            End If
            If prevKey = CurrentRow("") Then
                CurrentRow("") = groupNo
            Else
                groupNo += 1
                CurrentRow("") = groupNo
                prevKey = CurrentRow("")
            End If
        Next
        Reader = dy("")
        If Reader.HasRows Then
            While Reader.Read()
                ' Each reader row adds to its key's balance before a row dated the day before
                ' lastDate is written.
                balances(Reader("")) = balances(Reader("")) + Reader("")
                crl("" & Format(lastDate.AddDays(-1), "yyyy-MM-dd") & "" & balances(Reader("")) & "" & balances(Reader("")) & "" & balances(Reader("")) & "" & Reader("") & "")
            End While
        End If
        Reader.Close()
        For Each CurrentRow In table.Rows
            ' Subtracting each row's amount makes the written balance the value remaining after
            ' that row.
            balances(CurrentRow("")) = balances(CurrentRow("")) - CurrentRow("")
            crl("" & CurrentRow("") & "" & CurrentRow("") & "" & CurrentRow("") & "" & CurrentRow("") & "" & CurrentRow("") & "" & CurrentRow("") & "" & CurrentRow("") & "" & CurrentRow("") & "" & balances(CurrentRow("")) & "" & CurrentRow("") & "" & CurrentRow("") & "" & CurrentRow("") & "")
        Next
        crl("")
        Me.Cursor = Cursors.Default
        MsgBox("", MsgBoxStyle.Information)
    End Sub
End Class
