''' <summary>
''' Fills the form with a grid of OfferMonitorPanel controls and loads offers into Database the
''' first time it is shown. DrawLabels clears the controls, sizes the grid from the form's bounds,
''' adds panels column by column and resets each one. The Shown handler draws before loading, closes
''' the form if the load fails, and sets OffersLoaded so later showings skip the load.
''' </summary>
Public Class frmOffBrowse

    Public Sub DrawLabels()
        Me.Controls.Clear()
        ' Параметры сетки
        Dim ArgVGap As Integer = 1
        Dim ArgMarg As Integer = 2
        Dim ArgWdth As Integer = 250
        Dim ArgHigh As Integer = 177


        ' Переменные сетки
        Dim IndexI As Integer
        Dim IndexJ As Integer
        Dim ColumnLeft As Integer
        Dim ChildIndex As Integer
        ' Each row takes 178 pixels, so a form 540 pixels high gives Int(3.03) = 3 rows.
        Dim RCount As Integer = Int(Me.Bounds.Height / (ArgHigh + ArgVGap))
        Dim ColCount As Integer = Int(Me.Bounds.Width / (ArgWdth + ArgMarg))
        If (Me.Bounds.Width < ArgWdth * ColCount) Then ColCount -= 1
        ' Centres the grid horizontally: an 800-pixel width gives 3 columns and LeftG = (800 -
        ' 750) / 2 = 25.
        Dim LeftG As Integer = Int((Me.Bounds.Width - ArgWdth * ColCount) / 2)
        Dim TopG As Integer
        If (Me.Bounds.Height < ArgHigh * RCount) Then
            RCount -= 1
            TopG = Int((Me.Bounds.Height - ArgHigh * RCount) / 2) ' Сверху по центру
        Else
            TopG = 1 ' Сверху вплотную.
        End If

        ChildIndex = -1 ' Счетчик выводимых ярлыков
        ColumnLeft = LeftG
        For IndexI = 0 To ColCount - 1 ' Ea. column
            For IndexJ = 0 To RCount - 1 ' Ea. row
                Dim OfferPanel As New OfferMonitorPanel
                OfferPanel.Location = New Point(ColumnLeft, TopG + IndexJ * (ArgHigh + ArgVGap))
                Me.Controls.Add(OfferPanel) ' ...and add to the controls collection
                ChildIndex += 1
                Me.Controls.SetChildIndex(OfferPanel, ChildIndex)
            Next IndexJ
            ColumnLeft += ArgWdth + ArgMarg
        Next IndexI

        ' Every control here is a panel because the collection was cleared first; any other
        ' control would fail this cast.
        For Each ctl As OfferMonitorPanel In Me.Controls
            ctl.ResetInputs()
        Next
    End Sub

    Private Sub frmOffBrowse_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        DrawLabels()
        If Not Database.OffersLoaded Then
            Text = "Перегрузка объявлений..."
            Dim Msage As String = Database.LoadOffers("SELECT * FROM qCompon WHERE Объявление IS NOT NULL")
            ' Any result other than "1" is shown as a message and closes the form, leaving the
            ' flag unset.
            If Msage <> "1" Then
                MsgBox(Msage)
                Close()
                Exit Sub
            Else
                Database.OffersLoaded = True
            End If
        End If
        Text = "Просмотр объявлений"
    End Sub


End Class
