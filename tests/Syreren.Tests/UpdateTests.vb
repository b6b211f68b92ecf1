Imports System.IO

''' <summary>
''' Registration (frmReg) and the data update (frmUpdate) against the server stand-in, started here
''' on a port of its own with feed files written to its folder. Each test points the "Server"
''' setting at it and puts the one it found back afterwards.
''' </summary>
Public Class UpdateTests
    Implements IDisposable

    ''' <summary>
    ''' The process id in the folder name keeps separate test processes from sharing feed files.
    ''' </summary>
    Private Shared ReadOnly FeedFolder As String = Path.Combine(Path.GetTempPath(), "syreren-update-" & Process.GetCurrentProcess().Id)
    ''' <summary>
    ''' The field is shared because xUnit builds a new instance for each test; Nothing marks the
    ''' first test, so the server is started only once per process.
    ''' </summary>
    Private Shared Url As String
    Private ReadOnly OldServer As String

    Public Sub New()
        If Url Is Nothing Then
            Directory.CreateDirectory(FeedFolder)
            ' Listening on port 0 lets the system choose a free port; the port is read and the
            ' listener stopped so the server can bind to it.
            Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            probe.Start()
            Url = "http://127.0.0.1:" & CType(probe.LocalEndpoint, Net.IPEndPoint).Port
            probe.Stop()
            SyrerenServer.Server.Start(Url, FeedFolder)
        End If
        ' The current value, or a default when the setting is unset, is kept so Dispose can
        ' restore it after each test.
        OldServer = Database.ReadSetting("Server", "http://127.0.0.1:8085")
        Database.SaveSetting("Server", Url)
        ' This is reset for every test, so an update run in one test cannot change the lastupdate
        ' a later test starts from.
        Database.SaveSetting("lastupdate", Format(Today.AddDays(-1), "yyyy-MM-dd"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Database.SaveSetting("Server", OldServer)
    End Sub

    ''' <summary>
    ''' The arguments come in name and content pairs; an odd count makes the last name's content
    ''' index run past the array and throw.
    ''' </summary>
    Private Shared Sub Feeds(ParamArray files() As String)
        For i As Integer = 0 To files.Length - 1 Step 2
            File.WriteAllText(Path.Combine(FeedFolder, files(i)), files(i + 1))
        Next
    End Sub

    Private Shared Function Count(ByVal table As String) As Integer
        Return CInt(Database.FtchRcd("COUNT(*)", table, String.Empty))
    End Function

    ''' <summary>
    ''' Checking the radio button picks the kind of update before the single Update button runs it;
    ''' the message boxes shown are answered OK and their texts returned.
    ''' </summary>
    Private Shared Function Press(ByVal f As frmUpdate, ByVal choice As RadioButton) As List(Of String)
        choice.Checked = True
        Return Answering(DialogResult.OK, Sub() f.UpdateButton.PerformClick())
    End Function

    <Fact>
    Public Sub PriceUpdateWritesTheFirstCompanyThenStopsAtItsHiddenStatement()
        Fresh("companies")
        ' daily.asp holds one company record whose full name contains an apostrophe.
        Feeds("FileStatelastupdate", "1*1",
              "daily.asp", "^S1-ACME|Acme's Corp|1|2|3|4|5|6|7|8^P1-ACME^N1|ACME|0|0^D")
        Dim f = Opened(Of frmUpdate)()
        Dim said = Press(f, f.PriceRadio)
        ' The apostrophe is stored intact, and only this one company row is written before the
        ' update reports a syntax error.
        Assert.Equal("Acme's Corp", Database.FtchRcd("fullname", "companies", "name = 'ACME'"))
        Assert.Equal(1, Count("companies"))
        Assert.Contains(said, Function(m) m.Contains("syntax error"))
        f.Close()
    End Sub

    <Fact>
    Public Sub NewsUpdateStopsAtItsHiddenSettingKey()
        Fresh("tt,links")
        ' The news feed holds one item; the update reports a conversion to Date and writes nothing
        ' into tt.
        Feeds("todaysNews.asp", "^S1-^NRain|ACME|20261201|^Lhttp://news/1|")
        Dim f = Opened(Of frmUpdate)()
        Dim said = Press(f, f.NewsRadio)
        Assert.Contains(said, Function(m) m.Contains("to type 'Date'"))
        Assert.Equal(0, Count("tt"))
        f.Close()
    End Sub

    <Fact>
    Public Sub FinancialDataPassesTheStateCheckAndStopsAtItsHiddenRequest()
        ' A prices row is present for the state check, and companies is emptied so that a count of
        ' zero shows nothing was written.
        Fresh("prices,companies", "INSERT INTO prices VALUES ('ACME', 1, 2, 3, 4, 5, 6)")
        Feeds("FileStatelastUpdate.txt", "1*1")
        Dim f = Opened(Of frmUpdate)()
        Dim said = Press(f, f.FinPerformRadio)
        Assert.Contains(said, Function(m) m.Contains("Invalid data from censor."))
        Assert.Equal(0, Count("companies"))
        f.Close()
    End Sub

    <Fact>
    Public Sub ReminderAsksForTheDurationThenStopsAtItsHiddenStatement()
        Dim f = Opened(Of frmUpdate)()
        f.DurationText.Text = "3"
        Dim failed As Exception = Nothing
        ' Answering Yes to the duration question lets the removal go on; Record.Exception keeps
        ' what the click throws so its message can be checked.
        Dim said = Answering(DialogResult.Yes, Sub() failed = Record.Exception(Sub() f.RemoveButton.PerformClick()))
        Assert.Contains(said, Function(m) m.Contains("after 3 days?"))
        Assert.NotNull(failed)
        Assert.DoesNotContain("Date", failed.Message)
        f.Close()
    End Sub

    <Fact>
    Public Sub TheProxyChoiceIsKeptForTheNextStart()
        Dim f = Opened(Of frmUpdate)()
        f.ProxyCheck.Checked = Not f.ProxyCheck.Checked
        Dim chosen As Boolean = f.ProxyCheck.Checked
        f.Close()
        ' Setting dUseProxy to the opposite value means frmReg shows the choice only if
        ' LoadSettings reads back what frmUpdate saved when it closed.
        Database.dUseProxy = Not chosen
        Database.LoadSettings()
        Dim reg = Opened(Of frmReg)()
        Assert.Equal(chosen, reg.ProxyCheckBox.Checked)
        reg.ProxyCheckBox.Checked = False
        reg.Close()
    End Sub

    <Fact>
    Public Sub RegisterStopsAtItsHiddenPasswordFilterAndSendsNothing()
        Dim f = Opened(Of frmReg)()
        f.UserTextBox.Text = "trader1"
        f.MailTextBox.Text = "a@b.com"
        f.PasswordTextBox.Text = "secret1"
        f.ConfirmPasswordTextBox.Text = "secret1"
        ' The click throws ArgumentException and dUserName does not take the typed name, so
        ' nothing was registered.
        Assert.IsType(Of ArgumentException)(Record.Exception(Sub() f.RegisterButton.PerformClick()))
        Assert.NotEqual("trader1", Database.dUserName)
        f.Close()
    End Sub

    <Fact>
    Public Sub LogoUploadReachesTheServerWhichRefusesIt()
        Dim logo As String = Path.Combine(FeedFolder, "logo.jpg")
        ' A four-byte file is enough for the upload to be sent; the server's refusal comes back as
        ' a message box.
        File.WriteAllBytes(logo, {255, 216, 255, 224})
        Dim f = Opened(Of frmReg)()
        f.UserTextBox.Text = "trader1"
        f.ImageTextBox.Text = logo
        Dim said = Answering(DialogResult.OK, Sub() f.UploadButton.PerformClick())
        Assert.Contains(said, Function(m) m.Contains("Requested Content is missing on the Syreren server"))
        f.Close()
    End Sub

End Class
