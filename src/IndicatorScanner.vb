''' <summary>
''' The "Price Scan" tab of the scan window. This class
''' holds only what frmScans calls: the result grid, the pick of a row, the completion event and
''' the settings and find-panel calls, which have no criteria or panel to act on here.
''' </summary>
Public Class IndicatorScanner
    Inherits UserControl

    Public Event CellSelected(ByVal symbol As String)
    Public Event Completed()

    Friend WithEvents ResultsGrid As New DataGridView

    Public Sub New()
        ResultsGrid.Dock = DockStyle.Fill
        ResultsGrid.ReadOnly = True
        ResultsGrid.AllowUserToAddRows = False
        ResultsGrid.RowHeadersVisible = False
        ResultsGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Controls.Add(ResultsGrid)
    End Sub

    Public Function GetDataGrid() As DataGridView
        Return ResultsGrid
    End Function

    Public Sub LoadSettings()
    End Sub

    Public Sub SaveCriteria()
    End Sub

    Public Sub ResetFindPanel()
    End Sub

    ''' <summary>
    ''' Picking a row passes on its first cell, the symbol.
    ''' </summary>
    Private Sub ResultsGrid_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles ResultsGrid.CellEnter
        RaiseEvent CellSelected(CStr(String.Empty & ResultsGrid(0, e.RowIndex).Value))
    End Sub

End Class
