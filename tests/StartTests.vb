Imports PQ_VOB_OnlineAbfrage

Public Class StartTests
    <Fact>
    Public Sub StartFillsTheSettingsWindowAndKeepsRegistrationLockedForDemo()
        Run(Sub()
                ' Reset first, so no value from an earlier test survives; Start then loads every
                ' saved field into the settings window.
                Settings.Reset()
                Settings.Name = "Muster, Max"
                Settings.eMail = "max@example.org"
                Settings.Strasse = "Weg 1"
                Settings.PLZ = "12345"
                Settings.Ort = "Musterstadt"
                Settings.Land = "AT"
                Settings.PasswortLizenz = "DEMO"
                Settings.Passwort = "geheim"
                Settings.Benutzername = "pqtest"
                Settings.AGB = True
                Start()
                Dim f = Einstellungen
                Assert.True(Form1.Visible)
                Assert.Equal({"Muster, Max", "max@example.org", "Weg 1", "12345", "Musterstadt", "AT", "DEMO", "geheim", "pqtest"},
                             {f.TextBox7.Text, f.TextBox1.Text, f.TextBox3.Text, f.TextBox5.Text, f.TextBox6.Text, f.ComboLand.Text, f.TextPW.Text, f.PQPW.Text, f.TextBenutzer.Text})
                Assert.True(f.AGB.Checked)
                ' With the licence "DEMO" the registration group stays locked, Registered stays
                ' False and the registration address stays empty.
                Assert.False(f.GroupBox1.Enabled)
                Assert.False(init.Registered)
                Assert.Equal("", f.TextEmail.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub LicenceCheckRefusesDemoEmptyAndForeignNumbers()
        ' PruefeSerNr is called directly, without a window; a number passes only when it equals
        ' the one derived from the address.
        Assert.False(init.PruefeSerNr("DEMO", "max@example.org"))
        Assert.False(init.PruefeSerNr("", "max@example.org"))
        Assert.False(init.PruefeSerNr("0000-0000-0000-0000-0000", "max@example.org"))
    End Sub

    <Fact>
    Public Sub InfoWindowShowsProductName()
        Run(Sub()
                ' Form_info is modal and not a message box, so its title, built from the product
                ' name, is what Messages records.
                Start()
                Form1.InfoToolStripMenuItem.PerformClick()
                Assert.Equal({"über PQ-VOB OnlineAbfrage"}, Messages)
            End Sub)
    End Sub
End Class
