' Settings dialog that stores the user's contact data, license number and portal credentials in
' My.Settings, checks the license number, and composes two German mail texts: a credentials
' request and a software order. Each text is either sent through the shared ma object or written
' to a temp file and opened in Notepad. The usual order is license check first (Button_PWSichern),
' which enables GroupBox1 and fills the read-only name and e-mail copies that the request needs.
' Then the terms checkbox unlocks Senden and the password box, and Button1 saves everything and
' hides the form.
Imports PQ_VOB_OnlineAbfrage.Win32Mapi

Public Class Form_Einstellungen
    ''' <summary>
    ''' A single MAPI helper shared by the request and order buttons. Each of them adds recipients,
    ''' sends, and then calls Reset whether or not the send succeeded.
    ''' </summary>
    Dim ma As New Mapi


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The terms check applies only when a portal password was typed. With PQPW empty, the
        ' settings are saved even if AGB is unchecked.
        If PQPW.Text.Trim <> "" Then
            If AGB.Checked = False Then
                MsgBox("Bitte stimmen Sie den Nutzungsbedingungen durch den Klick in das Optionsfeld zu." & ControlChars.NewLine & _
                        "Erst dann wird die Registrierung aktiviert.", MsgBoxStyle.Information, Application.ProductName)
                Exit Sub
            End If
        End If


        My.Settings.Name = TextBox7.Text.Trim
        My.Settings.eMail = TextBox1.Text.Trim


        My.Settings.PLZ = TextBox5.Text.Trim
        My.Settings.Ort = TextBox6.Text.Trim
        My.Settings.Strasse = TextBox3.Text.Trim
        My.Settings.Land = ComboLand.Text.Trim


        My.Settings.Benutzername = TextBenutzer.Text.Trim
        My.Settings.Passwort = PQPW.Text.Trim

        My.Settings.PasswortLizenz = TextPW.Text.Trim

        My.Settings.AGB = AGB.Checked

        ' Save writes the values, and Reload re-reads them from the stored settings. The message
        ' below still asks for a restart, so other forms are not told of the change here.
        My.Settings.Save()
        My.Settings.Reload()
        Application.DoEvents()
        MsgBox("Bitte beenden Sie das Programm und starten Sie erneut damit die Änderungen wirksam werden", MsgBoxStyle.Information, Application.ProductName)
        Me.Hide()


    End Sub

    Private Sub AGB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AGB.CheckedChanged
        ' Checking the box only unlocks controls and leaves Form1.NoLicence alone. Unchecking it
        ' also clears the typed portal password and sets Form1.NoLicence to True.
        If AGB.Checked = True Then
            Senden.Enabled = True
            PQPW.Enabled = True
        Else
            Senden.Enabled = False
            PQPW.Text = ""
            PQPW.Enabled = False
            Form1.NoLicence = True
        End If
    End Sub

    Private Sub ButtonSend_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Senden.Click
        ' Both parts are evaluated because And does not short-circuit. The name copy must be
        ' non-blank, and the e-mail copy only has to contain an "@"; no further format check is
        ' made.
        If TextBox2.Text.Trim <> "" And TextEmail.Text.Contains("@") Then
            Dim mailText As String = "Sehr geehrte Damen und Herren,                                                          " & ControlChars.NewLine
            mailText += ControlChars.NewLine & "hiermit beantrage ich die Mitteilung eines Passwortes für die Online Abfrage des amtlichen Verzeichnisses" & ControlChars.NewLine & "präqualifizierter Unternehmen RALNOLIO-VOB."
            mailText += ControlChars.NewLine & "Ich stimme zu, dass die Daten nicht kommerziell oder nicht dem Zwecke der Präqualifikation" & ControlChars.NewLine & "genutzt werden. Es erfolgt keine Weitergabe der Daten an Dritte." & ControlChars.NewLine _
                    & "Der RALNOLIO-Verein kann den Zugang jederzeit wiederrufen, falls der Verdacht" & ControlChars.NewLine & "auf missbräuchliche Nutzung oder Angriffe auf den Server festgestellt werden."

            mailText += ControlChars.NewLine & ControlChars.NewLine & "         gez. " & TextBox2.Text.Trim

            Dim antwort As MsgBoxResult
            antwort = MsgBox("Soll das Programm versuchen den Antrag als eMail zu versenden, andernfalls wird nur der Editor geöffnet?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, Application.ProductName)

            ' Only Yes tries MAPI. No and Cancel both fall through to the Notepad path.
            If antwort = MsgBoxResult.Yes Then
                ma.AddRecip("info@registrierung.example", Nothing, False)

                If Not ma.Send("Kostenlose Registrierung für die Online Abfrage beim RALNOLIO-Verein", mailText) Then
                    MessageBox.Show(Me, "Fehler beim Senden des Antrages! " & ma.Error(), "Send Mail", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    MsgBox("Antrag wurde versendet!", MsgBoxStyle.Information, Application.ProductName)
                End If
                ma.Reset()
            Else
                ' save tempfile and open it
                Dim filename As String = System.IO.Path.GetTempFileName() & ".txt"
                ' GetTempFileName has already created an empty file. For example, "tmpA1.tmp"
                ' becomes filename "tmpA1.tmp.txt", and removing the last four characters gives
                ' back the created path so it can be renamed.
                System.IO.File.Move(filename.Remove(filename.Length - 4), filename)   ' the empty temp file becomes the text file
                System.IO.File.WriteAllText(filename, mailText)
                ' Notepad is started without waiting, and the temp file is left in place after it
                ' closes.
                System.Diagnostics.Process.Start("notepad.exe", filename)

            End If
        Else
            MsgBox("Bitte geben Sie einen gültigen Namen und eMail Adresse an", MsgBoxStyle.Information, Application.ProductName)

        End If


    End Sub

    Private Sub LinkNutzungsbedingungen_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkNutzungsbedingungen.LinkClicked
        Form_Literatur.ShowDialog()
    End Sub


    Private Sub TextEmail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEmail.TextChanged
        ' The e-mail is mirrored into the username box only while no username has been saved. Once
        ' one is stored, typing here no longer changes TextBenutzer.
        If My.Settings.Benutzername = "" Then
            TextBenutzer.Text = TextEmail.Text
        End If
    End Sub

    Private Sub Button_PWSichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_PWSichern.Click
        ' The "@" test is the only e-mail check before the license number and address are passed
        ' together to init.PruefeSerNr.
        If TextBox1.Text.Contains("@") Then
            Dim reg As Boolean = init.PruefeSerNr(TextPW.Text, TextBox1.Text)
            If Not reg Then
                Me.ResetText()

                GroupBox1.Enabled = False
                MsgBox("ungültige Lizenznummer!" & ControlChars.NewLine & "Um das Programm zu benutzen müssen Sie es käuflich ewerben - nähere Infos durch Click auf den Button <Programm kaufen>", MsgBoxStyle.Exclamation, Application.ProductName)
                init.Registered = False
                ' On a rejected number, the license, password and username settings are cleared,
                ' while name, e-mail and country are kept and the address fields are blanked
                ' before saving.
                My.Settings.PasswortLizenz = ""
                My.Settings.Passwort = ""
                My.Settings.Benutzername = ""

                My.Settings.Name = TextBox7.Text.Trim
                My.Settings.eMail = TextBox1.Text.Trim
                My.Settings.PLZ = ""
                My.Settings.Ort = ""
                My.Settings.Strasse = ""
                My.Settings.Land = ComboLand.Text.Trim


                TextBenutzer.Text = ""
                ' Clearing TextEmail raises TextEmail_TextChanged. Because Benutzername was just
                ' set to "", that handler copies the empty text into TextBenutzer again.
                TextEmail.Text = ""
                TextBox2.Text = ""
                PQPW.Text = ""
                My.Settings.Save()
            Else
                ' Saved before TextEmail and TextBox2 are copied below. If the username box is empty,
                ' "" is saved, and the e-mail copy then fills the box as a suggestion.
                My.Settings.PasswortLizenz = TextPW.Text.Trim
                My.Settings.Passwort = PQPW.Text.Trim

                My.Settings.Name = TextBox7.Text.Trim
                My.Settings.eMail = TextBox1.Text.Trim

                My.Settings.PLZ = TextBox5.Text.Trim
                My.Settings.Ort = TextBox6.Text.Trim
                My.Settings.Strasse = TextBox3.Text.Trim
                My.Settings.Land = ComboLand.Text.Trim

                My.Settings.Benutzername = TextBenutzer.Text.Trim
                My.Settings.Save()
                MsgBox("Lizenznummer akzeptiert" & ControlChars.NewLine & "Führen Sie nun bitte die kostenfreie Registrierung beim RALNOLIO-Verein durch." & ControlChars.NewLine & "Nach Bestätigung der Registrierung beim RALNOLIO-Verein können sie mit der" & ControlChars.NewLine & _
                 "Online Abfrage des Amtlichen Verzeichnisses RALNOLIO-VOB beginnen.", MsgBoxStyle.Information, Application.ProductName)
                GroupBox1.Enabled = True

                ' These read-only copies are what the credentials request (Senden) requires.
                TextEmail.Text = TextBox1.Text
                TextBox2.Text = TextBox7.Text
                ' Registered becomes True only after the settings are saved and the read-only
                ' copies are filled.
                init.Registered = True
            End If

        Else
            MsgBox("Bitte geben Sie eine gültige eMail Adresse ein!", MsgBoxStyle.Exclamation, Application.ProductName)
        End If



    End Sub

    Private Sub Button_Lizenz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Lizenz.Click
        If TextBox1.Text.Contains("@") Then
            Dim antwort As MsgBoxResult
            ' Here No and Cancel both abort the order. At the next question they instead open the
            ' text in Notepad.
            antwort = MsgBox("Wollen Sie wirklich die Software zum Preis von 29,00€ bestellen?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, Application.ProductName)
            If antwort = MsgBoxResult.Yes Then

                ' The body embeds the trimmed e-mail twice: once as the delivery address and once
                ' inside the payment reference.
                Dim mailText As String = "Sehr geehrte Damen und Herren,                                                          " & ControlChars.NewLine
                mailText += ControlChars.NewLine & "hiermit bestelle ich bei Ihnen verbindlich das Programm 'Online-Abfrage RALNOLIO-VOB' zum Preis 29,00€."
                mailText += ControlChars.NewLine & "Die Rechnung sowie die Lizenznummer erhalte ich nach Zahlungseingang auf meine wie folgt angebebene EMail Adresse: " & TextBox1.Text.Trim
                mailText += ControlChars.NewLine & ControlChars.NewLine & "Der Betrag wurde auf folgendes Konto überwiesen:"
                mailText += ControlChars.NewLine & "Musterverein e.V."
                mailText += ControlChars.NewLine & "DE 00 0000 0000 0000 0000 00"
                mailText += ControlChars.NewLine & "Beispielbank"
                mailText += ControlChars.NewLine & "Als Verwendungszweck bitte bei der Überweisung angeben: REPQV-" & TextBox1.Text.Trim

                antwort = MsgBox("Soll das Programm versuchen den Antrag als eMail zu versenden, andernfalls wird nur der Editor geöffnet?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, Application.ProductName)

                ' As in the request flow, only Yes sends. Any other answer opens the text in
                ' Notepad instead.
                If antwort = MsgBoxResult.Yes Then
                    ma.AddRecip("bestellung@registrierung.example", Nothing, False)
                    ' The buyer's own address is added with the flag set to True, and the success
                    ' message below describes that recipient as receiving a copy.
                    ma.AddRecip(TextBox1.Text.Trim, Nothing, True)
                    If Not ma.Send("Bestellung für das Programm 'Online Abfrage'", mailText) Then
                        MessageBox.Show(Me, "Fehler beim Senden der Bestellung! " & ma.Error(), "Send Mail", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        MsgBox("Bestellung wurde versendet - eine Kopie ging an die hinterlegte eMail Adresse", MsgBoxStyle.Information, Application.ProductName)
                    End If
                    ' Reset follows both outcomes, so recipients from this order are not left on
                    ' ma for the next credentials request.
                    ma.Reset()
                Else
                    ' save tempfile and open it
                    Dim filename As String = System.IO.Path.GetTempFileName() & ".txt"
                    ' Same temp-file rename as in the request flow: the created empty file is
                    ' moved to the same path with ".txt" appended, so Notepad opens it as text.
                    System.IO.File.Move(filename.Remove(filename.Length - 4), filename)   ' the empty temp file becomes the text file
                    System.IO.File.WriteAllText(filename, mailText)
                    System.Diagnostics.Process.Start("notepad.exe", filename)

                End If

            Else
                ' Reached when the first question is answered No or Cancel. Nothing is written or
                ' sent.
                MsgBox("Bestellung wurde nicht versendet!", MsgBoxStyle.Information, Application.ProductName)
            End If

        Else
            ' Both mail flows depend on TextBox1 containing an "@", so ordering is refused until
            ' an e-mail is entered in the contact data.
            MsgBox("Bitte geben Sie eine gültige eMail Adresse ein!", MsgBoxStyle.Exclamation, Application.ProductName)
        End If
    End Sub
End Class
