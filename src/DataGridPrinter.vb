' Prints a DataGridView through a PrintDocument, either into a preview dialog or straight to the
' printer. The outer class only stores options set through its setters, and they take effect at
' the next Print call. Print builds a fresh PrintDocument and a GridPrintState, which measures the
' columns once, when it is constructed. BeginPrint then resets the state's counters, and each
' PrintPage event asks the state to draw one page and say whether another follows. Columns too
' wide for one page are split into groups, and every row is printed for one group before the next
' group starts again at the first row.
Imports System.Drawing.Printing

Partial Public NotInheritable Class DataGridPrinter

    Private printState As GridPrintState
    Friend WithEvents mDoc As PrintDocument
    Private grid As DataGridView

    Private pageSetup As PageSettings
    Private previewDialog As PrintPreviewDialog
    Private printSetupDialog As PrintDialog
    ''' <summary>
    ''' Label placed before the page number in the footer; it reaches GridPrintState only when page
    ''' numbers are switched on.
    ''' </summary>
    Private pageText As String = StringTable.GetString(-339737682)
    Private printFont As Font
    Private printColor As Color = Color.Black
    Private fitToPageWidth As Boolean = True
    Private fitAllRowsOnPage As Boolean = False
    Private showColumnHeaders As Boolean = True
    Private useColumnHeadersColor As Boolean = True
    Private footerText As String = StringTable.GetString(-339737670)

    Public Sub New(ByVal dg As DataGridView)
        grid = dg
        printFont = dg.Font
    End Sub

    Private titleText As String = String.Empty
    Private showPageNumbers As Boolean = False

    Public Sub SetTitleColor(ByVal value As Color)
        printColor = value
    End Sub

    Public Sub SetTitleFont(ByVal value As Font)
        printFont = value
    End Sub

    ''' <summary>
    ''' Columns share the page width in proportion to their widths on screen.
    ''' </summary>
    Public Sub UseProportionalColumns()
        fitToPageWidth = True
    End Sub

    Public Sub SetTitle(ByVal value As String)
        titleText = value
    End Sub

    ''' <summary>
    ''' The line printed at the foot of each page.
    ''' </summary>
    Public Sub SetSubtitle(ByVal value As String)
        footerText = value
    End Sub

    Public Sub SetPageNumbers(ByVal value As Boolean)
        showPageNumbers = value
    End Sub

    ''' <summary>
    ''' Lays the grid out and prints it, to the preview or the printer as the action says.
    ''' </summary>
    Public Sub Print(ByVal action As PrintAction)
        mDoc = New PrintDocument()
        mDoc.DocumentName = titleText
        ' Nothing is passed as the page label when numbering is off, so DrawPage leaves the number
        ' out of the footer entirely rather than using the constructor's default.
        printState = New GridPrintState(grid, mDoc, fitToPageWidth, fitAllRowsOnPage, footerText, printFont, printColor, showColumnHeaders, useColumnHeadersColor, If(showPageNumbers, pageText, Nothing))
        printState.Title = titleText
        ' With preview, the dialog renders the document itself, and its own print button runs the
        ' same document again.
        If action = PrintAction.PrintToPreview Then
            previewDialog = New PrintPreviewDialog()
            previewDialog.Document = mDoc
            previewDialog.ShowDialog()
        Else
            mDoc.Print()
        End If
    End Sub

    Private Sub mDoc_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles mDoc.BeginPrint
        ' BeginPrint fires at the start of every print run, so a preview followed by printing from
        ' the dialog starts again at row 0, page 1 and the first column group.
        printState.Restart()
    End Sub

    Private Sub mDoc_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles mDoc.PrintPage
        ' The event keeps firing while DrawPage returns True, and each call moves the state's row
        ' and group cursor forward.
        e.HasMorePages = printState.DrawPage(e.Graphics)
    End Sub

    Partial Public NotInheritable Class GridPrintState
        Private dataGrid As DataGridView
        Private printDoc As PrintDocument
        Private fitWidth As Boolean
        Private fitAllRows As Boolean
        Private footerText As String
        Private textFont As Font
        Private textColor As Color
        Private showHeaders As Boolean
        ''' <summary>
        ''' Held by each GridPrintState, so constructing an instance resets only its own row and
        ''' page counters.
        ''' </summary>
        Private rowIndex As Integer
        Private pageNumber As Integer
        Private columnIndex As Integer = 0
        Private pageWidth As Integer
        Private pageHeight As Integer
        Private leftMargin As Integer
        Private topMargin As Integer
        Private rightMargin As Integer
        Private bottomMargin As Integer
        Private newPage As Boolean
        Private headerHeight As Single
        Private rowHeight As Single
        Private columnWidths As List(Of Single)
        Private columnLefts As List(Of Single)
        Private totalWidth As Single
        Private columnGroups As List(Of Integer())
        Private groupWidths As List(Of Single)
        Private groupIndex As Integer
        Private firstPage As Boolean
        Private useHeaderColor As Boolean
        Private pageLabel As String

        ''' <summary>
        ''' Page size and margins are read from the document's default page settings once, here, so
        ''' later changes to those settings do not alter this layout.
        ''' </summary>
        Public Sub New(ByVal grid As DataGridView, ByVal doc As PrintDocument, ByVal fitToWidth As Boolean, ByVal fitAllRowsOnPage As Boolean, ByVal footer As String, ByVal printFont As Font, ByVal printColor As Color, ByVal showColumnHeaders As Boolean, ByVal useColumnHeaderColor As Boolean, Optional ByVal pageText As String = "Page")
            dataGrid = grid
            printDoc = doc
            fitWidth = fitToWidth
            fitAllRows = fitAllRowsOnPage
            footerText = footer
            textFont = printFont
            textColor = printColor
            showHeaders = showColumnHeaders
            useHeaderColor = useColumnHeaderColor
            pageLabel = pageText
            pageNumber = 0
            firstPage = True
            columnWidths = New List(Of Single)
            columnLefts = New List(Of Single)
            columnGroups = New List(Of Integer())
            groupWidths = New List(Of Single)
            ' PaperSize is always given in portrait orientation, so landscape swaps width and
            ' height.
            If Not printDoc.DefaultPageSettings.Landscape Then
                pageWidth = printDoc.DefaultPageSettings.PaperSize.Width
                pageHeight = printDoc.DefaultPageSettings.PaperSize.Height
            Else
                pageHeight = printDoc.DefaultPageSettings.PaperSize.Width
                pageWidth = printDoc.DefaultPageSettings.PaperSize.Height
            End If
            ' Graphics in PrintPage start at the printer's hard margin, so the hard margin is
            ' subtracted on the left and top and added on the right and bottom; the usable width
            ' is still paper width minus both margins.
            leftMargin = CInt(printDoc.DefaultPageSettings.Margins.Left - printDoc.DefaultPageSettings.HardMarginX)
            topMargin = CInt(printDoc.DefaultPageSettings.Margins.Top - printDoc.DefaultPageSettings.HardMarginY)
            rightMargin = CInt(printDoc.DefaultPageSettings.Margins.Right + printDoc.DefaultPageSettings.HardMarginX)
            bottomMargin = CInt(printDoc.DefaultPageSettings.Margins.Bottom + printDoc.DefaultPageSettings.HardMarginY)
            rowIndex = 0
            PrepareLayout()
        End Sub

        Public Title As String = String.Empty

        ''' <summary>
        ''' Measures the columns and splits them into groups that fit the page width; with fitWidth
        ''' the columns are scaled to the width and form one group.
        ''' </summary>
        Private Sub PrepareLayout()
            Dim g As Graphics = dataGrid.CreateGraphics()
            Dim available As Single = pageWidth - leftMargin - rightMargin
            headerHeight = 0
            ' Each data row is one font line plus 4 units of padding; cells are not wrapped to
            ' more lines.
            rowHeight = textFont.GetHeight(g) + 4
            totalWidth = 0
            columnWidths.Clear()
            ' columnWidths holds one entry per grid column in collection order, hidden ones
            ' included, so an index in it is also an index into Columns and Cells.
            For Each col As DataGridViewColumn In dataGrid.Columns
                ' Hidden columns keep width 0, which later excludes them from every group.
                Dim w As Single = 0
                If col.Visible Then
                    ' A column is never narrower than its header text plus 4, even if it is
                    ' narrower on screen.
                    w = Math.Max(col.Width, g.MeasureString(col.HeaderText, textFont).Width + 4)
                    ' Header height is measured with the text wrapped to the column width, and the
                    ' tallest header sets the height for all.
                    headerHeight = Math.Max(headerHeight, g.MeasureString(col.HeaderText, textFont, CInt(w)).Height + 4)
                End If
                columnWidths.Add(w)
                totalWidth += w
            Next
            g.Dispose()
            ' The totalWidth guard avoids dividing by zero when no column is visible. For example,
            ' widths 100, 200, 100 with 600 available scale to 150, 300, 150.
            If fitWidth AndAlso totalWidth > 0 Then
                For i As Integer = 0 To columnWidths.Count - 1
                    columnWidths(i) *= available / totalWidth
                Next
                totalWidth = available
            End If
            columnGroups.Clear()
            groupWidths.Clear()
            Dim group As New List(Of Integer)
            Dim width As Single = 0
            For i As Integer = 0 To columnWidths.Count - 1
                If columnWidths(i) = 0 Then Continue For
                ' A new group starts when the next column would overflow the page, with 0.5 of
                ' slack so scaled widths that add up to exactly the available width stay in one
                ' group. For example, 200, 200, 200 with 500 available gives groups {0,1} and {2}.
                ' A group always gets at least one column, even one wider than the page.
                If group.Count > 0 AndAlso width + columnWidths(i) > available + 0.5 Then
                    columnGroups.Add(group.ToArray())
                    groupWidths.Add(width)
                    group.Clear()
                    width = 0
                End If
                group.Add(i)
                width += columnWidths(i)
            Next
            ' The last group is always added, even empty, so DrawPage can always read group 0.
            columnGroups.Add(group.ToArray())
            groupWidths.Add(width)
            Restart()
        End Sub

        Public Sub Restart()
            rowIndex = 0
            pageNumber = 0
            groupIndex = 0
            firstPage = True
        End Sub

        ''' <summary>
        ''' Draws one page: the title on the first page, the column headers, the rows that fit and
        ''' the footer with the page label. Each column group prints all rows before the next group
        ''' starts. Returns whether more pages follow.
        ''' </summary>
        Public Function DrawPage(ByVal g As Graphics) As Boolean
            pageNumber += 1
            Dim y As Single = topMargin
            Dim brush As New SolidBrush(textColor)
            ' The title appears only on the first page of the whole run, not at the start of each
            ' column group.
            If firstPage AndAlso Title <> String.Empty Then
                g.DrawString(Title, textFont, brush, leftMargin, y)
                y += g.MeasureString(Title, textFont).Height + 4
            End If
            firstPage = False
            Dim columns() As Integer = columnGroups(groupIndex)
            Dim x As Single
            If showHeaders Then
                x = leftMargin
                For Each c As Integer In columns
                    If useHeaderColor Then g.FillRectangle(New SolidBrush(dataGrid.ColumnHeadersDefaultCellStyle.BackColor), x, y, columnWidths(c), headerHeight)
                    g.DrawRectangle(Pens.Black, x, y, columnWidths(c), headerHeight)
                    g.DrawString(dataGrid.Columns(c).HeaderText, textFont, brush, New RectangleF(x, y, columnWidths(c), headerHeight))
                    x += columnWidths(c)
                Next
                y += headerHeight
            End If
            ' Rows stop one row height above the bottom margin line, leaving room for the footer.
            Dim bottom As Single = pageHeight - bottomMargin - rowHeight
            Dim printed As Integer = 0
            While rowIndex < dataGrid.Rows.Count
                Dim row As DataGridViewRow = dataGrid.Rows(rowIndex)
                ' The grid's blank new-entry row is skipped, but rowIndex still moves past it.
                If Not row.IsNewRow Then
                    ' At least one row is drawn per page so paging always advances. With
                    ' fitAllRows the limit is ignored and a group's rows all go on one page.
                    If y + rowHeight > bottom AndAlso printed > 0 AndAlso Not fitAllRows Then Exit While
                    x = leftMargin
                    For Each c As Integer In columns
                        g.DrawRectangle(Pens.Black, x, y, columnWidths(c), rowHeight)
                        ' Concatenating with an empty string turns a Nothing formatted value into
                        ' empty text.
                        g.DrawString(CStr(String.Empty & row.Cells(c).FormattedValue), textFont, brush, New RectangleF(x, y, columnWidths(c), rowHeight))
                        x += columnWidths(c)
                    Next
                    y += rowHeight
                    printed += 1
                End If
                rowIndex += 1
            End While
            Dim foot As String = footerText
            ' For example, footer "Report", label "Page" and page 3 give "Report  Page 3". Trim
            ' drops the leading spaces when the footer is empty.
            If pageLabel IsNot Nothing Then foot = Trim(foot & "  " & pageLabel & " " & pageNumber)
            g.DrawString(foot, textFont, brush, leftMargin, pageHeight - bottomMargin)
            ' Rows remain for the current column group, so the next page continues from rowIndex.
            If rowIndex < dataGrid.Rows.Count Then Return True
            ' When one group's rows are finished, the next group starts again at row 0, while page
            ' numbers keep counting.
            If groupIndex < columnGroups.Count - 1 Then
                groupIndex += 1
                rowIndex = 0
                Return True
            End If
            Return False
        End Function
    End Class
End Class
