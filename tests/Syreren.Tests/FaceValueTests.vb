Public Class FaceValueTests

    <Fact>
    Public Sub NameChangeRenamesTheScripAcrossItsTables()
        Fresh("PSN,PFV,PNR,PCH,POB,PSR,PSP,PTD",
              "INSERT INTO PSN (NNam) VALUES ('OLDCO')",
              "INSERT INTO PFV (Scrip_Name, FV, ML) VALUES ('OLDCO', 10, 2)",
              "INSERT INTO PNR (Scrip_Name) VALUES ('OLDCO')",
              "INSERT INTO PTD (Scrip_Name) VALUES ('OLDCO')")
        Dim f = Opened(Of frmFVC)()
        f.Scrip2ComboBox.Text = "OLDCO"
        f.NewNameBox.Text = "NEWCO"
        Dim said = Answering(DialogResult.Yes, Sub() f.NameChangeButton.PerformClick())
        Assert.Contains(said, Function(s) s.Contains("Change is Successful"))
        Assert.Equal("NEWCO", Database.FtchRcd("NNam", "PSN", ""))
        Assert.Equal("NEWCO", Database.FtchRcd("Scrip_Name", "PNR", ""))
        Assert.Equal("NEWCO", Database.FtchRcd("Scrip_Name", "PTD", ""))
        f.Close()
    End Sub

    <Fact>
    Public Sub FaceValueChangeIsRecordedForTheScrip()
        Fresh("PSN,PFV", "INSERT INTO PSN (NNam) VALUES ('ACME')", "INSERT INTO PFV (Scrip_Name, FV, ML) VALUES ('ACME', 10, 2)")
        Dim f = Opened(Of frmFVC)()
        f.ScripComboBox.SelectedIndex = 0
        Assert.Equal("10", f.MonthlyLimitBox.Text)
        f.CurrentFileValueBox.Text = "10" : f.NewFileValueBox.Text = "20"
        ' The later statements' SQL is hidden, so the job stops after the face value is kept.
        Answering(DialogResult.Yes, Sub() Record.Exception(Sub() f.FileChangeButton.PerformClick()))
        Assert.Equal(10.0, CDbl(Database.FtchRcd("ML", "PFV", "Scrip_Name='ACME' AND FV=20")))
        f.Close()
    End Sub

End Class
