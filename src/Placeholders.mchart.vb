' Placeholder for frmScans (another area's window), holding only what ChartEditorControl calls.
' The lead deletes this file when the real frmScans is in the build.
Partial Public Class frmScans
    Inherits Form

    Friend ScanTabControl As TabControl
End Class
