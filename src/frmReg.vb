Imports System.Text.RegularExpressions

''' <summary>
''' Collects a user's registration details, checks them and submits them to a web service through
''' Database, keeping the contact fields as local settings once it succeeds. Load fills the form
''' from stored settings, the instance ID and the proxy flag, and closing writes the proxy flag
''' back. RegisterButton_Click cleans and checks each field in a fixed order and stops at the first
''' failure, with focus on that box. It then calls RegisterUser and, depending on the reply,
''' SaveUserInfo. A separate path picks an image, checks its extension and size, then converts and
''' uploads it, while the Change button and new-password check box toggle the old-password fields.
''' </summary>
Public Class frmReg

#Region " Form Events "

    Private Sub Form_Registration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The four contact boxes read the same setting keys that SaveUserInfo writes, so a saved
        ' registration reappears here, with each box empty when no value is stored.
        UserTextBox.Text = Database.GetRegIDx()
        IdLabel.Text = "Your Instance ID: " & Database.dInstanceID

        MailTextBox.Text = Database.ReadSetting(StringTable.GetString(-339680122), String.Empty)
        MobileTextBox.Text = Database.ReadSetting(StringTable.GetString(-339680110), String.Empty)
        CityTextBox.Text = Database.ReadSetting(StringTable.GetString(-339680104), String.Empty)
        CountryTextBox.Text = Database.ReadSetting(StringTable.GetString(-339680027), String.Empty)
        ProxyCheckBox.Checked = Database.dUseProxy
    End Sub

    Private Sub Form_Registration_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Both the in-memory flag and the stored setting are updated, so the running session and
        ' later reads of the setting agree.
        Database.dUseProxy = ProxyCheckBox.Checked
        Database.SaveSetting("UseProxy", ProxyCheckBox.Checked)
    End Sub

    Private Sub Form_Registration_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MobileTextBox.KeyPress
        ' Only the mobile box passes its key presses to Database.NumbersOnly, which receives the
        ' event args and so can act on the typed key.
        Database.NumbersOnly(e)
    End Sub
#End Region

    Private Sub RegisterButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegisterButton.Click
        Dim rxMatch As Match
        ' One pattern strips user, city and country, while the password boxes lose only one fixed
        ' substring; the cleaned text is written back so the boxes show what will be sent.
        Dim rx As New Regex(StringTable.GetString(-339680908))
        UserTextBox.Text = rx.Replace(UserTextBox.Text, String.Empty)
        CityTextBox.Text = rx.Replace(CityTextBox.Text, String.Empty)
        CountryTextBox.Text = rx.Replace(CountryTextBox.Text, String.Empty)
        PasswordTextBox.Text = PasswordTextBox.Text.Replace(StringTable.GetString(-339734307), String.Empty)
        ConfirmPasswordTextBox.Text = ConfirmPasswordTextBox.Text.Replace(StringTable.GetString(-339734307), String.Empty)
        ' The length checks run after cleaning, so only the characters that remain are counted.
        If UserTextBox.Text.Length < 4 Then
            MsgBox(StringTable.GetString(-339680951), MsgBoxStyle.Information)
            UserTextBox.Focus()
            Exit Sub
        End If
        rx = New Regex(StringTable.GetString(-339679556), RegexOptions.IgnoreCase)
        rxMatch = rx.Match(MailTextBox.Text)
        ' On a match the mail box keeps only the matched part, so any surrounding text is dropped
        ' before it is sent and saved.
        If rxMatch.Success Then
            MailTextBox.Text = rxMatch.Value
        Else
            MsgBox(StringTable.GetString(-339679505), MsgBoxStyle.Information)
            MailTextBox.Focus()
            Exit Sub
        End If
        rx = New Regex(StringTable.GetString(-339679541))
        If Not rx.IsMatch(MobileTextBox.Text) Then
            MsgBox(StringTable.GetString(-339679710), MsgBoxStyle.Information)
            MobileTextBox.Focus()
            Exit Sub
        End If
        If PasswordTextBox.Text.Length < 6 Then
            MsgBox(StringTable.GetString(-339679687), MsgBoxStyle.Information)
            PasswordTextBox.Focus()
            Exit Sub
        End If
        ' Both password boxes were cleaned the same way above, so this comparison is made on the
        ' text that is actually sent.
        If PasswordTextBox.Text <> ConfirmPasswordTextBox.Text Then
            MsgBox(StringTable.GetString(-339679636), MsgBoxStyle.Information)
            ConfirmPasswordTextBox.Focus()
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim sResult As String = RegisterUser()
            ' Any reply other than the expected one is rethrown, so server replies and local
            ' exceptions share one catch path.
            If sResult <> StringTable.GetString(-339727129) Then Throw New Exception(sResult)
            MsgBox(StringTable.GetString(-339679667), MsgBoxStyle.Information)
            SaveUserInfo()
        Catch ex As Exception
            ' A reply containing this marker still saves the user info locally before the message
            ' is shown.
            If ex.Message.IndexOf(StringTable.GetString(-339679301)) >= 0 Then
                SaveUserInfo()
            End If
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        ' The reset sits after the Try, so it runs on success and on caught exceptions; the early
        ' validation exits never change the cursor.
        Me.Cursor = Cursors.Default
    End Sub

    Private Function RegisterUser() As String
        Dim sResponse, sResult As String
        ' The request alternates fixed parts with field values in a fixed order; the check box
        ' goes as the text True or False, and the old-password box is sent whether or not it is
        ' visible.
        sResponse = Database.getdFromWebS(StringTable.GetString(-339679335) & UserTextBox.Text & _
            StringTable.GetString(-339679281) & MailTextBox.Text & _
            StringTable.GetString(-339679270) & MobileTextBox.Text & _
            StringTable.GetString(-339679450) & NewPasswordCheckBox.Checked.ToString() & _
            StringTable.GetString(-339679439) & PasswordTextBox.Text & _
            StringTable.GetString(-339679427) & Database.dInstanceID & _
            StringTable.GetString(-339679480) & OldPasswordTextBox.Text & _
            StringTable.GetString(-339679461) & CityTextBox.Text & _
            StringTable.GetString(-339679386) & CountryTextBox.Text & _
            StringTable.GetString(-339679376) & Database.FileNumber, String.Empty, True, String.Empty, True)
        sResult = String.Empty
        ' An empty response skips parsing; getdBlock is given the same string as both of its
        ' bounds.
        If sResponse <> String.Empty Then
            sResult = Database.getdBlock(sResponse, 0, StringTable.GetString(-339734448), StringTable.GetString(-339734448), String.Empty, False, False, False)
        End If
        ' An empty response and an empty parsed block both fall back to the same fixed message.
        If sResult = String.Empty Then
            sResult = StringTable.GetString(-339679421)
        End If
        Return sResult
    End Function

    ''' <summary>
    ''' Runs after success and in the marker failure case; contact settings use the keys Load reads,
    ''' and dUserName is set last.
    ''' </summary>
    Private Sub SaveUserInfo()
        Database.crl(StringTable.GetString(-339679404))
        Database.UpdLDR(1)
        Database.SaveSetting(StringTable.GetString(-339680122), MailTextBox.Text)
        Database.SaveSetting(StringTable.GetString(-339680110), MobileTextBox.Text)
        Database.SaveSetting(StringTable.GetString(-339680104), CityTextBox.Text)
        Database.SaveSetting(StringTable.GetString(-339680027), CountryTextBox.Text)
        ' The command embeds the date 365 days before today, converted to text implicitly and so
        ' by the current culture, followed by the user name.
        Database.crl(StringTable.GetString(-339680009) & Today.AddDays(-365) & StringTable.GetString(-339680042) & UserTextBox.Text & StringTable.GetString(-339679812))
        Database.dUserName = UserTextBox.Text
    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Close()
    End Sub

    Private Sub chkNew_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewPasswordCheckBox.CheckedChanged
        ' Checking the box disables Change and resets to plain-password mode with the old password
        ' cleared; unchecking re-enables Change but leaves that reset in place.
        ChangeButton.Enabled = NewPasswordCheckBox.Checked = False
        OldPasswordTextBox.Text = String.Empty
        ChangeButton.Text = "Change"
        OldPasswordLabel.Visible = False
        OldPasswordTextBox.Visible = False
        PasswordLabel.Text = "Password"
    End Sub

    Private Sub btnImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageButton.Click
        ImageDialog.ShowDialog()
        ' The name is lower-cased before the test, so ".JPG" and ".Bmp" are accepted too.
        If (ImageDialog.FileName.ToLower().EndsWith(".jpg") Or ImageDialog.FileName.ToLower().EndsWith(".bmp")) Then
            ' Size is in thousands of bytes, rounded when stored in the integer: 1,500,000 bytes
            ' gives 1500 and passes, 2,600,000 gives 2600 and fails.
            Dim sz As Int32 = FileLen(ImageDialog.FileName) / 1000
            If sz <= 2000 Then
                ImageTextBox.Text = ImageDialog.FileName
            Else
                MsgBox("Max size limit reached. Size must be 1 Mb", MsgBoxStyle.Critical)
                ImageTextBox.Text = String.Empty
            End If
        Else
            MsgBox("Only JPG and BMP formats are allowed.", MsgBoxStyle.Critical)
            ImageTextBox.Text = String.Empty
        End If
    End Sub

    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadButton.Click
        If ImageTextBox.Text.LastIndexOf(".") < 0 Then
            MsgBox("Image not specified.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The extension is taken from the last dot with the dot kept, so "a.b.jpg" gives ".jpg".
        Dim sMe As String = ImageTextBox.Text.Substring(ImageTextBox.Text.LastIndexOf("."))
        Dim strImgDesc As String = StringTable.GetString(-339679995) & UserTextBox.Text & "-" & Format(Today, "ddMMMyyyy") & sMe
        ' The description is built before this check but is only used after it.
        If UserTextBox.Text = String.Empty Then
            MsgBox("Query ID not specified.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Try
            ' The conversion runs before the request that names the same description; the request
            ' then identifies the user by dUserName, which SaveUserInfo sets, not by the text box.
            Database.ImgToBin(ImageTextBox.Text, strImgDesc)
            Dim sResponse As String = Database.getdFromWebS("AIBR:" & strImgDesc & "%x|%IDA=" & Database.dUserName, String.Empty, True, String.Empty, True)
            ' The specific marker is tested before the general "OK" test, so it gets its own
            ' message.
            If sResponse.IndexOf(StringTable.GetString(-339678587)) <> -1 Then Throw New Exception("Requested Content is missing on the Syreren server at this moment")
            If sResponse.IndexOf("OK") = -1 Then Throw New Exception("Couldn't get [" & Database.Separator & "] response from Syreren Online Service.")
            MsgBox("Your Logo File will be available to other user for their usage as well. Ensure that the logo is Your business logo.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnChng_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeButton.Click
        ' The caption doubles as state: "Abort Change" means the old-password fields are showing,
        ' and hiding them here does not clear the old-password box.
        If ChangeButton.Text = "Abort Change" Then
            ChangeButton.Text = "Change"
            OldPasswordLabel.Visible = False
            OldPasswordTextBox.Visible = False
            PasswordLabel.Text = "Password"
        Else
            OldPasswordLabel.Visible = True
            OldPasswordTextBox.Visible = True
            ChangeButton.Text = "Abort Change"
            PasswordLabel.Text = "New"
        End If

    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyButton.Click
        ' Copies the same instance ID that Load shows in the label.
        Clipboard.SetText(Database.dInstanceID)
    End Sub
End Class
