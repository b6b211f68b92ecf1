' Builds a per-claim portfolio summary from the EQData table into a grid and a set of total boxes,
' and lets the user preview a print of that grid or export it. RefreshSum runs on load: it reads
' one row per claim with a positive balance, runs further queries per claim through the shared
' Database helper, adds a row to a new table and keeps running totals. The print and export
' handlers only read the grid as RefreshSum last left it.
Imports System.Data.OleDb
Public Class frmPFSum
    Private Sub frmPFSum_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RefreshSum()
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        ' The printer works on the grid's current contents and opens a preview rather than sending
        ' straight to a printer.
        Dim iPrintDataGrid As New DataGridPrinter(Me.SummaryGrid)
        With iPrintDataGrid
            .SetTitleColor(Color.Red)
            .SetTitleFont(New Font("Tahoma", 12, FontStyle.Bold, GraphicsUnit.Point))
            .UseProportionalColumns()
            .SetTitle("Portfolio Summary")
            .SetSubtitle("")
            .SetPageNumbers(True)
            .Print(System.Drawing.Printing.PrintAction.PrintToPreview)
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the grid and all total boxes from scratch on each call, using a fresh table and
    ''' zeroed totals.
    ''' </summary>
    Public Sub RefreshSum()
        Dim dt As New DataTable
        Dim shareCount As Double
        Dim claimNo As String
        Dim PBRC As Double
        Dim sellPrice As Double
        Dim competitionPrice As Double
        Dim marginValue As Single
        Dim doa As OleDb.OleDbDataAdapter
        Dim BC As Double
        Dim LC As Double
        Dim tbl As New DataTable
        tbl.Columns.Add(New DataColumn("ClaimNo", Type.GetType("System.String")))
        tbl.Columns.Add(New DataColumn("Bank_Nominal", Type.GetType("System.Decimal")))
        tbl.Columns.Add(New DataColumn("Competiton_Nominal", Type.GetType("System.Decimal")))
        tbl.Columns.Add(New DataColumn("BankEstimated", Type.GetType("System.Decimal")))
        tbl.Columns.Add(New DataColumn("LTP", Type.GetType("System.Decimal")))
        tbl.Columns.Add(New DataColumn("TProfit", Type.GetType("System.Decimal")))
        tbl.Columns.Add(New DataColumn("TP", Type.GetType("System.Decimal")))
        tbl.Columns.Add(New DataColumn("TL", Type.GetType("System.Decimal")))
        tbl.Columns.Add(New DataColumn("rrP", Type.GetType("System.Decimal")))
        tbl.Columns.Add(New DataColumn("PBal", Type.GetType("System.Decimal")))
        Dim BN As Double
        Dim TBN As Double
        Dim LTP As Double
        Dim TLTP As Double
        Dim PBR As Double
        Dim ST As Double
        Dim TTP As Double
        Dim TPL As Double
        Dim rs As OleDb.OleDbDataReader
        Dim ex As Exception
        Try
            ' One reader row per ClaimNo with a positive Balance, carrying that claim's Margin
            ' summed over those rows.
            rs = Database.dy("Select ClaimNo,sum(Margin) as Margin from EQData" & _
              " where Balance>0 group by ClaimNo order by ClaimNo")
            While rs.Read
                BN = 0
                BC = 0
                TBN = 0
                PBRC = 0
                ' Turns the summed Margin from a percentage into a fraction, so a sum of 5 becomes
                ' 0.05.
                marginValue = CSng((rs("Margin") / 100))
                ' The row is held in the shared Database.CurrentRow while it is filled, then
                ' appended to tbl at the end of the loop body.
                Database.CurrentRow = tbl.NewRow
                claimNo = CStr(rs("ClaimNo"))
                Database.CommandText = "Select Transaction, Number_Of_Shares, Paid_Rec, Nominal, Comissions, Total_Nominal, " _
                & "Portfolio_No from EQData" _
                & " WHERE Margin = ? and Margin = ?" _
                & " and Transaction='Buy' and Portfolio_No=?"
                ' The same dt is reused for every claim, so it is cleared first to keep each
                ' claim's sums from including the previous claim's rows.
                dt.Rows.Clear()
                doa = New OleDb.OleDbDataAdapter(Database.CommandText, Database.Connection)
                ' CStr keeps the Single's shown digits, so a margin of 0.05 matches a row's 0.05.
                doa.SelectCommand.Parameters.AddWithValue("@Margin", CDbl(CStr(marginValue)))
                doa.SelectCommand.Parameters.AddWithValue("@Margin", CDbl(CStr(marginValue)))
                doa.SelectCommand.Parameters.AddWithValue("@Portfolio_No", claimNo)
                doa.Fill(dt)
                ' If the query returns no rows, each sum is DBNull and CDbl throws; the empty
                ' Catch leaves that value and any later ones at the zero set at the top of the
                ' loop.
                Try
                    BN = CDbl(dt.Compute("sum(Nominal)", ""))
                    BC = CDbl(dt.Compute("sum(Comissions)", ""))
                    TBN = CDbl(dt.Compute("sum(Total_Nominal)", ""))
                    PBRC = CDbl(dt.Compute("sum(Paid_Rec)", ""))
                Catch ex
                End Try
                ' Doubling single quotes keeps a claim number that contains an apostrophe inside
                ' the SQL string literal.
                shareCount = Val(Database.FtchRcd("Number_Of_Shares", "EQData", "ClaimNo = '" & claimNo.Replace("'", "''") & "' and Portfolio_No = '" & claimNo.Replace("'", "''") & "'"))
                sellPrice = Val(Database.FtchRcd("Last_Transaction_Price", "EQData", " WHERE Transaction = 'Sell' AND ClaimNo ='" & claimNo.Replace("'", "''") & "'"))
                competitionPrice = Val(Database.FtchRcd("Last_Transaction_Price", "EQData", " WHERE Transaction = 'Competetion' AND ClaimNo ='" & claimNo.Replace("'", "''") & "'"))
                Database.CurrentRow("ClaimNo") = claimNo
                Database.CurrentRow("Bank_Nominal") = BN
                Database.CurrentRow("Competiton_Nominal") = BC
                Database.CurrentRow("BankEstimated") = TBN
                Database.CurrentRow("LTP") = PBRC
                ' The TProfit column adds the Total_Nominal and Paid_Rec sums, so 1000 and 250
                ' give 1250.
                Database.CurrentRow("TProfit") = TBN + PBRC
                Database.CurrentRow("TP") = sellPrice
                Database.CurrentRow("TL") = competitionPrice
                Database.CurrentRow("rrP") = shareCount
                Database.CurrentRow("PBal") = shareCount + BC
                ' These totals run across all claims and feed the text boxes after the loop.
                LTP = LTP + BN
                TLTP = TLTP + BC
                PBR = PBR + TBN
                TPL = TPL + PBRC
                ST = ST + sellPrice
                TTP = TTP + competitionPrice
                LC = LC + shareCount
                doa.Dispose()
                tbl.Rows.Add(Database.CurrentRow)
            End While
            dt.Dispose()
            ' Binding happens only after every claim row has been added.
            Me.SummaryGrid.DataSource = tbl
            ' The format shows positives with group separators and two or three decimals,
            ' negatives in brackets and zero as a space, so 1234.5 becomes "1,234.50" and -1234.5
            ' becomes "(1,234.50)".
            Me.BuyPriceBox.Text = Format((LTP), "0,0.00#;(#,0.00); ")
            Me.CostPriceBox.Text = Format((TLTP), "0,0.00#;(#,0.00); ")
            Me.RealizedProfitBox.Text = Format((PBR), "0,0.00#;(#,0.00); ")
            Me.UnrealizedProfitBox.Text = Format((TPL), "0,0.00#;(#,0.00); ")
            ' ResultBox shows the Total_Nominal total plus the Paid_Rec total.
            Me.ResultBox.Text = Format((PBR + TPL), "0,0.00#;(#,0.00); ")
            Me.TotalProfitBox.Text = Format((ST), "0,0.00#;(#,0.00); ")
            Me.TotalLossBox.Text = Format((TTP), "0,0.00#;(#,0.00); ")
            Me.BalanceBox.Text = Format((LC), "0,0.00#;(#,0.00); ")
            ' AssetBox shows the share-count total plus the Comissions total.
            Me.AssetBox.Text = Format((LC + TLTP), "0,0.00#;(#,0.00); ")
            rs.Close()
        Catch ex
            MsgBox(ex.Message, vbCritical)
        End Try
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub
    Private Sub btnExHTML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportHtmlButton.Click
        ' Exports the grid under the same title used for printing.
        Database.PrintGrid(Me.SummaryGrid, "Portfolio Summary")
    End Sub
End Class
