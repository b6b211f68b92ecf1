''' <summary>
''' The status page of the analysis window (frmMain's UsrWB1, docked on a tab of its own while the
''' news box is checked): the stock viewer's page of the selected scrip in a browser.
''' </summary>
Public Class ProgressTracker
    Inherits UserControl

    Friend WithEvents WebBrowser1 As New WebBrowser

    Public Sub New()
        WebBrowser1.Location = New Point(0, 0)
        WebBrowser1.Size = New Size(400, 300)
        Controls.Add(WebBrowser1)
    End Sub

    ''' <summary>
    ''' Clears the page.
    ''' </summary>
    Public Sub Reset()
        WebBrowser1.Navigate("about:blank")
    End Sub

    ''' <summary>
    ''' Shows the stock viewer's page of the scrip for the period, given in days back from today.
    ''' </summary>
    Public Sub ShowReport(ByVal name As String, ByVal days As Integer)
        WebBrowser1.Navigate("http://www.stockviewer.example/viewer/" & name & "?days=" & Math.Abs(days))
    End Sub

End Class
