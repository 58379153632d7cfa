Imports System.Diagnostics
Imports System.Text.RegularExpressions
Imports System.Threading

''' <summary>
''' Each test gets a new instance, so the constructor shows a freshly created main window before
''' every test and no rows carry over.
''' </summary>
Public Class ListTests
    Public Sub New()
        Run(AddressOf Start)
    End Sub

    ' As a query adds them; under Mono the status ends in a LF.
    Private Sub AddRows()
        Form1.List_PQUnternehmen.Items.Add(New ListViewItem({"130.003616", " true" & vbLf, "14.12.2026 10:00:00"}))
        Form1.List_PQUnternehmen.Items.Add(New ListViewItem({"999.999999", "keine PQ gefunden", "14.12.2026 10:00:01"}))
    End Sub

    ''' <summary>
    ''' Writes the content to a uniquely named .csv in the temp folder; the returned path is passed
    ''' to Run as the reply that the open-file dialog receives.
    ''' </summary>
    Private Function Datei(ByVal inhalt As String) As String
        Dim pfad As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".csv")
        IO.File.WriteAllText(pfad, inhalt)
        Return pfad
    End Function

    ''' <summary>
    ''' The files separate numbers by comma, semicolon and line break; spaces are dropped and tokens
    ''' not of the form ddd.dddddd, such as a heading, are left out, so each file yields the same
    ''' two numbers.
    ''' </summary>
    <Theory>
    <InlineData("130.003616, 010.066870,13000361,x")>
    <InlineData("130.003616;010.066870;abc.defghij")>
    <InlineData("130.003616" & vbCrLf & "010.066870" & vbCrLf & "PQ-Nummer" & vbCrLf)>
    Public Sub LoadedFileFillsTheFileListWithItsValidNumbers(ByVal inhalt As String)
        Run(Sub()
                Form1.Button_DateLaden.PerformClick()
                Assert.Equal({"130.003616", "010.066870"}, Form1.ListDatei.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                Assert.True(Form1.Button_MehfrfachAbf.Enabled)
            End Sub, Datei(inhalt))
    End Sub

    ''' <summary>
    ''' The first file loads two numbers silently; the second holds one number and no separator, so
    ''' it is refused with the only message and the list keeps its two entries.
    ''' </summary>
    <Fact>
    Public Sub FileWithoutSeparatorIsRefusedAndTheListStays()
        Run(Sub()
                Form1.Button_DateLaden.PerformClick()
                Form1.Button_DateLaden.PerformClick()
                Assert.Equal({"Keine Daten in der Datei oder ungültige Datei"}, Messages)
                Assert.Equal(2, Form1.ListDatei.Items.Count)
            End Sub, Datei("130.003616,010.066870"), Datei("130.003616"))
    End Sub

    <Fact>
    Public Sub SaveWritesHeadingOneLineARowAndNotice()
        Dim pfad As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".txt")
        Run(Sub()
                AddRows()
                Form1.SpeichernToolStripMenuItem.PerformClick()
            End Sub, pfad)
        ' The expected first row shows the trailing LF removed but the status's leading space
        ' kept, hence two spaces after the semicolon.
        Assert.Equal({"Protokoll Online Abfrage", "130.003616;  true; 14.12.2026 10:00:00", "999.999999; keine PQ gefunden; 14.12.2026 10:00:01",
                      "Rechtlicher Hinweis: Die Gültigkeit der Präqualifikation ergibt sich ausschließlich aus der Internetliste!"}, IO.File.ReadAllLines(pfad))
    End Sub

    <Fact>
    Public Sub PrintSendsHeadingRowsAndNoticeToThePrinter()
        ' Only a PDF in the home folder's PDF directory written at most a second before the test
        ' began counts as this print's output.
        Dim pdfs As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim vorher As Date = Date.Now
        Run(Sub()
                AddRows()
                For i As Integer = 1 To 100   ' more than fit on a page
                    Form1.List_PQUnternehmen.Items.Add(New ListViewItem({"100." & i.ToString("000000"), "keine PQ gefunden", "14.12.2026 10:00:02"}))
                Next
                ' Mono draws a unit of 1/100 inch as 1 pt, so an A4 page ends at 841: keep the rows above it.
                Form1.PrintDocument1.DefaultPageSettings.Margins.Bottom = 1169 - 741
                Form1.Button_print.PerformClick()
            End Sub)
        Dim pdf As String = Nothing
        ' Waits up to 60 seconds for the PDF, then one more second so the file is complete before
        ' pdftotext converts it.
        SpinWait.SpinUntil(Function()
                               pdf = If(IO.Directory.Exists(pdfs), IO.Directory.GetFiles(pdfs, "*.pdf").FirstOrDefault(Function(p) IO.File.GetLastWriteTime(p) >= vorher.AddSeconds(-1)), Nothing)
                               Return pdf IsNot Nothing
                           End Function, 60000)
        Thread.Sleep(1000)
        Dim text As String = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd
        Assert.Contains("Online Abfrageliste - Druckdatum: " & Date.Now.ToShortDateString, text)
        Assert.Matches("130\.003616 +true +14\.12\.2026 10:00:00", text)
        Assert.Matches("999\.999999 +keine PQ gefunden +14\.12\.2026 10:00:01", text)
        ' 101 is the one not-found row from AddRows plus the 100 added; the notice appears once
        ' and after the last row, 100.000100, so it ends the printout rather than each page.
        Assert.Equal(101, Regex.Matches(text, "keine PQ gefunden").Count)
        Assert.Equal(1, Regex.Matches(text, "Rechtlicher Hinweis").Count)
        Assert.True(text.IndexOf("Rechtlicher Hinweis") > text.IndexOf("100.000100"))
    End Sub

    <Fact>
    Public Sub ClearAndNewEmptyTheResultList()
        Run(Sub()
                AddRows()
                Form1.Button_ListeLeeren.PerformClick()
                Assert.Equal(0, Form1.List_PQUnternehmen.Items.Count)
                ' Rows are added again before New so that its check does not pass on a list the
                ' clear button already emptied.
                AddRows()
                Form1.NeuToolStripMenuItem.PerformClick()
                Assert.Equal(0, Form1.List_PQUnternehmen.Items.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub ExitSavesTheSettings()
        Run(Sub()
                ' The unique value cannot match one saved earlier, so finding it after Reload
                ' rereads the stored settings shows that Beenden saved them.
                Settings.Ort = "Beenden " & Guid.NewGuid.ToString
                Dim ort As String = Settings.Ort
                Form1.BeendenToolStripMenuItem.PerformClick()
                Settings.Reload()
                Assert.Equal(ort, Settings.Ort)
            End Sub)
    End Sub
End Class
