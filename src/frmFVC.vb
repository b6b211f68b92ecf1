' Holds a scrip maintenance form backed by database tables. The Load handler fills four combo
' boxes with names from PSN. Choosing a name in the first box shows its FV and ML values from PFV.
' The buttons then record a face-value change, rename a scrip, search PLD closing prices for a
' date, or delete a scrip's rows, and each one confirms with the user before writing. All SQL is
' built by string concatenation, with user text passed through SqlText. The shared Reader is
' opened and closed within each handler, and goLoadInProgress keeps the selection handler quiet
' while Load refills the lists.
Imports System.Data.OleDb

Public Class frmFVC

    ''' <summary>
    ''' Set only while Load clears and refills the combo boxes, so
    ''' ScripComboBox_SelectedIndexChanged returns at once instead of querying PFV for items that
    ''' are half-loaded.
    ''' </summary>
    Private goLoadInProgress As Boolean = False

    ''' <summary>
    ''' Doubles every apostrophe, so A'B becomes A''B and stays one SQL string literal inside the
    ''' surrounding quotes; every name placed into a statement passes through here.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' All four boxes are filled from the same ordered query, so they list identical names in NNam
    ''' order; the entry date starts at today.
    ''' </summary>
    Private Sub frmFVC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        goLoadInProgress = True
        ScripComboBox.Items.Clear()
        Scrip2ComboBox.Items.Clear()
        Scrip3ComboBox.Items.Clear()
        Scrip4ComboBox.Items.Clear()

        Reader = dy(CS1 & msql & "Select NNam from PSN ORDER BY NNam" & CS2)

        While Reader.Read()
            ScripComboBox.Items.Add(Reader(0))
            Scrip2ComboBox.Items.Add(Reader(0))
            Scrip3ComboBox.Items.Add(Reader(0))
            Scrip4ComboBox.Items.Add(Reader(0))
        End While

        ' Reader is shared with the other handlers, so it is closed before any of them opens it again.
        Reader.Close()
        goLoadInProgress = False
        EntryDatePicker.Value = Today
    End Sub
    ''' <summary>
    ''' Only the first matching PFV row is shown; when there is no match, both boxes are emptied so
    ''' values from the previously chosen scrip do not linger.
    ''' </summary>
    Private Sub ScripComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScripComboBox.SelectedIndexChanged
        If goLoadInProgress = True Then Exit Sub
        Reader = dy(CS1 & msql & "Select FV, ML From PFV Where Scrip_Name=('" & SqlText(ScripComboBox.Text) & "')" & CS2)
        If Reader.Read() Then
            CurrentFileValueBox.Text = Reader("FV")
            MonthlyLimitBox.Text = Reader("ML")
        Else
            CurrentFileValueBox.Text = String.Empty
            MonthlyLimitBox.Text = String.Empty
        End If

        Reader.Close()
    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The checks run in order and stop at the first failure: new value nonzero, current value
    ''' nonzero, scrip chosen, both values multiples of 10, limit nonzero. Val reads a leading
    ''' number, so text like "abc" gives 0. For example, current 100 and new 10 pass, while new 15
    ''' fails the multiple check.
    ''' </summary>
    Private Sub FileChangeButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileChangeButton.Click

        If Val(NewFileValueBox.Text) = 0 Then
            MsgBox("Insert New Face Value Itself", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Val(CurrentFileValueBox.Text) = 0 Then
            MsgBox("Insert Current Face Value", MsgBoxStyle.Information)
            Exit Sub
        ElseIf ScripComboBox.SelectedIndex < 0 Then
            MsgBox("Select ScripName", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Val(NewFileValueBox.Text) Mod 10 <> 0 Then
            MsgBox("Only Top of The 10 Multiple Are Permited", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Val(CurrentFileValueBox.Text) Mod 10 <> 0 Then
            MsgBox("Only Top of The 10 Multiple Are Permited", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Val(MonthlyLimitBox.Text) = 0 Then
            MsgBox("Insert Multiplication Level", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The ratio of current to new face value; for example, 100 / 10 gives 10.
        Dim dFRate As Single
        dFRate = Val(CurrentFileValueBox.Text) / Val(NewFileValueBox.Text)

        ' Answering No leaves every table untouched; only Yes reaches the inserts below.
        If MsgBox("Are you sure to add/update this scheme to FaceValue for quantity:" & Separator & Separator & "Apply this Scheme?" & dt, MsgBoxStyle.YesNo Or MsgBoxStyle.Information) = MsgBoxResult.No Then
            Exit Sub
        Else
            ' The PFV row stores the new face value and the limit as quoted values beside the
            ' scrip name.
            crl("Insert Into PFV(FV,ML,Scrip_Name) VALUES('" & Val(NewFileValueBox.Text) & "','" & Val(MonthlyLimitBox.Text) & "','" & SqlText(ScripComboBox.Text) & "')" & CS2)
            crl("Insert Into PDL(Old,New_,Rate,ChngDate,Scrip_Name,Type) VALUES('" & dFRate & "" & dFRate & "" & dFRate & "" & dFRate & "" & dFRate & "" & dFRate & "','" & SqlText(ScripComboBox.Text) & "" & Format(EntryDatePicker.Value, "dd-MMM-yyyy") & "")

            crl("Insert Into PChng(Old,New_,Rate,FVC,ChngDate,Scrip_Name) VALUES('" & dFRate & "" & dFRate & "" & dFRate & "" & dFRate & "" & dFRate & "','" & SqlText(ScripComboBox.Text) & "" & Format(EntryDatePicker.Value, "dd-MMM-yyyy") & "")

            crl("" & dFRate & "" & dFRate & "" & dFRate & "" & dFRate & "','" & SqlText(ScripComboBox.Text) & "" & Format(EntryDatePicker.Value, "dd-MMM-yyyy") & "")

            MsgBox("Face Value is changed, other schemes like Bonus or Right have to change manually", vbInformation)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all three numeric boxes and hands each keystroke to NumbersOnly.
    ''' </summary>
    Private Sub CurrentFileValueBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CurrentFileValueBox.KeyPress, NewFileValueBox.KeyPress, MonthlyLimitBox.KeyPress
        NumbersOnly(e)
    End Sub

    Private Sub NameChangeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NameChangeButton.Click
        ' Both the old and the new name must be 2 to 13 characters long; the failing field is
        ' cleared and focused before the message.
        If Scrip2ComboBox.Text.Length < 2 Or Scrip2ComboBox.Text.Length > 13 Then
            Scrip2ComboBox.Text = String.Empty
            Scrip2ComboBox.Focus()
            MsgBox("Please insert from minimum 2 to 13 characters in the textbox!", MsgBoxStyle.Information)
            Exit Sub
        ElseIf NewNameBox.TextLength < 2 Or NewNameBox.TextLength > 13 Then
            NewNameBox.Text = String.Empty
            NewNameBox.Focus()
            MsgBox("Please insert from minimum 2 to 13 characters in the textbox!", MsgBoxStyle.Information)
            Exit Sub
        End If

        If MsgBox("Are you sure want to change" & vbCr & vbCr & Scrip2ComboBox.Text & " To " & NewNameBox.Text & "?" & dt, MsgBoxStyle.YesNo Or MsgBoxStyle.Information) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' If the PSN update throws, the row with the old name is deleted instead. Either way, the
        ' updates below still run.
        Try
            crl("Update PSN SET NNam=('" & SqlText(NewNameBox.Text) & "') Where NNam=('" & SqlText(Scrip2ComboBox.Text) & "')" & CS2)
        Catch ex As Exception
            crl("Delete From PSN Where NNam=('" & SqlText(Scrip2ComboBox.Text) & "')" & CS2)
        End Try

        ' The old name is replaced in six further tables, in this order. The combo boxes are not
        ' reloaded, so they keep showing the old name until the form loads again.
        crl("Update PNR SET Scrip_Name=('" & SqlText(NewNameBox.Text) & "') Where Scrip_Name=('" & SqlText(Scrip2ComboBox.Text) & "')" & CS2)
        crl("Update PCH SET Scrip_Name=('" & SqlText(NewNameBox.Text) & "') Where Scrip_Name=('" & SqlText(Scrip2ComboBox.Text) & "')" & CS2)
        crl("Update POB SET Scrip_Name=('" & SqlText(NewNameBox.Text) & "') Where Scrip_Name=('" & SqlText(Scrip2ComboBox.Text) & "')" & CS2)
        crl("Update PSR SET Scrip_Name=('" & SqlText(NewNameBox.Text) & "') Where Scrip_Name=('" & SqlText(Scrip2ComboBox.Text) & "')" & CS2)
        crl("Update PSP SET Scrip_Name=('" & SqlText(NewNameBox.Text) & "') Where Scrip_Name=('" & SqlText(Scrip2ComboBox.Text) & "')" & CS2)
        crl("Update PTD SET Scrip_Name=('" & SqlText(NewNameBox.Text) & "') Where Scrip_Name=('" & SqlText(Scrip2ComboBox.Text) & "')" & CS2)

        MsgBox("Change is Successful", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Runs the same checks as FileChangeButton_Click, then searches this scrip's PLD history for a
    ''' date to put in the entry date picker.
    ''' </summary>
    Private Sub AutoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoButton.Click
        If Val(NewFileValueBox.Text) = 0 Then
            MsgBox("Insert New Face Value Itself", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Val(CurrentFileValueBox.Text) = 0 Then
            MsgBox("Insert Current Face Value", MsgBoxStyle.Information)
            Exit Sub
        ElseIf ScripComboBox.SelectedIndex < 0 Then
            MsgBox("Select ScripName", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Val(NewFileValueBox.Text) Mod 10 <> 0 Then
            MsgBox("Only Top of The 10 Multiple Are Permited", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Val(CurrentFileValueBox.Text) Mod 10 <> 0 Then
            MsgBox("Only Top of The 10 Multiple Are Permited", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Val(MonthlyLimitBox.Text) = 0 Then
            MsgBox("Insert Multiplication Level", MsgBoxStyle.Information)
            Exit Sub
        End If


        Dim Mul As Single
        ' The threshold is the face-value ratio minus 2; for example, 100 / 10 - 2 gives 8.
        Mul = Val(CurrentFileValueBox.Text) / Val(NewFileValueBox.Text) - 2

        ' Rows are ordered by PDate, so each pass of the loop below compares one day's close with
        ' the next day's.
        Dim PldAdapter As New OleDbDataAdapter("Select * From PLD Where Scrip_Name=('" & SqlText(ScripComboBox.Text) & "') Order By PDate", Connection)
        Dim PldTable As New DataTable

        PldAdapter.Fill(PldTable)
        ' Starting at -1 makes the first increment select row 0.
        RowCount = -1

        While (True)
            Try
                RowCount += 1
                Dim cRow As DataRow = PldTable.Rows(RowCount)  'current
                Dim nRow As DataRow = PldTable.Rows(RowCount + 1)  'next

                ' The first pair whose close ratio exceeds the threshold stops the search; for
                ' example, closes of 400 then 45 give about 8.9, which is above 8, so the earlier
                ' row's date is used.
                If (cRow("Close") / nRow("Close")) > Mul Then

                    EntryDatePicker.Value = cRow("Pdate")
                    MsgBox("Set properly", MsgBoxStyle.Information)
                    Exit While

                End If
            Catch ex As Exception
                MsgBox("Oops!", MsgBoxStyle.Critical)
                Exit While
            End Try
        End While
    End Sub

    ''' <summary>
    ''' Requires a selected scrip and a Yes answer, then removes its rows from six tables in the
    ''' listed order; the combo boxes are not refreshed afterwards.
    ''' </summary>
    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        If ScripComboBox.SelectedIndex < 0 Then
            MsgBox("Select ScripName", MsgBoxStyle.Information)
            Exit Sub
        End If

        If MsgBox("Are you sure to delete this scheme," & vbCr & vbCr & ScripComboBox.Text & "?" & dt, MsgBoxStyle.YesNo Or MsgBoxStyle.Information) = MsgBoxResult.No Then
            Exit Sub
        Else
            crl("Delete From PSN Where NNam=('" & SqlText(ScripComboBox.Text) & "')" & CS2)
            crl("Delete From PNR Where Scrip_Name=('" & SqlText(ScripComboBox.Text) & "')" & CS2)
            crl("Delete From PCH WHERE Scrip_Name=('" & SqlText(ScripComboBox.Text) & "')" & CS2)
            crl("Delete From PFV Where Scrip_Name=('" & SqlText(ScripComboBox.Text) & "')" & CS2)
            crl("Delete From PBn Where Scrip_Name=('" & SqlText(ScripComboBox.Text) & "')" & CS2)
            crl("Delete From PSR Where Scrip_Name=('" & SqlText(ScripComboBox.Text) & "')" & CS2)

            MsgBox("Deletion is Successful", MsgBoxStyle.Information)
        End If

    End Sub

    Private Sub NewNameBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NewNameBox.KeyPress
        ' Upper-cases each typed character so a new name is entered in capitals; text that arrives
        ' without a KeyPress is left as it is.
        e.KeyChar = e.KeyChar.ToString().ToUpper()
    End Sub

    ''' <summary>
    ''' Applies the same 2-to-13 length rule to both boxes, but unlike NameChangeButton_Click it
    ''' rewrites the name only in PSN.
    ''' </summary>
    Private Sub PriceChangeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PriceChangeButton.Click
        If Scrip3ComboBox.Text.Length < 2 Or Scrip3ComboBox.Text.Length > 13 Then
            Scrip3ComboBox.Text = String.Empty
            Scrip3ComboBox.Focus()
            MsgBox("Please insert from minimum 2 to 13 characters in the textbox!", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Scrip4ComboBox.Text.Length < 2 Or Scrip4ComboBox.Text.Length > 13 Then
            Scrip4ComboBox.Text = String.Empty
            Scrip4ComboBox.Focus()
            MsgBox("Please insert from minimum 2 to 13 characters in the textbox!", MsgBoxStyle.Information)
            Exit Sub
        End If


        If MsgBox("Are you sure want to change" & vbCr & vbCr & Scrip3ComboBox.Text & " To " & Scrip4ComboBox.Text & "?" & dt, MsgBoxStyle.YesNo Or MsgBoxStyle.Information) = MsgBoxResult.No Then
            Exit Sub
        End If

        crl("Update PSN SET NNam=('" & SqlText(Scrip4ComboBox.Text) & "') Where NNam=('" & SqlText(Scrip3ComboBox.Text) & "')" & CS2)

        MsgBox("Change is Successful", MsgBoxStyle.Information)

    End Sub

End Class
