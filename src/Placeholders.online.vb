' Placeholders for windows that other areas bring in; the lead deletes this file when they land.
' Only the members the online windows use, with empty bodies.

Partial Public Class frmMDI
    Inherits Form
    Friend mnDataSrc As New ToolStripComboBox
    Friend InboxMenuItem As New ToolStripMenuItem
    Friend tbInbox As New ToolStripButton
End Class

Partial Public Class frmMain
    Inherits Form
    Public Sub procIntraM()
    End Sub
End Class
