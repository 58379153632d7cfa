Imports System.Diagnostics
Imports System.Threading

''' <summary>The register's stand-in server, started twice: with a high limit and with a limit of 2.</summary>
Public Class PQServers
    Implements IDisposable
    ''' <summary>
    ''' Lines each server writes to standard output, gathered from both processes under a lock
    ''' because output events arrive on other threads.
    ''' </summary>
    Public ReadOnly Log As New List(Of String)
    Private ReadOnly servers As New List(Of Process)

    Public Sub New()
        ' Arguments are port, user, password and requests allowed per minute; the second server
        ' answers 429 from its third authorised request within a minute.
        For Each args In {"18765 pqtest geheim 1000", "18766 pqtest geheim 2"}
            Dim p As New Process With {.StartInfo = New ProcessStartInfo("mono", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PQServer.exe") & " " & args) With {.UseShellExecute = False, .RedirectStandardOutput = True}}
            AddHandler p.OutputDataReceived, Sub(s, e)
                                                 SyncLock Log
                                                     If e.Data IsNot Nothing Then Log.Add(e.Data)
                                                 End SyncLock
                                             End Sub
            p.Start()
            p.BeginOutputReadLine()
            servers.Add(p)
        Next
        ' Each server prints one line once it listens, so two log lines mean both are ready; the
        ' wait gives up after 20 seconds.
        SpinWait.SpinUntil(Function() Log.Count = 2, 20000)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        servers.ForEach(Sub(p) p.Kill())
    End Sub
End Class

Public Class QueryTests
    Implements IClassFixture(Of PQServers)
    ''' <summary>
    ''' One fixture instance, and so the same two server processes and their request counts, is
    ''' shared by every test of the class.
    ''' </summary>
    Private ReadOnly server As PQServers

    Public Sub New(ByVal server As PQServers)
        Me.server = server
        ' Start saves these settings and shows a new main window; clearing the log afterwards
        ' leaves each test only its own requests.
        Run(Sub()
                Settings.Benutzername = "pqtest"
                Settings.Passwort = "geheim"
                Settings("ServerAdresse") = "http://127.0.0.1:18765/status/"
                Start()
                server.Log.Clear()
            End Sub)
    End Sub

    Private Function Rows() As String()
        ' The status is trimmed because the program may leave a line feed at its end.
        Return Form1.List_PQUnternehmen.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(0).Text & "|" & i.SubItems(1).Text.Trim).ToArray
    End Function

    Private Sub Query(ByVal nummer As String)
        Form1.PQNummer.Text = nummer
        Form1.Button_Abfrage.PerformClick()
    End Sub

    <Fact>
    Public Sub RegisteredNumberAddsRowAfterTheFixedRequest()
        Run(Sub()
                Query("130.003616")
                Assert.Equal({"200 010.066870", "200 130.003616"}, server.Log)
                Assert.Equal({"130.003616|true"}, Rows)
                Dim zeit As Date = Date.Parse(Form1.List_PQUnternehmen.Items(0).SubItems(2).Text)
                Assert.InRange(Date.Now - zeit, TimeSpan.Zero, TimeSpan.FromMinutes(1))
                Assert.StartsWith("Abfrageliste - Datum: " & Date.Now.ToShortDateString, Form1.LabelAbfrage.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub UnknownNumberAddsNotFoundRow()
        Run(Sub()
                Query("999.999999")
                Assert.Equal({"999.999999|keine PQ gefunden"}, Rows)
            End Sub)
    End Sub

    <Fact>
    Public Sub WrongCredentialsClearTheListAndTheNextQueryRepeatsTheFixedRequest()
        Run(Sub()
                Query("130.003616")
                Settings.Passwort = "falsch"
                ' The wrong password makes the server answer 401: the list is emptied, including
                ' the row the first query added, and one message is shown; clearing the log before
                ' the last query shows that the fixed request is sent again.
                Query("130.003616")
                Assert.Empty(Rows)
                Assert.StartsWith("Ungültige Zugangsdaten", Messages.Single)
                Settings.Passwort = "geheim"
                server.Log.Clear()
                Query("130.003616")
                Assert.Equal({"200 010.066870", "200 130.003616"}, server.Log)
            End Sub)
    End Sub

    <Fact>
    Public Sub TooManyRequestsLeaveTheList()
        Run(Sub()
                ' This server allows two requests a minute, which the first query spends on the
                ' fixed request and 130.003616; the second query is turned away with 429, so its
                ' row is missing and one message is shown.
                Settings("ServerAdresse") = "http://127.0.0.1:18766/status/"
                Query("130.003616")
                Query("010.066870")
                Settings("ServerAdresse") = "http://127.0.0.1:18765/status/"
                Assert.Equal({"130.003616|true"}, Rows)
                Assert.StartsWith("Zu viele Daten", Messages.Single)
            End Sub)
    End Sub

    <Fact>
    Public Sub NumberOfWrongFormIsRefusedBeforeAnyRequest()
        Run(Sub()
                ' Without the dot the number fails the form check, and the empty log shows that
                ' not even the fixed request was sent.
                Query("130003616")
                Assert.StartsWith("Fehlerhafte Eingabe der PQ Nummer", Messages.Single)
                Assert.Empty(server.Log)
            End Sub)
    End Sub

    <Fact>
    Public Sub MultipleQueryAddsARowForEachValidNumber()
        Run(Sub()
                ' The single query adds the first row; the button is enabled by hand, as loading a
                ' file would do, and the invalid entry gets no row.
                Query("010.066870")
                Form1.ListDatei.Items.AddRange({New ListViewItem("130.003616"), New ListViewItem("ungültig"), New ListViewItem("999.999999")})
                Form1.Button_MehfrfachAbf.Enabled = True
                Form1.Button_MehfrfachAbf.PerformClick()
                Assert.Equal({"010.066870|true", "130.003616|true", "999.999999|keine PQ gefunden"}, Rows)
            End Sub)
    End Sub
End Class
