''' <summary>
''' The "Sector" window of the main menu. The first commit holds nothing of it beyond its menu item,
''' so it is the plainest window that opens.
''' </summary>
Public Class frmSector
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Sector"
        Me.ClientSize = New Size(400, 300)
    End Sub
End Class
