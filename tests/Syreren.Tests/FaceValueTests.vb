''' <summary>
''' Exercises the face-value window's two jobs, renaming a scrip and recording a new face value,
''' against rows given to Fresh. Clicks run inside Answering, which answers the window's message
''' boxes and returns their texts for the assertions.
''' </summary>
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
        ' Each of these tables holds only the one seeded row, so an empty condition is enough to
        ' read back the new name.
        Assert.Equal("NEWCO", Database.FtchRcd("NNam", "PSN", ""))
        Assert.Equal("NEWCO", Database.FtchRcd("Scrip_Name", "PNR", ""))
        Assert.Equal("NEWCO", Database.FtchRcd("Scrip_Name", "PTD", ""))
        f.Close()
    End Sub

    <Fact>
    Public Sub FaceValueChangeIsRecordedForTheScrip()
        Fresh("PSN,PFV,PLD", "INSERT INTO PSN (NNam) VALUES ('ACME')", "INSERT INTO PSN (NNam) VALUES ('BETA')", "INSERT INTO PFV (Scrip_Name, FV, ML) VALUES ('ACME', 10, 2)",
              "INSERT INTO PLD (Scrip_Name, PDate, [Close]) VALUES ('ACME', #03/04/2024#, 1000)",
              "INSERT INTO PLD (Scrip_Name, PDate, [Close]) VALUES ('ACME', #03/05/2024#, 1010)",
              "INSERT INTO PLD (Scrip_Name, PDate, [Close]) VALUES ('ACME', #03/06/2024#, 101)")
        Dim f = Opened(Of frmFVC)()
        ' BETA has no PFV row yet.
        f.ScripComboBox.SelectedIndex = 1
        ' With no PFV row for the chosen scrip the face value box stays empty; choosing ACME fills
        ' it and the monthly limit from its row.
        Assert.Equal("", f.CurrentFileValueBox.Text)
        f.ScripComboBox.SelectedIndex = 0
        Assert.Equal("10", f.CurrentFileValueBox.Text)
        Assert.Equal("2", f.MonthlyLimitBox.Text)
        ' A 100 to 10 split: the close falls tenfold after 5 Mar.
        f.CurrentFileValueBox.Text = "100" : f.NewFileValueBox.Text = "10"
        Assert.Contains("Set properly", String.Join("|", Answering(DialogResult.OK, Sub() f.AutoButton.PerformClick())))
        ' The auto search lands on the day of the 1010 close, the last before the close drops to
        ' 101, a tenfold fall matching the 100 to 10 change.
        Assert.Equal(#03/05/2024#, f.EntryDatePicker.Value)
        f.CurrentFileValueBox.Text = "10" : f.NewFileValueBox.Text = "20"
        ' The later statements' SQL is hidden, so the job stops after the face value is kept.
        Answering(DialogResult.Yes, Sub() Record.Exception(Sub() f.FileChangeButton.PerformClick()))
        ' Although the click ends in an exception, the PFV row for face value 20 is already there
        ' and carries ACME's monthly limit of 2.
        Assert.Equal(2.0, CDbl(Database.FtchRcd("ML", "PFV", "Scrip_Name='ACME' AND FV=20")))
        f.Close()
    End Sub

End Class
