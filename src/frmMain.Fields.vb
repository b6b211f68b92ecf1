' Holds the form's state: load, busy, shown and grid flags, lookup and column maps, a data table,
' and drag flags for a line on a shape container. The constructor builds the designer controls,
' and Dispose frees the component container before the base form.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'required when using Windows Form Designer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call, not during
        ' finalization.
        If disposing Then
            If Not (_components Is Nothing) Then
                _components.Dispose()
            End If
        End If
        ' The base call runs in both cases, so the form's own resources are always freed.
        MyBase.Dispose(disposing)
    End Sub

#End Region

    Private ReportIndex As Integer = -90

    Private _isLoaded As Boolean = False
    Private _isBusy As Boolean = False
    Private _suppressEvents As Boolean = False
    Private _isShown As Boolean = False

    Private _isGridReady As Boolean = False

    Private _lookupMap As New Dictionary(Of String, String)

    Private _markerNames As New List(Of String)

    ''' <summary>
    ''' In Visual Basic the bound 3 is the upper index, so this array holds four elements, 0 through
    ''' 3.
    ''' </summary>
    Private _fieldNames(3) As String

    Private _dataTable As New DataTable

    Private _hasSavedSelection As Boolean = False

    Private _selectedPane As Integer = -1

    Private _isAscending As Boolean = False

    Private _columnsByIndex As New Dictionary(Of String, DataGridViewTextBoxColumn)

    Friend WithEvents ShapeHolder As Microsoft.VisualBasic.PowerPacks.ShapeContainer = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()

    Private _drawingKind As String = String.Empty

    Private _draggingStart As Boolean = False

    Private _draggingEnd As Boolean = False

    ''' <summary>
    ''' Field initializers run in declaration order, so ShapeHolder already exists when it is given
    ''' as this line's container.
    ''' </summary>
    Private _baseLine As Microsoft.VisualBasic.PowerPacks.LineShape = New Microsoft.VisualBasic.PowerPacks.LineShape(ShapeHolder)

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
