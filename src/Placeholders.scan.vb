' Placeholder for the MDI main window frmMDI, which another area brings into the build: frmScans'
' Sync reads its ActiveMdiChild. Only what the scan area's callers use; the lead deletes this file
' when the real class lands.
Partial Public Class frmMDI
    Inherits Form
End Class
