Imports System.IO

Public Class frmOrder
    ''' <summary>
    ''' Its columns are only added in Load, so rows can be built only after the form has loaded.
    ''' </summary>
    Private dtOrder As New DataTable
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub SubmitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubmitButton.Click

        CurrentRow = dtOrder.NewRow
        CurrentRow("ScripName") = cmbScrip2.Text
        CurrentRow("BS") = BsComboBox.Text
        ' Val reads the leading number and gives 0 for text such as "abc", so a bad entry becomes
        ' a zero price rather than an error.
        CurrentRow("Price") = Val(OrderPriceTextBox.Text)
        CurrentRow("Qty") = Val(QuantityTextBox.Text)
        CurrentRow("Status") = "In Queue"

        ' One order per scrip: a second order for a scrip already in the table is refused.
        Try
            dtOrder.Rows.Add(CurrentRow)
        Catch ex As ConstraintException
            MsgBox(ex.Message, , "frmOrder | SubmitButton_Click()")
            Exit Sub
        End Try

        Call WriteOrder()
    End Sub
    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click

        If OrderGrid.CurrentCell Is Nothing Then Exit Sub

        CurrentRow = CType(OrderGrid.CurrentRow.DataBoundItem, DataRowView).Row
        ' AcceptChanges after Delete removes the row outright; a row left in the Deleted state
        ' would throw when WriteOrder reads its fields.
        CurrentRow.Delete()
        dtOrder.AcceptChanges()

        Call WriteOrder()

    End Sub
    '--------------------------------------------------------------------------------------------------------------------
    Public Sub WriteOrder()
        Dim orderText As String
        For Each CurrentRow In dtOrder.Rows
            ' Only columns 0 to 3 are written, each followed by a comma; two orders give
            ' "A,B,10,5,C,S,20,1," before the last comma is trimmed.
            orderText = orderText & CurrentRow(0) & "," & CurrentRow(1) & "," & CurrentRow(2) & "," & CurrentRow(3) & ","
        Next
        If orderText <> String.Empty Then
            orderText = orderText.Substring(0, orderText.Length - 1)
        End If
        ' An empty table writes an empty file, which ReadOrder then loads as no orders.
        File.WriteAllText("Order.txt", orderText)
    End Sub
    '--------------------------------------------------------------------------------------------------------------------
    Public Sub ReadOrder()
        Try
            If File.Exists("Order.txt") = False Then Exit Sub
            dtOrder.Clear()
            Dim orderText As String
            orderText = File.ReadAllText("Order.txt")
            Dim spl() As String
            spl = orderText.Split(",")
            Dim m As Integer
            m = spl.Length - 1
            ' Each group of four fields becomes one row. An empty file splits into one element, so
            ' spl(k + 1) throws and the inner catch drops it; a short last group, a non-numeric
            ' price or a repeated scrip is dropped the same way.
            For k = 0 To m Step 4
                Try
                    CurrentRow = dtOrder.NewRow
                    CurrentRow(0) = spl(k)
                    CurrentRow(1) = spl(k + 1)
                    CurrentRow(2) = spl(k + 2)
                    CurrentRow(3) = spl(k + 3)

                    dtOrder.Rows.Add(CurrentRow)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
            MsgBox(ex.Message, , "frmOrder | ReadOrder()")
        End Try

    End Sub
    '--------------------------------------------------------------------------------------------------------------------
    Private Sub frmOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call FillComboBox(cmbScrip2, Connection, "ScriptName", False, False)
        cmbScrip2.SelectedIndex = 0

        BsComboBox.SelectedIndex = 0

        With dtOrder
            .Columns.Add(New DataColumn("ScripName", System.Type.GetType("System.String")))
            .Columns.Add(New DataColumn("BS", System.Type.GetType("System.String")))
            .Columns.Add(New DataColumn("Price", System.Type.GetType("System.Decimal")))
            .Columns.Add(New DataColumn("Qty", System.Type.GetType("System.Decimal")))
            .Columns.Add(New DataColumn("Status", System.Type.GetType("System.String")))
            .Columns("ScripName").Unique = True
        End With

        Call ReadOrder()

        OrderGrid.DataSource = dtOrder

        ' The setting is in minutes: the default "3" gives 3 * 60 * 1000 = 180000 ms.
        OrderTimer.Interval = CInt(Val(ReadSetting("Order Duration", "3")) * 60 * 1000)

    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Call Me.Close()
        ' The file is rewritten after Close has been called.
        Call WriteOrder()
    End Sub
End Class
