''' <summary>
''' The two browser panes under the analysis chart (frmMain.MapFormBrowser). frmMain only sizes
''' them.
''' </summary>
Public Class MapFormBrowser
    Inherits UserControl

    Friend WithEvents WebBrowser1 As New WebBrowser
    Friend WithEvents WebBrowser2 As New WebBrowser

    Public Sub New()
        WebBrowser1.Location = New Point(0, 0)
        WebBrowser1.Size = New Size(200, 150)
        WebBrowser2.Location = New Point(0, 155)
        WebBrowser2.Size = New Size(200, 150)
        Controls.Add(WebBrowser1)
        Controls.Add(WebBrowser2)
    End Sub

End Class
