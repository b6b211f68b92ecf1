''' <summary>
''' The view settings of the analysis windows (My.Forms.frmMainView): its ucMainView holds the
''' ViewMode choice that frmMain.DoAnalysis reads, 0 listing rows by their eventDate and 1 by their
''' closeDate.
''' </summary>
Public Class frmMainView
    Inherits Form

    Friend WithEvents ucMainView As New ucMainView

    Public Sub New()
        Controls.Add(ucMainView)
    End Sub

End Class

Public Class ucMainView
    Inherits UserControl

    Friend WithEvents ViewMode As New ComboBox

    Public Sub New()
        ViewMode.DropDownStyle = ComboBoxStyle.DropDownList
        ViewMode.Items.AddRange(New Object() {"eventDate", "closeDate"})
        ViewMode.SelectedIndex = 0
        Controls.Add(ViewMode)
    End Sub

End Class
