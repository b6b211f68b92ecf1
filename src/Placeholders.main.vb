' Placeholders for windows of other areas that frmMain names; the lead deletes this file when the
' real classes come into the build.

Partial Public Class frmMDI
    Inherits Form

    Friend WithEvents mnDataSrc As New ToolStripComboBox

    Public Sub New()
        IsMdiContainer = True
    End Sub

End Class
