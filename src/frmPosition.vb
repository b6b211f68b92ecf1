''' <summary>
''' Position-sizing calculator: on load it fills ScripComboBox through Database.FillComboBox, and
''' choosing a scrip copies that scrip's LOT value into PriceTextBox. The calculate button checks
''' four numeric inputs, then shows a position value, a share count and a balance. BlockEvent keeps
''' the selection handler from querying the database while the list fills.
''' </summary>
Public Class frmPosition
    Dim BlockEvent As Boolean = False
    Private Sub frmPosition_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        BlockEvent = True
        Database.FillComboBox(ScripComboBox, Database.Connection, "SCRIP_NAME ", False, False)
        BlockEvent = False
        ' This runs after BlockEvent is cleared, so the handler fires once and the price box
        ' starts with the first scrip's LOT.
        If ScripComboBox.Items.Count > 0 Then ScripComboBox.SelectedIndex = 0
    End Sub

    Private Sub ScripComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScripComboBox.SelectedIndexChanged
        If BlockEvent = True Then Exit Sub
        ' Doubling single quotes keeps the scrip name inside the SQL string literal.
        Database.Reader = Database.dy("SELECT LOT FROM TB_SCRIP WHERE SCRIP_NAME = '" & Replace(ScripComboBox.Text, "'", "''") & "' ")
        Database.Reader.Read()
        PriceTextBox.Text = Database.Reader("LOT")
        Database.Reader.Close()
    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    Private Sub CalcButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcButton.Click
        ' Val gives 0 for blank or non-numeric text, so these checks also reject empty boxes.
        If Val(RiskTextBox.Text) = 0 Then
            MsgBox("Percentage Risk Cannot be Zero", MsgBoxStyle.Information)
            RiskTextBox.Focus()
            Exit Sub
        End If
        If Val(TakeProfitTextBox.Text) = 0 Then
            MsgBox("Tickets Price Cannot be Zero.`The Value Entered in Tickets Price Section is 0.`It Means, the Settings in Settings - Preferences- Minimum Tick Size is Zero", MsgBoxStyle.Information)
            TakeProfitTextBox.Focus()
            Exit Sub
        End If
        If Val(StopTextBox.Text) = 0 Then
            MsgBox("Percentage Stop Loss Cannot be Zero", MsgBoxStyle.Information)
            StopTextBox.Focus()
            Exit Sub
        End If
        If Val(PriceTextBox.Text) = 0 Then
            MsgBox("Current Price Cannot be Zero", MsgBoxStyle.Information)
            PriceTextBox.Focus()
            Exit Sub
        End If
        ' With TakeProfit 10000, Risk 2 and Stop 5: 10000 × 0.02 / 0.05 = 4000.
        Dim PositionValue As Long = CLng(((Val(TakeProfitTextBox.Text)) * ((Val(RiskTextBox.Text) / 100))) / ((Val(StopTextBox.Text)) / 100))
        ' With price 150, 4000 / 150 = 26.67, which becomes 27 as an Integer.
        Dim NumOfShares As Integer = PositionValue / Val(PriceTextBox.Text)
        SharesTextBox.Text = NumOfShares
        RequiredTextBox.Text = PositionValue
        ' With the values above, the balance is 10000 − 4000 = 6000.
        BalanceTextBox.Text = (CDbl(TakeProfitTextBox.Text) - CDbl(RequiredTextBox.Text))
    End Sub

    Private Sub Txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PriceTextBox.KeyPress, TakeProfitTextBox.KeyPress, StopTextBox.KeyPress, RiskTextBox.KeyPress
        Database.NumberKey(e)
    End Sub
End Class
