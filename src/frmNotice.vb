' Lists announcements (objn2 rows whose Объявление is not null), newest first, and lets the user
' remove one. Loading the form calls ShowData, which refills the grid and writes the count into
' two captions on frmMDI. Deleting clears the current row's Объявление and then calls ShowData
' again, so the grid and both captions drop that row.
Imports System.Data.OleDb
Imports System.Windows.Forms.DataGridView

Public Class frmNotice
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Close()
    End Sub
    Private Sub frmNotice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowData()
    End Sub

    ''' <summary>
    ''' Вывод на экран
    ''' </summary>
    Private Sub ShowData()
        NewsGrid.DataBindings.Clear()
        Dim DtAd As OleDbDataAdapter = New OleDbDataAdapter("SELECT * FROM objn2 WHERE Объявление IS NOT NULL ORDER BY Дата DESC", Database.Connection)
        Dim DtTb As DataTable = New DataTable()
        DtAd.Fill(DtTb)
        Me.NewsGrid.DataSource() = DtTb
        ' The count covers only the announcements just read, so it falls after each delete.
        My.Forms.frmMDI.InboxMenuItem.Text = "Новостей: " & DtTb.Rows.Count & " ед."
        My.Forms.frmMDI.tbInbox.Text = "Новостей: " & DtTb.Rows.Count & " ед."
        DtAd.Dispose()
        DtTb.Dispose()
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        Try
            Dim Conn As OleDbConnection = Database.Connection
            Using Cmd As New OleDbCommand("update objn2 set Объявление=Null where Айдн=?", Conn)
                ' With no current row, CurrentRow is Nothing and the outer Catch shows the error.
                Cmd.Parameters.AddWithValue("Айдн", NewsGrid.Item("Айдн", NewsGrid.CurrentRow.Index).Value)
                ' Only a connection opened here is closed here, so one already open elsewhere
                ' stays open.
                Dim WasClosed As Boolean = (Conn.State = ConnectionState.Closed)
                If WasClosed Then Conn.Open()
                Try
                    Cmd.ExecuteNonQuery()
                Finally
                    If WasClosed Then Conn.Close()
                End Try
            End Using
            MsgBox("Объявление (новость) успешно удалено.", vbOKOnly + vbInformation)
            ShowData()
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbCritical)
        End Try
    End Sub
End Class
