Imports System.Drawing.Printing

Partial Public NotInheritable Class DataGridPrinter

    Private printState As GridPrintState
    Friend WithEvents mDoc As PrintDocument
    Private grid As DataGridView

    Private pageSetup As PageSettings
    Private previewDialog As PrintPreviewDialog
    Private printSetupDialog As PrintDialog
    Private pageText As String = StringTable.GetString(-339737682)
    Private printFont As Font
    Private printColor As Color = Color.Black
    Private fitToPageWidth As Boolean = True
    Private fitAllRowsOnPage As Boolean = False
    Private showColumnHeaders As Boolean = True
    Private useColumnHeadersColor As Boolean = True
    Private footerText As String = StringTable.GetString(-339737670)

    ''' <summary>
    ''' The print font defaults to the grid's own font.
    ''' </summary>
    Public Sub New(ByVal dg As DataGridView)
        grid = dg
        printFont = dg.Font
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
        ''' Shared by every GridPrintState, so constructing any instance resets the row and page
        ''' counters for all of them.
        ''' </summary>
        Private Shared rowIndex As Integer
        Private Shared pageNumber As Integer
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
        ''' Page sizes and margins come from the document's DefaultPageSettings at construction, so
        ''' later changes to them are not picked up.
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
            ' PaperSize is always reported in portrait orientation, so landscape swaps width and
            ' height.
            If Not printDoc.DefaultPageSettings.Landscape Then
                pageWidth = printDoc.DefaultPageSettings.PaperSize.Width
                pageHeight = printDoc.DefaultPageSettings.PaperSize.Height
            Else
                pageHeight = printDoc.DefaultPageSettings.PaperSize.Width
                pageWidth = printDoc.DefaultPageSettings.PaperSize.Height
            End If
            ' Drawing coordinates start at the printer's hard margin, so it is subtracted here.
            ' For example, Margins.Left 100 with HardMarginX 25 draws at x = 75.
            leftMargin = CInt(printDoc.DefaultPageSettings.Margins.Left - printDoc.DefaultPageSettings.HardMarginX)
            topMargin = CInt(printDoc.DefaultPageSettings.Margins.Top - printDoc.DefaultPageSettings.HardMarginY)
            ' Adding the hard margin lets pageWidth - rightMargin land on the physical margin in
            ' the shifted coordinates. For example, 100 + 25 gives an edge at pageWidth - 125,
            ' which is physical pageWidth - 100.
            rightMargin = CInt(printDoc.DefaultPageSettings.Margins.Right + printDoc.DefaultPageSettings.HardMarginX)
            bottomMargin = CInt(printDoc.DefaultPageSettings.Margins.Bottom + printDoc.DefaultPageSettings.HardMarginY)
            rowIndex = 0
            PrepareLayout()
        End Sub
    End Class
End Class
