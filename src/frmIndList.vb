''' <summary>
''' Lets the user pick a list entry and edit up to three numeric parameters, then writes the result
''' to the shared CommandText before closing. Loading fills the list. Each selection reads the
''' entry's text between "&lt;PAR&gt;" and "&lt;/PAR&gt;" through Database.getdBlock, splits it on
''' commas into the three boxes and disables any box left empty. Select checks the boxes, rebuilds
''' the entry's text with the edited "&lt;PAR&gt;" section and stores it in CommandText, while Exit
''' stores an empty string instead. All three boxes share one key filter.
''' </summary>
Public Class frmIndList

    Private Sub frmIndList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim TIMES() As String = {"1 Minut", "2 Minută", "3 Minute", "4 Minute", "5 Minute", "6 Minute", _
                                     "10 Minute", "12 Minute", "15 Minute", "20 Minute", "30 Minute", "1 Oră", _
                                     "2 Ore", "3 Ore", "4 Ore", "6 Ore", "8 Ore", "12 Ore", "1 Zi", _
                                     "Săptămânal", "Lunar", "Bianual", "Anual", "", "", "", "", "", "", _
                                     "", "", "", "", "", Nothing}

        IndList.Items.Clear()

        ' Adds indices 0 through 33, which are the 23 labels and eleven empty strings; the
        ' trailing Nothing element is not added.
        For RowIndex = 0 To 33
            IndList.Items.Add(TIMES(RowIndex))
        Next

    End Sub

    Private Sub IndList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IndList.SelectedIndexChanged

        Try
            ' Boxes are reset and re-enabled first, so values from the previous selection never
            ' carry over when the new entry has fewer parameters.
            FirstTextBox.Text = String.Empty
            SecondTextBox.Text = String.Empty
            ThirdTextBox.Text = String.Empty
            FirstTextBox.Enabled = True
            SecondTextBox.Enabled = True
            ThirdTextBox.Enabled = True

            Dim ParC As String
            ' When fewer than three comma-separated values come back, parValues(1) or parValues(2) throws and is
            ' swallowed, leaving the remaining boxes empty.
            ParC = Database.getdBlock(IndList.SelectedItem, 0, "<PAR>", "</PAR>", String.Empty, False, False, False)
            Dim parValues() As String = ParC.Split(","c)
            FirstTextBox.Text = parValues(0)
            SecondTextBox.Text = parValues(1)
            ThirdTextBox.Text = parValues(2)
        Catch ex As Exception
        End Try

        ' A box is disabled whenever it ended up empty, so the user can edit only the parameters
        ' the selected entry already has.
        If FirstTextBox.Text = String.Empty Then
            FirstTextBox.Enabled = False
        End If
        If SecondTextBox.Text = String.Empty Then
            SecondTextBox.Enabled = False
        End If
        If ThirdTextBox.Text = String.Empty Then
            ThirdTextBox.Enabled = False
        End If

    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        ' Clearing CommandText makes Exit leave an empty result rather than whatever it held
        ' before.
        CommandText = String.Empty
        Me.Close()
    End Sub

    Private Sub SelectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectButton.Click

        Dim choice As String
        If IndList.SelectedIndex < 0 Then
            MsgBox("Selectați un Indicator", vbInformation)
            Exit Sub
        End If

        ' Val returns 0 for empty or non-numeric text, so such boxes skip the check. Any other
        ' value must lie from 3 to 255, so 2 or 300 is rejected and focus returns to that box.
        If Val(FirstTextBox.Text) <> 0 Then
            If Val(FirstTextBox.Text) < 3 Or Val(FirstTextBox.Text) > 255 Then
                MsgBox("Parametrul 1 trebuie să fie mai mare ca 1 și mai mic ca 255", vbInformation)
                FirstTextBox.Focus()
                Exit Sub
            End If
        End If

        If Val(SecondTextBox.Text) <> 0 Then
            If Val(SecondTextBox.Text) < 3 Or Val(SecondTextBox.Text) > 255 Then
                MsgBox("Parametrul 1 trebuie să fie mai mare ca 1 și mai mic ca 255", vbInformation)
                SecondTextBox.Focus()
                Exit Sub
            End If

        End If

        If Val(ThirdTextBox.Text) <> 0 Then
            If Val(ThirdTextBox.Text) < 3 Or Val(ThirdTextBox.Text) > 255 Then
                MsgBox("Parametrul 1 trebuie să fie mai mare ca 1 și mai mic ca 255", vbInformation)
                ThirdTextBox.Focus()
                Exit Sub
            End If
        End If

        ' Takes the entry's text up to the "<PAR>" marker, then appends a fresh parameter section
        ' built only from boxes holding values above 2. With boxes 14, 3 and empty, this gives
        ' "...<PAR>14,3</PAR>".
        choice = Database.getdBlock(IndList.SelectedItem, 0, String.Empty, "<PAR>", String.Empty, False, False, False)
        choice = choice & "<PAR>"

        If Val(FirstTextBox.Text) > 2 Then
            choice = choice & FirstTextBox.Text
        End If

        If Val(SecondTextBox.Text) > 2 Then
            choice = choice & "," & SecondTextBox.Text
        End If

        If Val(ThirdTextBox.Text) > 2 Then
            choice = choice & "," & ThirdTextBox.Text
        End If
        choice = choice & "</PAR>"
        CommandText = choice
        Me.Close()
    End Sub

    Private Sub ThirdTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FirstTextBox.KeyPress, SecondTextBox.KeyPress, ThirdTextBox.KeyPress
        ' Database.NumbersOnly receives the key event for all three boxes.
        Database.NumbersOnly(e)
    End Sub
End Class
