Imports System.Net
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class Form1

    Public dateiRead As String
    Public PQNr As String
    Public NoLicence As Boolean = True
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        List_PQUnternehmen.Items.Clear()    ' Liste der Abfrageergebnisse leeren
        Form_Einstellungen.Visible = False
        ' The settings form must be filled before the check below, which reads TextPW and TextBox1
        ' from it.
        Form_Einstellungen.TextBox7.Text = My.Settings.Name
        Form_Einstellungen.TextBox1.Text = My.Settings.eMail 'eMail
        Form_Einstellungen.TextBox5.Text = My.Settings.PLZ 'PLZ
        Form_Einstellungen.TextBox6.Text = My.Settings.Ort 'Ort
        Form_Einstellungen.TextBox3.Text = My.Settings.Strasse 'Strasse
        Form_Einstellungen.AGB.Checked = My.Settings.AGB ' AGB akzeptiert
        If My.Settings.Land <> "" Then Form_Einstellungen.ComboLand.Text = My.Settings.Land ' Land
        If My.Settings.PasswortLizenz <> "" Then Form_Einstellungen.TextPW.Text = My.Settings.PasswortLizenz
        If My.Settings.Passwort <> "" Then Form_Einstellungen.PQPW.Text = My.Settings.Passwort

        Form_Einstellungen.TextBenutzer.Text = My.Settings.Benutzername
        ' Prüfen ob Sernummer zutrifft
        If init.PruefeSerNr(Form_Einstellungen.TextPW.Text, Form_Einstellungen.TextBox1.Text) = True Then
            init.Registered = True
            Form_Einstellungen.GroupBox1.Enabled = True
            Form_Einstellungen.TextEmail.Text = Form_Einstellungen.TextBox1.Text
            Form_Einstellungen.TextBox2.Text = Form_Einstellungen.TextBox7.Text
        Else
            init.Registered = False
            Form_Einstellungen.GroupBox1.Enabled = False
            Form_Einstellungen.TextEmail.Text = ""
            Form_Einstellungen.TextBox2.Text = ""
        End If

    End Sub

    Private Sub Button_Abfrage_Click(sender As Object, e As EventArgs) Handles Button_Abfrage.Click

        ' Hier muss die PQ Nummer geprüft werden

        If PQNummer.Text.Contains(".") = True And PQNummer.TextLength = 10 Then ' Richtige Eingabe Nummer muss ab dem 3 Byte einen Punkt enthalten 130.003616
            PQNr = PQNummer.Text.Trim
            Abfrage_PQ()
        Else
            MsgBox("Fehlerhafte Eingabe der PQ Nummer!" & vbNewLine & " Die Nummer muss immer im Format xxx.xxxxxx lauten." & vbNewLine & "Bitte korrigieren Sie die Nummer und überprüfen Sie erneut.", MsgBoxStyle.Information, Application.ProductName)
            Exit Sub
        End If

    End Sub

    Private Sub Button_ListeLeeren_Click(sender As Object, e As EventArgs) Handles Button_ListeLeeren.Click, NeuToolStripMenuItem.Click
        '  Das Protokoll der Ergebnisse löschen
        List_PQUnternehmen.Items.Clear() ' Liste der Abfrageergebnisse leeren

    End Sub

    Private Sub Button_DateLaden_Click(sender As Object, e As EventArgs) Handles Button_DateLaden.Click

        Dim datei As String
        Dim result As DialogResult
        Dim linie() As String = Nothing
        result = OpenFileRead.ShowDialog()
        If result = DialogResult.OK And OpenFileRead.FileName <> "" Then

            Try

                ' If the read fails, a message says so and ListDatei keeps its previous content.
                datei = My.Computer.FileSystem.ReadAllText(OpenFileRead.FileName)  ' Ok, dateiname in variable Speichern

                ' The first separator found decides the split: comma, then semicolon, then CR. A
                ' file holding one number with none of these is rejected.
                If datei.Contains(",") = True Then         ' Ls ist csv Datei

                    linie = datei.Split(",")
                    Parse_daten(linie)
                ElseIf datei.Contains(";") = True Then     ' ls ist eine csv Datei

                    linie = datei.Split(";")
                    Parse_daten(linie)
                ElseIf datei.Contains(vbCr) = True Then     ' ls ist eine csv Datei

                    linie = datei.Split(vbCr)
                    Parse_daten(linie)
                Else
                    MsgBox("Keine Daten in der Datei oder ungültige Datei", MsgBoxStyle.Information)
                End If


                OpenFileRead.InitialDirectory = System.IO.Path.GetDirectoryName(OpenFileRead.FileName)
            Catch ex As Exception
                MsgBox("Die Datei konnte nicht gelesen werden!" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
            End Try

        End If

    End Sub


    Private Sub BeendenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BeendenToolStripMenuItem.Click
        'Settings save
        My.Settings.Save()
        Application.Exit()

    End Sub

    Private Sub BenutzerdatenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BenutzerdatenToolStripMenuItem.Click
        ' Einstellungen Form aufrufen

        Form_Einstellungen.Show()

    End Sub

    Private Sub Button_MehfrfachAbf_Click(sender As Object, e As EventArgs) Handles Button_MehfrfachAbf.Click
        ' Mehfachpqnummern abfragen
        For Each el In ListDatei.Items
            PQNr = el.text
            ' Each call appends its own rows, so results add to those of earlier queries.
            If PQNr.Contains(".") = True And PQNr.Length = 10 Then
                Abfrage_PQ()
            End If
        Next

    End Sub

    Private Sub InfoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InfoToolStripMenuItem.Click

        Form_info.ShowDialog()

    End Sub

    Private Sub Button_ListeSpeichern_Click(sender As Object, e As EventArgs) Handles Button_ListeSpeichern.Click, SpeichernToolStripMenuItem.Click
        ' Abfrageliste in einer Textdatei speichern

        Dim zeile As String = Nothing
        SaveFileDialog.InitialDirectory = Application.StartupPath
        SaveFileDialog.FileName = "PQ-OnlineAbfrage.txt"
        If SaveFileDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' The first write overwrites an existing file; every later write appends.
        My.Computer.FileSystem.WriteAllText(SaveFileDialog.FileName, "Protokoll Online Abfrage" & vbNewLine, False)

        For i = 0 To List_PQUnternehmen.Items.Count - 1
            ' Line breaks are removed from the status so each entry stays on one line as "number;
            ' status; date".
            zeile = List_PQUnternehmen.Items(i).SubItems.Item(1).Text.Replace(vbNewLine, "").Replace(vbLf, "")
            My.Computer.FileSystem.WriteAllText(SaveFileDialog.FileName, List_PQUnternehmen.Items.Item(i).SubItems(0).Text & "; " & zeile & "; " & List_PQUnternehmen.Items.Item(i).SubItems(2).Text & vbNewLine, True)
        Next
        My.Computer.FileSystem.WriteAllText(SaveFileDialog.FileName, "Rechtlicher Hinweis: Die Gültigkeit der Präqualifikation ergibt sich ausschließlich aus der Internetliste!" & vbNewLine, True)

    End Sub

    Sub Parse_daten(ByVal stringarray() As String)
        Dim zeile As String = Nothing
        ' Each loaded file replaces the previous list.
        ListDatei.Items.Clear()

        For Each el In stringarray
            ' Trim also removes the LF left at the start of each piece when CRLF text is split on
            ' CR, and spaces after separators.
            zeile = (el.Replace(";", "")).Trim
            zeile.Replace(",", "")
            zeile.Replace(vbCr, "")
            zeile.Replace(vbLf, "")
            If zeile.Contains(".") = True And zeile.Length = 10 Then
                ListDatei.Items.Add(zeile)
            End If
        Next

        ' Multiple queries stay disabled unless at least one valid number was found.
        If ListDatei.Items.Count > 0 Then Button_MehfrfachAbf.Enabled = True Else Button_MehfrfachAbf.Enabled = False
    End Sub
#Region "PQ asynchron"
    Private Sub Abfrage_PQ()
        ' With Proxy set to Nothing, requests bypass any system proxy.
        Using client = New WebClient With {.Proxy = Nothing}
            ' Basic authentication takes "user:password" in Base64, e.g. "a:b" gives "YTpi". ASCII
            ' encoding sends characters outside ASCII as "?".
            Dim authInfo As String = Convert.ToBase64String(Encoding.ASCII.GetBytes(My.Settings.Benutzername & ":" & My.Settings.Passwort))
            Dim jsonDaten() As String = Nothing
            client.Headers(HttpRequestHeader.Authorization) = String.Format("Basic {0}", authInfo)
            Dim result As String = String.Empty
            Try
                '=========================================================
                'Initiale PQ abfrage beim ersten Start oder nach ein im Cache gespeicherte PQ 010.066870 abrufen
                If NoLicence Then
                    ' The first request of a session, and the first after an error reset, goes to
                    ' this fixed number. Bad credentials then fail here, before the requested
                    ' number is looked up. Its result is overwritten by the next request.
                    result = client.DownloadString(My.Settings.ServerAdresse & "010.066870")
                    ' Cleared only after the fixed request succeeded. If it throws, NoLicence
                    ' stays True and the handler below treats the error as invalid credentials.
                    NoLicence = False
                End If
                '=========================================================
                result = client.DownloadString(My.Settings.ServerAdresse & PQNr)

                '=========================================================
            Catch ex As Exception
                ' Status codes are found by searching the exception message. A 404 counts as "not
                ' found" only once the fixed request has passed.
                If ex.Message.Contains("404") And NoLicence = False Then   ' PQNummer nicht gefunden (Auf dem Server nicht vorhanden)
                    ' A number the server does not know still gets a row, stamped with the local
                    ' time of the query.
                    Dim lvi As New ListViewItem(New String() {PQNr, "keine PQ gefunden", DateTime.Now.ToString()})   ' Add data row to listview
                    List_PQUnternehmen.Items.Add(lvi)
                Else
                    If ex.Message.Contains("429") And NoLicence = False Then   ' Error 429
                        MsgBox("Zu viele Daten!" & vbNewLine &
                               "Bitte reduzieren Sie die Datenmenge auf 115 Einträge je Datei.", MsgBoxStyle.Information _
                               , Application.ProductName)

                    Else                    ' sonstiger Error    --> Datenliste leeren und Keine Licence Flag setzen
                        List_PQUnternehmen.Items.Clear() ' Liste der Abfrageergebnisse leeren
                        ' Setting this again makes the next query repeat the fixed request first.
                        NoLicence = True              ' Daten Download noch nicht durchgeführt
                        MsgBox("Ungültige Zugangsdaten!" & vbNewLine &
                               "Bitte registrieren Sie sich zuerst beim Verein für die Präqualifikation von Bauunternehmen e.V., oder" & vbNewLine &
                               "führen Sie die Registrierung in diesem Programm unter <<Einstellungen>><Benutzerdaten> durch.", MsgBoxStyle.Information _
                               , Application.ProductName)
                    End If

                End If
                ' Any error ends here, so LabelAbfrage keeps its previous time.
                Exit Sub
            End Try
            If result <> String.Empty Then

                Dim json As JObject = JObject.Parse(result)

                For jsonINT As Integer = 0 To json.Count - 1                       'Schleife durch die Daten Anzahl wird ermittelt
                    jsonDaten = json.First.ToString.Split(Chr(34))      ' Teile aufnehmen, Trennzeichen Anfuehrungszeichen
                    ' Splitting on double quotes makes each piece's index depend on the exact
                    ' layout of the server's first property. Any change in key order or spacing
                    ' moves indexes 5 and 8.
                    Dim lvi As New ListViewItem(New String() {jsonDaten(5).Replace(Chr(34), ""), jsonDaten(8).Substring(1, (jsonDaten(8).LastIndexOf("") - 1)), DateTime.Now.ToString()})   ' Add data row to listview
                    List_PQUnternehmen.Items.Add(lvi)
                Next

            End If
        End Using
        LabelAbfrage.Text = "Abfrageliste - Datum: " & DateTime.Now.ToShortDateString() & " " & DateTime.Now.ToLongTimeString
    End Sub
#End Region
    Private Sub OpenFileRead_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileRead.FileOk

    End Sub

    Private Sub Button_print_Click(sender As Object, e As EventArgs) Handles Button_print.Click
        PrintDocument1.DocumentName = "Abfrageliste - Datum: " & DateTime.Now.ToShortDateString() & " " & DateTime.Now.ToLongTimeString
        DruckZeile = 0
        PrintDocument1.Print()
    End Sub

    Private DruckZeile As Integer   ' Anzahl der Zeilen, die schon auf früheren Seiten gedruckt sind
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim Fo4 As New Font("Arial", 10, FontStyle.Bold)
        Dim Fo6 As New Font("Arial", 6, FontStyle.Regular)
        Dim Fo9 As New Font("Arial", 8, FontStyle.Underline)
        Dim Fo10 As New Font("Arial", 8, FontStyle.Regular)
        Dim Graph As Graphics = e.Graphics

        ' ---- Text der ListBox points besonders in den Drucker bringen

        Dim f As Integer = 20

        Graph.DrawString("Online Abfrageliste - Druckdatum: " & DateTime.Now.ToShortDateString() & " " & DateTime.Now.ToLongTimeString, Fo4, Brushes.Black, 100, 120)
        ' Nun den Kopf mit kleiner unterstrichener Schrift:
        Graph.DrawString("PQ-Nummer", Fo9, Brushes.Black, 100, 155)  'den Rest in normaler Schrift

        Graph.DrawString("Status-PQ", Fo9, Brushes.Black, 200, 155)  'den Rest in normaler Schrift
        Graph.DrawString("Datum", Fo9, Brushes.Black, 300, 155)  'den Rest in normaler Schrift

        For Each el In List_PQUnternehmen.Items.Cast(Of ListViewItem).Skip(DruckZeile)   ' ohne die schon gedruckten
            ' Row n of a page is drawn at y = 155 + 20 + 15·(n−1), so the first row is at 175 and
            ' the third at 205. A row that would pass the bottom margin starts the next page.
            If 155 + f + 15 > e.MarginBounds.Bottom Then
                e.HasMorePages = True
                Exit For
            End If
            Graph.DrawString(el.subitems(0).text, Fo10, Brushes.Black, 100, 155 + f)
            Graph.DrawString(el.SubItems(1).Text.Replace(vbCrLf, "").Replace(vbLf, ""), Fo10, Brushes.Black, 200, 155 + f)
            Graph.DrawString(el.SubItems(2).text, Fo10, Brushes.Black, 300, 155 + f)
            f = f + 15
            DruckZeile = DruckZeile + 1
        Next
        ' The notice goes on the last page just below the last row, or at 175 when the list is empty.
        If Not e.HasMorePages Then Graph.DrawString("Rechtlicher Hinweis: Die Gültigkeit der Präqualifikation ergibt sich ausschließlich aus der Internetliste!", Fo6, Brushes.Black, 100, 155 + f)
        For Each d As IDisposable In New IDisposable() {Fo4, Fo6, Fo9, Fo10}
            d.Dispose()
        Next


    End Sub
    Private Sub PQNummer_Click(sender As Object, e As EventArgs) Handles PQNummer.Click

    End Sub
End Class
