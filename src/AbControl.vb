''' <summary>
''' The chart-program panel frmMain holds (UsrAB). frmMain calls none of its members.
''' </summary>
Public Class AbControl
    Inherits UserControl
End Class
