''' <summary>
''' The summary view of the analysis window (frmMain.SummaryView), started when the window loads.
''' </summary>
Public Class SummaryView
    Inherits UserControl

    ''' <summary>
    ''' Starts the view empty.
    ''' </summary>
    Public Sub Initialize()
        Controls.Clear()
    End Sub

End Class
