''' <summary>
''' Changes the password that the splash asks for (tAdmins.pPass, read there through Decrypt).
''' An empty new password removes it.
''' </summary>
Public Class frmChangePass
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' All three boxes mask their input, and their text is read only in SaveButton_Click.
    ''' </summary>
    Friend WithEvents OldPassBox As New TextBox With {.Location = New Point(130, 15), .Width = 150, .UseSystemPasswordChar = True}
    Friend WithEvents NewPassBox As New TextBox With {.Location = New Point(130, 45), .Width = 150, .UseSystemPasswordChar = True}
    Friend WithEvents ConfirmBox As New TextBox With {.Location = New Point(130, 75), .Width = 150, .UseSystemPasswordChar = True}
    Friend WithEvents SaveButton As New Button With {.Text = "Save", .Location = New Point(124, 110)}
    ''' <summary>
    ''' Form already has a CancelButton property, so a field under that name would shadow it.
    ''' </summary>
    Friend WithEvents CancelButton2 As New Button With {.Text = "Cancel", .Location = New Point(205, 110)}

    Public Sub New()
        Me.Text = "Change Password"
        Me.ClientSize = New Size(300, 145)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.Controls.Add(New Label With {.Text = "Old Password", .Location = New Point(15, 18), .AutoSize = True})
        Me.Controls.Add(New Label With {.Text = "New Password", .Location = New Point(15, 48), .AutoSize = True})
        Me.Controls.Add(New Label With {.Text = "Confirm", .Location = New Point(15, 78), .AutoSize = True})
        Me.Controls.AddRange(New Control() {OldPassBox, NewPassBox, ConfirmBox, SaveButton, CancelButton2})
    End Sub

    Private Sub SaveButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveButton.Click
        ' The stored value goes through Decrypt before the comparison, so the typed old password
        ' is compared in plain text. Prefixing String.Empty turns a DBNull or Nothing result into
        ' an empty string before CStr.
        If OldPassBox.Text <> Decrypt(CStr(String.Empty & FtchRcd("pPass", "tAdmins", String.Empty))) Then
            MsgBox("Invalid Password", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If NewPassBox.Text <> ConfirmBox.Text Then
            MsgBox("The new password and its confirmation differ", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The connection is opened only when it is not already open, and it is not closed here.
        If Connection.State <> ConnectionState.Open Then Connection.Open()
        ' The UPDATE has no WHERE clause, so it writes the new value into every row of tAdmins.
        ' The single ? is filled by position, so the parameter's name does not matter.
        Using cmd As New OleDb.OleDbCommand("UPDATE tAdmins SET pPass = ?", Connection)
            cmd.Parameters.AddWithValue("?", Encrypt(NewPassBox.Text))
            cmd.ExecuteNonQuery()
        End Using
        MsgBox("Password changed", MsgBoxStyle.Information)
        Me.Close()
    End Sub

    Private Sub CancelButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CancelButton2.Click
        Me.Close()
    End Sub
End Class
