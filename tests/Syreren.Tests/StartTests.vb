''' <summary>
''' Checks the start-up path through the splash window. With no password, the splash goes straight
''' to the main window. With a password set, it asks for it, refuses a wrong one and accepts the
''' right one. When the stored CovDate is 30 days old, it asks for a restart and opens the
''' maintenance window. Each test first sets the password through the change-password window: it
''' reads the current one from tAdmins and decrypts it into the old-password box. After the splash
''' has handled its messages, windows are looked up by type among the visible forms. CovDate is
''' expected to hold today's date after an empty or old value.
''' </summary>
Public Class StartTests

    Private Function Open(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
    End Function

    Private Sub SetPassword(ByVal password As String)
        Dim change = Opened(Of frmChangePass)()
        change.OldPassBox.Text = Decrypt(CStr(String.Empty & Database.FtchRcd("pPass", "tAdmins", String.Empty)))
        change.NewPassBox.Text = password
        change.ConfirmBox.Text = password
        Answering(DialogResult.OK, Sub() change.SaveButton.PerformClick())
    End Sub

    <Fact>
    Public Sub WithoutPasswordTheSplashOpensTheMainWindowAndStoresCovDate()
        SetPassword(String.Empty)
        Database.SaveSetting("CovDate", String.Empty)
        Opened(Of frmSplash)()
        Application.DoEvents()
        Assert.NotNull(Open(Of frmMDI)())
        Assert.Equal(Format(Today, "yyyy-MM-dd"), Database.ReadSetting("CovDate", String.Empty))
    End Sub

    <Fact>
    Public Sub ASetPasswordIsAskedForAndAWrongOneRefused()
        SetPassword("s3cret")
        Database.SaveSetting("CovDate", Format(Today, "yyyy-MM-dd"))
        Dim splash = Opened(Of frmSplash)()
        Application.DoEvents()
        Assert.True(splash.PassBox.Visible)
        splash.PassBox.Text = "wrong"
        Dim said = Answering(DialogResult.OK, Sub() splash.GoButton.PerformClick())
        Assert.Contains(said, Function(s) s.Contains("Invalid Password"))
        splash.PassBox.Text = "s3cret"
        splash.GoButton.PerformClick()
        Assert.False(splash.Visible)
        Assert.NotNull(Open(Of frmMDI)())
        SetPassword(String.Empty)
    End Sub

    <Fact>
    Public Sub After25DaysTheCycleAsksForARestartAndOpensMaintenance()
        SetPassword(String.Empty)
        Database.SaveSetting("CovDate", Format(Today.AddDays(-30), "yyyy-MM-dd"))
        Dim said As List(Of String) = Nothing
        said = Answering(DialogResult.OK, Sub()
                                              Opened(Of frmSplash)()
                                              Application.DoEvents()
                                          End Sub)
        Assert.Contains(said, Function(s) s.Contains("Please Restart"))
        Assert.NotNull(Open(Of frmMaintain)())
        Assert.Equal(Format(Today, "yyyy-MM-dd"), Database.ReadSetting("CovDate", String.Empty))
        Open(Of frmMaintain)().Close()
    End Sub

End Class
