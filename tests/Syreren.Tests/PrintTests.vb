Imports System.Drawing.Printing

Public Class PrintTests

    ''' <summary>
    ''' Prints the grid to a preview with no dialog, as the preview window does, and counts pages.
    ''' </summary>
    Private Shared Function Pages(ByVal printer As DataGridPrinter) As Integer
        ' PreviewPrintController renders pages into memory instead of sending them to a printer,
        ' so Print shows no dialog and GetPreviewPageInfo holds one entry for each page generated.
        Dim controller As New PreviewPrintController()
        printer.mDoc.PrintController = controller
        printer.mDoc.Print()
        Return controller.GetPreviewPageInfo().Length
    End Function

    <Fact>
    Public Sub ALongGridPrintsOnSeveralPagesAndAgainFromItsFirstRow()
        Dim f As New Form()
        Dim grid As New DataGridView With {.Parent = f, .AllowUserToAddRows = False}
        For c As Integer = 1 To 3
            grid.Columns.Add("c" & c, "Column " & c)
        Next
        For r As Integer = 1 To 200
            grid.Rows.Add(r, r * 2, r * 3)
        Next
        f.Show()
        Dim printer As New DataGridPrinter(grid)
        printer.SetTitle("Rows")
        printer.SetPageNumbers(True)
        ' Answering clicks OK on any message box, and WithDialog closes the preview once it is
        ' visible, so Print(PrintToPreview) returns.
        Answering(DialogResult.OK, Sub() WithDialog(Of PrintPreviewDialog)(Sub(d) d.Close(), Sub() printer.Print(PrintAction.PrintToPreview)))
        Dim tall As Integer = Pages(printer)
        Assert.True(tall > 1)
        ' The second run must give the same count, so every Print starts again at the grid's first
        ' row.
        Assert.Equal(tall, Pages(printer))
        f.Close()
    End Sub

End Class
