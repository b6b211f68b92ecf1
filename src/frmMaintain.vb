''' <summary>
''' Steps a maintenance dialog forward by one stage on each NextButton press, counted in pressCount.
''' Loading closes Connection if it is open. The first press calls conConnected and shows a log path
''' built from myPath and today's date in ddMMMyyyy format. The second press changes the text, the
''' third runs conssSearching, and the fourth ends the program with End.
''' </summary>
Public Class frmMaintain

    Private pressCount As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NextButton.Click
        NextButton.Enabled = False
        Select Case pressCount
            Case 0
                Dim logFile As String = myPath & "\" & Format(Today, "ddMMMyyyy") & ".LOG"
                conConnected()
                Me.Text = "Find"
                MainLabel.Text = vbTab & "CONNECTED to the company dB programs by tables that consists of" & vbNewLine & vbNewLine _
                                             & "> " & Separator & logFile & Separator & Separator _
                                             & " ..." & vbNewLine _
                                             & "> "

            Case 1
                Me.Text = "il"
                MainLabel.Text = "Data Searching Method Record by keywords "
            Case 2
                conssSearching()
                MainLabel.Text = "DONE!! ..."
            Case 3 : End
        End Select

        pressCount = pressCount + 1
        NextButton.Enabled = True
    End Sub

    Private Sub frmMaintain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Connection.State <> ConnectionState.Closed Then
            Connection.Close()
        End If
        Me.Text = "M ..."
        MainLabel.Text = vbTab & "Connecting to the dB program ..."
    End Sub

End Class
