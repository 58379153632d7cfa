Imports System.Reflection

Public Class SettingsTests
    ''' <summary>
    ''' Unique per test instance, so Mails sees only this test's messages.
    ''' </summary>
    Private ReadOnly outbox As String = IO.Path.Combine(IO.Path.GetTempPath(), "outbox-" & Guid.NewGuid.ToString("N"))
    Private f As PQ_VOB_OnlineAbfrage.Form_Einstellungen

    Public Sub New()
        ' Mapi writes mails into the folder this variable names; PATH puts a folder four levels
        ' above the test output first, so programs the app starts by name are found there.
        Environment.SetEnvironmentVariable("MAPI_OUTBOX", outbox)
        Environment.SetEnvironmentVariable("PATH", IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs")) & ":" & Environment.GetEnvironmentVariable("PATH"))
        Run(Sub()
                ' Reset returns every setting to its default, which Start saves, before the
                ' settings window is opened and filled.
                Settings.Reset()
                Start()
                Form1.BenutzerdatenToolStripMenuItem.PerformClick()
                f = Einstellungen
                f.TextBox7.Text = "Muster, Max"
                f.TextBox1.Text = "max@example.org"
                f.TextBox3.Text = "Weg 1"
                f.TextBox5.Text = "12345"
                f.TextBox6.Text = "Musterstadt"
                f.ComboLand.Text = "AT"
            End Sub)
    End Sub

    Private Function Mails() As String()
        ' The outbox folder appears only with the first mail, so no folder means none was sent.
        Return If(IO.Directory.Exists(outbox), IO.Directory.GetFiles(outbox).Select(AddressOf IO.File.ReadAllText).ToArray, {})
    End Function

    <Fact>
    Public Sub SaveNeedsConsentToTheTermsForAPasswordAndStoresEveryField()
        Run(Sub()
                f.PQPW.Text = "geheim"
                f.TextBenutzer.Text = "pqtest"
                ' Without consent the save is refused and no password stored; after consent, the
                ' second save asks to quit, hides the window and stores the fields, the licence
                ' still at its default "DEMO".
                f.Button1.PerformClick()
                Assert.StartsWith("Bitte stimmen Sie den Nutzungsbedingungen", Messages.Single)
                Assert.Equal("", Settings.Passwort)
                f.AGB.Checked = True
                f.PQPW.Text = "geheim"
                f.Button1.PerformClick()
                Assert.StartsWith("Bitte beenden Sie das Programm", Messages.Last)
                Assert.False(f.Visible)
                Settings.Reload()
                Assert.Equal({"Muster, Max", "max@example.org", "Weg 1", "12345", "Musterstadt", "AT", "DEMO", "geheim", "pqtest", "True"},
                             {Settings.Name, Settings.eMail, Settings.Strasse, Settings.PLZ, Settings.Ort, Settings.Land, Settings.PasswortLizenz, Settings.Passwort, Settings.Benutzername, Settings.AGB.ToString})
            End Sub)
    End Sub

    <Fact>
    Public Sub WithdrawnConsentClearsAndLocksThePassword()
        Run(Sub()
                ' Checking consent unlocks the send button and password; unchecking clears the
                ' password, locks both and sets NoLicence, first set False so the change shows.
                f.GroupBox1.Enabled = True ' as a valid licence unlocks it
                f.AGB.Checked = True
                Assert.True(f.Senden.Enabled And f.PQPW.Enabled)
                f.PQPW.Text = "geheim"
                Form1.NoLicence = False
                f.AGB.Checked = False
                Assert.Equal("", f.PQPW.Text)
                Assert.False(f.Senden.Enabled Or f.PQPW.Enabled)
                Assert.True(Form1.NoLicence)
            End Sub)
    End Sub

    <Fact>
    Public Sub TermsLinkShowsTheTerms()
        Run(Sub()
                ' OnLinkClicked is protected, so it is called by reflection with the label's first
                ' link, as a click would.
                GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.LinkNutzungsbedingungen, {New LinkLabelLinkClickedEventArgs(f.LinkNutzungsbedingungen.Links(0))})
                Assert.Equal({"Nutzungsbedingungen"}, Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub InvalidLicenceIsRefusedAndClearsLicencePasswordUserAndAddress()
        Run(Sub()
                f.AGB.Checked = True
                f.PQPW.Text = "geheim"
                f.TextBenutzer.Text = "pqtest"
                ' PruefeSerNr does not accept this number for the address, so the refusal keeps
                ' the group locked and empties password, user and both registration fields.
                f.TextPW.Text = "0000-0000-0000-0000-0000"
                f.Button_PWSichern.PerformClick()
                Assert.StartsWith("ungültige Lizenznummer", Messages.Single)
                Assert.False(f.GroupBox1.Enabled)
                Assert.Equal("", f.PQPW.Text & f.TextBenutzer.Text & f.TextEmail.Text & f.TextBox2.Text)
                Settings.Reload()
                ' Only name, e-mail and country stay saved; the other six settings are empty.
                Assert.Equal({"Muster, Max", "max@example.org", "AT", "", "", "", "", "", ""},
                             {Settings.Name, Settings.eMail, Settings.Land, Settings.Strasse, Settings.PLZ, Settings.Ort, Settings.PasswortLizenz, Settings.Passwort, Settings.Benutzername})
            End Sub)
    End Sub

    <Fact>
    Public Sub EMailWithoutAtIsRefusedBeforeActivationAndOrder()
        Run(Sub()
                f.TextBox1.Text = "max.example.org"
                ' Activation and ordering both refuse an address without @ with the same message,
                ' before saving or mailing anything.
                f.Button_PWSichern.PerformClick()
                f.Button_Lizenz.PerformClick()
                Assert.Equal({"Bitte geben Sie eine gültige eMail Adresse ein!", "Bitte geben Sie eine gültige eMail Adresse ein!"}, Messages)
                Settings.Reload()
                Assert.Equal("", Settings.eMail)
            End Sub)
        Assert.Empty(Mails)
    End Sub

    <Fact>
    Public Sub OrderByMailGoesToTheSellerWithACopyToTheCustomer()
        ' Two Yes replies answer the order's two questions, the second choosing mail; the seller
        ' gets the order with a copy to the customer.
        Run(Sub() f.Button_Lizenz.PerformClick(), DialogResult.Yes, DialogResult.Yes)
        Dim mail As String = Mails.Single
        Assert.StartsWith("To: bestellung@registrierung.example" & vbCrLf & "Cc: max@example.org" & vbCrLf & "Subject: Bestellung", mail)
        Assert.Contains("angebebene EMail Adresse: max@example.org", mail)
        Assert.Equal("Bestellung wurde versendet - eine Kopie ging an die hinterlegte eMail Adresse", Messages.Last)
    End Sub

    <Fact>
    Public Sub OrderWithoutMailOpensTheTextInTheEditor()
        Run(Sub() f.Button_Lizenz.PerformClick(), DialogResult.Yes, DialogResult.No)
        Dim editor As String() = Nothing
        ' Searches each process's command line under /proc, split at NUL, for an argument ending
        ' in /notepad.exe; its third argument is read as the file holding the order text.
        Threading.SpinWait.SpinUntil(Function()
                                         editor = IO.Directory.GetDirectories("/proc").Select(Function(d) IO.Path.Combine(d, "cmdline")).Where(AddressOf IO.File.Exists) _
                                             .Select(Function(c) IO.File.ReadAllText(c).Split(ChrW(0))).FirstOrDefault(Function(a) a.Any(Function(x) x.EndsWith("/notepad.exe")))
                                         Return editor IsNot Nothing
                                     End Function, 10000)
        Assert.Contains("verbindlich das Programm", IO.File.ReadAllText(editor(2)))
        ' pkill ends every xmessage process so none outlives the test.
        Diagnostics.Process.Start("pkill", "xmessage").WaitForExit()
        Assert.Empty(Mails)
    End Sub

    <Fact>
    Public Sub RegistrationRequestAfterActivationGoesToTheRegister()
        Run(Sub()
                ' The group is unlocked by hand, as a valid licence would, and the registration
                ' fields are copied from the customer's; one Yes confirms sending.
                f.GroupBox1.Enabled = True
                f.TextEmail.Text = f.TextBox1.Text
                f.TextBox2.Text = f.TextBox7.Text
                f.AGB.Checked = True
                f.Senden.PerformClick()
            End Sub, DialogResult.Yes)
        Dim mail As String = Mails.Single
        Assert.StartsWith("To: info@registrierung.example" & vbCrLf & "Subject: Kostenlose Registrierung", mail)
        Assert.Contains("gez. Muster, Max", mail)
        Assert.Equal("Antrag wurde versendet!", Messages.Last)
    End Sub

    <Fact>
    Public Sub UserNameFollowsTheRegistrationEMailWhileNoneIsSaved()
        Run(Sub()
                ' While no user name is saved, the registration address is copied into it; once
                ' one is saved, a new address leaves it.
                f.TextEmail.Text = "max@example.org"
                Assert.Equal("max@example.org", f.TextBenutzer.Text)
                Settings.Benutzername = "pqtest"
                f.TextBenutzer.Text = "pqtest"
                f.TextEmail.Text = "moritz@example.org"
                Assert.Equal("pqtest", f.TextBenutzer.Text)
            End Sub)
    End Sub
End Class
