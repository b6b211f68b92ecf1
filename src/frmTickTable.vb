''' <summary>
''' Builds a grid of paired name and price labels sized to the form, then fills it from a database
''' query and colours each pair by whether the ask price is above, below or equal to the previous
''' value. When the form is shown, DrawLabels creates the grid and RefreshTicks fills it. F5
''' switches between list A and list B and refills the grid, and Escape closes the form.
''' RefreshTicks finds labels by their position in Me.Controls, so it needs DrawLabels to have run
''' first with the current cellCount. procIntraTick lets other code request a refill.
''' </summary>
Public Class frmTickTable
    Private NumColumns As Integer
    Private coffset As Integer
    Private columnMargin As Integer
    Private col0MiddleColumnMargin As Integer
    Private col0PosV As Integer
    Private rowHeight As Integer
    Private col0Width As Integer
    Private col1Width As Integer
    Private epimiddleColumnMargin As Integer
    Private labelTotalWidth As Integer
    Private row0FontName As String
    Private row0FontSize As Integer
    Private numPriceLabels As Integer
    ''' <summary>
    ''' Holds the number of name labels, which is also the number of price labels, so the price
    ''' label for cell i is at Controls index i + cellCount.
    ''' </summary>
    Private cellCount As Integer
    ''' <summary>
    ''' When True the query reads cota 'A' rows and the title says "Ask". When False it reads cota
    ''' 'B' rows and the title says "Bid".
    ''' </summary>
    Private showListA As Boolean = True
    Private tickPriceLabelString As String = "Ask"

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmTickTable_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F5 Then
            ' Flips the list and then refills at once, so the title and cells always match the
            ' list just chosen.
            showListA = Not showListA
            RefreshTicks()
        End If
    End Sub

    Private Sub frmTickTable_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.DrawLabels()
        RefreshTicks()
    End Sub

#Region "draw table"
    Sub DrawLabels()
        ' Removes every control so the indices set below start again at 0.
        Me.Controls.Clear()

        ' set up base properties
        columnMargin = 2
        rowHeight = 18
        col0MiddleColumnMargin = 0
        epimiddleColumnMargin = 0
        col0Width = 85
        col1Width = 60
        row0FontName = "Verdana"
        row0FontSize = 8
        ' Int floors the result. For example, a height of 400 gives Int(400/18) = 22, so 22 - 2 =
        ' 20 rows per column.
        numPriceLabels = CInt(Int(Me.Bounds.Height / rowHeight) - 2)
        ' Each column pair takes 85 + 60 + 2 + 0 = 147 pixels. A width of 600 gives Int(600/147) =
        ' 4 column pairs.
        NumColumns = CInt(Int(Me.Bounds.Width / (col0Width + col1Width + columnMargin + epimiddleColumnMargin)))
        ' For 4 pairs this is 145*4 + 2*6 = 592. The centring offset is then Int((600 - 592)/2) =
        ' 4.
        labelTotalWidth = (col0Width + col1Width + epimiddleColumnMargin) * NumColumns + columnMargin * (NumColumns + 2)
        coffset = CInt(Int((Me.Bounds.Width - labelTotalWidth) / 2))

        ' column base heights and body positions 
        col0PosV = 1
        ' Name labels take Controls indices 0 to cellCount-1, and price labels the next
        ' cellCount. RefreshTicks depends on this split.
        cellCount = NumColumns * numPriceLabels

        Dim cnt As Integer
        cnt = -1

        Dim blockcount As Boolean = False
        Dim absolutePos As Integer = coffset
        Dim col As Integer
        Dim n As Integer
        ' Name labels are created column by column, top to bottom, so the label at column col, row
        ' n gets index col*numPriceLabels + n. With 20 rows, column 1, row 3 is index 23.
        For col = 0 To NumColumns - 1

            For n = 0 To numPriceLabels - 1

                'symbol
                Dim nameLabel As New Label
                nameLabel.Font = New Font(row0FontName, row0FontSize, FontStyle.Regular)
                nameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
                nameLabel.Size = New Size(col0Width, rowHeight)
                nameLabel.Location = New Point(absolutePos, col0PosV + n * (rowHeight + col0MiddleColumnMargin))
                nameLabel.ForeColor = System.Drawing.Color.White
                nameLabel.BackgroundImage = My.Resources.BGMiolo2
                nameLabel.BackgroundImageLayout = ImageLayout.Stretch
                Me.Controls.Add(nameLabel)
                cnt += 1
                ' Fixes the label's index to the running counter, so the name labels take indices
                ' 0 to cellCount-1 in creation order.
                Me.Controls.SetChildIndex(nameLabel, cnt)
            Next n

            absolutePos += col0Width + col1Width + columnMargin + epimiddleColumnMargin

        Next col

        absolutePos = coffset + col0Width + epimiddleColumnMargin

        For col = 0 To NumColumns - 1

            For n = 0 To numPriceLabels - 1
                Dim priceLabel As New Label
                priceLabel.Font = New Font(row0FontName, row0FontSize, FontStyle.Regular)
                priceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
                priceLabel.Size = New Size(col1Width, rowHeight)
                priceLabel.Location = New Point(absolutePos, col0PosV + n * (rowHeight + col0MiddleColumnMargin))
                priceLabel.ForeColor = System.Drawing.Color.White
                priceLabel.BackgroundImage = My.Resources.BGMiolo2
                priceLabel.BackgroundImageLayout = ImageLayout.Stretch
                Me.Controls.Add(priceLabel)
                cnt += 1

                ' Continues the counter from cellCount, so the price labels take indices cellCount
                ' to 2*cellCount-1 in the same column and row order as the names.
                Me.Controls.SetChildIndex(priceLabel, cnt)
            Next n

            absolutePos += col1Width + columnMargin + col0Width + epimiddleColumnMargin
        Next col


    End Sub

#End Region

#Region "Actions"

    Sub procIntraTick()
        RefreshTicks()
    End Sub

    Private Sub RefreshTicks()

        Me.Cursor = Cursors.WaitCursor

        If showListA Then
            ' Rows come back in rank order. Table row yy fills cell yy, so ranks run down the
            ' first column and then on to the next column.
            Database.CommandText = "select nome, ask, prev from acoes where cota = 'A' order by [rank]"
            tickPriceLabelString = "Ask"
        Else
            Database.CommandText = "select nome, ask, prev from acoes where cota = 'B' order by [rank]"
            tickPriceLabelString = "Bid"
        End If

        ' build the fill select query
        Dim da As New System.Data.OleDb.OleDbDataAdapter(Database.CommandText, Database.Connection)

        '///////// populate table as new DataTable
        Dim table As New System.Data.DataTable()
        da.Fill(table)

        Dim roof As Integer
        Dim delta As Single

        ' These counters are Static but are set to zero at the start of each fill, so the title
        ' shows the counts from the latest refresh only.
        Static upcnt As Integer
        Static dncnt As Integer
        Static eqcnt As Integer

        ' CLEAR ////////////////////////////////
        Dim yy As Integer

        Try
            Dim cellImage As Image
            upcnt = 0
            dncnt = 0
            eqcnt = 0
            Me.Text = "fetching data"

            roof = table.Rows.Count
            ' Rows beyond the grid's capacity are left out. roof then becomes the last index to
            ' fill, or -1 when the table is empty, which skips the loop.
            If roof > cellCount Then roof = cellCount

            roof -= 1
            For yy = 0 To roof
                Database.CurrentRow = table.Rows(yy)
                ' The sign of ask minus prev picks the colour. For example, ask 10.5 and prev 10.2
                ' give 0.3, which means a green cell and upcnt plus one.
                delta = Database.CurrentRow.Item("ask") - Database.CurrentRow.Item("prev")
                If delta < 0 Then
                    dncnt += 1
                    cellImage = My.Resources.BGMioloRed
                ElseIf delta > 0 Then
                    upcnt += 1
                    cellImage = My.Resources.BGMioloGreen
                ElseIf delta = 0 Then
                    eqcnt += 1
                    cellImage = My.Resources.BGMiolo2
                End If
                ' Index yy is the name cell, and yy + cellCount is its price cell.
                Me.Controls.Item(yy).BackgroundImage = cellImage
                Me.Controls.Item(yy + cellCount).BackgroundImage = cellImage
                Me.Controls.Item(yy).Text = Database.CurrentRow.Item("nome")
                Me.Controls.Item(yy + cellCount).Text = Database.CurrentRow.Item("ask")
                Me.Controls.Item(yy).Refresh()
                Me.Controls.Item(yy + cellCount).Refresh()
            Next

            ' roof goes back to the count of filled cells, and every cell after it is blanked.
            ' With 15 rows and 80 cells, cells 15 to 79 are cleared.
            roof += 1
            If roof < cellCount Then
                For yy = roof To cellCount - 1
                    Me.Controls.Item(yy).BackgroundImage = My.Resources.BGMiolo2
                    Me.Controls.Item(yy + cellCount).BackgroundImage = My.Resources.BGMiolo2
                    Me.Controls.Item(yy).Text = String.Empty
                    Me.Controls.Item(yy + cellCount).Text = String.Empty
                    Me.Controls.Item(yy).Refresh()
                    Me.Controls.Item(yy + cellCount).Refresh()
                Next
            End If

        Catch ex As Exception
            ' Any exception inside the fill shows this message. The title below is still set,
            ' using whatever counts were reached before the exception.
            MsgBox("error fetch, please close and retry", 16)
        End Try

        ' The segment text is added to the title only when it is longer than two characters.
        If Database.Segment.Length > 2 Then
            Me.Text = tickPriceLabelString + " - up: " + CStr(upcnt) + " down: " + CStr(dncnt) + " equal: " + CStr(eqcnt) + " " + Database.StatusText + " segm: " + Database.Segment
        Else
            Me.Text = tickPriceLabelString + " - up: " + CStr(upcnt) + " down: " + CStr(dncnt) + " equal: " + CStr(eqcnt) + " " + Database.StatusText + ""
        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub AddHeaderLabel(ByVal row As Integer, ByVal colHeader As String)
        ' Creates a bold, auto-sized label on a transparent background with the given text, and
        ' appends it to the form's controls.
        Dim lbl As New Label
        lbl.Font = New Font(row0FontName, 10, FontStyle.Bold)
        lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        lbl.AutoSize = True
        lbl.Text = colHeader
        lbl.ForeColor = System.Drawing.Color.White
        lbl.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(lbl)
    End Sub

#End Region

End Class
