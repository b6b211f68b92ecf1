' Manages the rows of table tblPF through a grid and two text boxes, via an OleDb adapter whose
' commands come from a command builder. The grid and a CurrencyManager share one DataTable. Each
' change of the selected row copies that row into the text boxes and sets drw, which edit and
' delete then act on. Every add, edit or delete is sent to the database at once with da.Update and
' logged.
Imports System.Data.OleDb

Public Class frmPFSett

    Private tb As DataTable
    Private da As OleDbDataAdapter
    Private drw As DataRow
    Private col As DataColumn
    Private WithEvents CrM As CurrencyManager

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub frmPFSett_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'بارگذاري اطلاعات در گريد
        da = New OleDbDataAdapter("SELECT * FROM tblPF", Database.Connection)
        ' The builder derives the INSERT, UPDATE and DELETE commands from the SELECT, and
        ' da.Update needs them to write changed rows.
        Dim comBuild As New OleDbCommandBuilder(da)
        tb = New DataTable
        ' The grid bound to tb uses the same manager from the form's BindingContext, so picking a
        ' grid row raises PositionChanged.
        CrM = Me.BindingContext(tb)
        da.Fill(tb)
        DGV.DataSource = tb
        col = tb.Columns("gcName")
        ' A duplicate name, on add or rename, now throws, and the Catch below shows it.
        col.Unique = True
        Database.WriteLog("وارد بخش مديريت تعرفه ها شده است")
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub CrM_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CrM.PositionChanged
        FillData()  'با هر تغيير رديف انتخاب شده، از اين کد استفاده مي شود
    End Sub

    Public Sub FillData()
        ' Position is -1 when the table has no rows.
        If CrM.Position = -1 Then Exit Sub
        Try
            drw = CType(CrM.Current, DataRowView).Row
            txtNam.Text = drw("gcName")
            txtCom.Text = drw("clCom")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all three buttons and sender picks the action, so the checks below also
    ''' run before a delete.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click, btnEdit.Click, btnAdd.Click
        '/////////////// کنترل منطقی
        If Val(txtCom.Text) <= 0 Then
            MsgBox(VarMsgIn1, MsgBoxStyle.Information)
            txtCom.Text = String.Empty
            txtCom.Focus() : Exit Sub
        End If
        If txtNam.Text = VarMsgIn7 Then txtNam.Text = String.Empty
        If txtNam.Text = String.Empty Then
            MsgBox(VarMsgIn2, MsgBoxStyle.Critical)
            txtNam.Focus() : Exit Sub
        End If

        '/////////////// ثبت در جدول
        Try
            If sender Is btnAdd Then
                drw = tb.NewRow()
                drw("gcName") = txtNam.Text
                drw("clCom") = txtCom.Text
                tb.Rows.Add(drw)
                da.Update(tb)

            ElseIf sender Is btnDel Then
                ' The row named VarMsgIn3 cannot be deleted, and an edit keeps its name.
                If drw("gcName") = VarMsgIn3 Then
                    MsgBox(VarMsgIn9, MsgBoxStyle.Critical) : Exit Sub
                End If
                If MsgBox(VarMsgIn4 & drw("gcName") & VarMsgIn10, MsgBoxStyle.YesNo + MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
                    Dim tarifas As String = drw("gcName")
                    drw.Delete() : da.Update(tb)
                    Database.WriteLog("تعرفه ي " & tarifas & VarMsgIn14)
                End If

            ElseIf sender Is btnEdit Then
                ' The old name is saved for the log before it is overwritten.
                Dim tarifas As String = drw("gcName")
                If drw("gcName") <> VarMsgIn3 Then drw("gcName") = txtNam.Text
                drw("clCom") = txtCom.Text
                da.Update(tb)
                Database.WriteLog("تعرفه ي " & drw("gcName") & VarMsgIn15 & tarifas & VarMsgIn14)
            End If
            ' Reloads the text boxes from the current row after the change.
            FillData()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmPFSett_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCom.KeyPress
        Database.KeyTab(e)
    End Sub

End Class
