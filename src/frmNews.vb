Public Class frmNews

    Private newsData As String

    Private Sub Me_Load(ByVal s As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' set combo selected index value
        Me.TimeComboBox.SelectedIndex = 2

    End Sub

    Private Sub NewsWorker_DoWork(ByVal s As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles NewsWorker.DoWork

        ' clear all
        Me.newsData = String.Empty

        ' set class
        Dim m_p As New dProc.dProc

        ' do the work
        Me.newsData = m_p.ReturnNews("1")

        ' wait for the data to be populated
        Do
        Loop Until m_p.uPdt = True

        ' clean up
        m_p = Nothing

    End Sub

    Private Function EscapeCmd(ByVal value As String) As String

        ' keep each value on a single line of the news file
        If value Is Nothing Then Return String.Empty
        ' Null gives an empty field. CR and LF become spaces so each record stays on one line.
        Return value.Replace(vbCr, " ").Replace(vbLf, " ")

    End Function

    Private Sub GetNews()

        Try

            ' disable bnt
            Me.ShowButton.Enabled = False
            ' Stop the timer so a tick cannot enter GetNews again while DoEvents pumps messages.
            Me.RefreshTimer.Enabled = False

            ' invoke seperate thread run
            While Me.NewsWorker.IsBusy
                ' RunWorkerAsync throws while the worker is still busy, so wait for any earlier
                ' run to finish.
                Application.DoEvents()
            End While
            Me.NewsWorker.RunWorkerAsync()

            ' wait for background worker completed
            While Me.NewsWorker.IsBusy
                ' newsData is written on the worker thread and is only read once IsBusy turns false.
                Application.DoEvents()
            End While

            ' error during download
            If Me.newsData.Length < 30 Then Throw New Exception("Error downloading Yahoo news.")

            System.IO.File.Delete(System.IO.Path.Combine(".", "news", "News" + Format(Today(), "yyyyMMdd") + ".txt"))

            ' call and pass news into database
            Dim pieces() As String = Me.newsData.Split("|"c)
            Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(System.Globalization.CultureInfo.CurrentCulture.TextInfo.OEMCodePage)
            Database.RowCount = pieces.Length - 1
            ' Pieces come in pairs. For example "a|b|c|d" gives RowCount 3, so i is 0 and 2 and
            ' the rows are (a,b) and (c,d).
            For Database.RowIndex = 0 To Database.RowCount Step 2

                ' add records
                System.IO.File.AppendAllText(System.IO.Path.Combine(".", "news", "News" + Format(Today(), "yyyyMMdd") + ".txt"), Format(Today(), "yyyyMMdd") + "|" + EscapeCmd(pieces(Database.RowIndex)) + "|" + EscapeCmd(pieces(Database.RowIndex + 1)) + vbCrLf, enc)

            Next

            Database.UpdLDR(2)

            ' load the output data
            Dim dpt As New OleDb.OleDbDataAdapter("SELECT * FROM News" + Format(Today(), "yyyyMMdd") + ".txt", Database.Connection)
            Dim dtb As New DataTable
            dpt.Fill(dtb)
            ' The grid columns bind to F1 and F2.
            Me.DataGridNews.DataSource = dtb


        Catch ex As Exception

            ' error
            MsgBox(ex.Message, MsgBoxStyle.Critical)

        End Try

        ' enable btn
        Me.ShowButton.Enabled = True
        ' Restart the timer only when auto refresh is checked.
        Me.RefreshTimer.Enabled = Me.AutoCheckBox.Checked

        ' display counts
        Me.PageCountLabel.Text = "Total news count : " + CStr(Me.DataGridNews.RowCount) + " (Including duplicates)"

    End Sub

    Private Sub ShowButton_Click(ByVal s As Object, ByVal e As System.EventArgs) Handles ShowButton.Click

        Call GetNews()

    End Sub

    Private Sub RefreshTimer_Tick(ByVal s As Object, ByVal e As System.EventArgs) Handles RefreshTimer.Tick

        ' run again
        Call GetNews()


    End Sub

    Private Sub ExitButton_Click(ByVal s As Object, ByVal e As System.EventArgs) Handles ExitButton.Click

        ' close
        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub AutoCheckBox_CheckedChanged(ByVal s As Object, ByVal e As System.EventArgs) Handles AutoCheckBox.CheckedChanged

        ' set interval
        Me.RefreshTimer.Interval = CInt(Val(Me.TimeComboBox.Text) * 1000 * 60)
        Me.RefreshTimer.Enabled = Me.AutoCheckBox.Checked

    End Sub

    Private Sub TimeComboBox_SelectedIndexChanged(ByVal s As Object, ByVal e As System.EventArgs) Handles TimeComboBox.SelectedIndexChanged

        ' set interval
        Me.RefreshTimer.Interval = CInt(Val(Me.TimeComboBox.Text) * 1000 * 60)

    End Sub
End Class
