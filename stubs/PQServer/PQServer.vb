' Stand-in for the register's status server (HTTPS with Basic authentication, not to be reached
' here): a small HTTP server on 127.0.0.1. Arguments: port, user name, password, and the most
' requests that it answers within a minute. Its register is register.txt beside it, a line
' "number;status" each, the status a JSON literal (true, false).
' GET /status/<number> answers 401 without the right Basic credentials, 429 past the limit, 404 for
' an unknown number, and else 200 with {"<number>":{"nummer":"<number>","gueltig":<status>}}: one
' property, whose object holds the number first and the status last, as Form1 reads it. Each
' answer is logged on standard output as "<status code> <number>".
Imports System.Net
Imports System.Text

Module PQServer
    Sub Main(ByVal args() As String)
        Dim register As New Dictionary(Of String, String)
        For Each zeile In IO.File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "register.txt"))
            Dim teile() As String = zeile.Split(";"c)
            If teile.Length = 2 Then register(teile(0).Trim) = teile(1).Trim
        Next
        Dim zugang As String = "Basic " & Convert.ToBase64String(Encoding.ASCII.GetBytes(args(1) & ":" & args(2)))
        Dim grenze As Integer = CInt(args(3))
        Dim anfragen As New Queue(Of DateTime)
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & args(0) & "/status/")
        listener.Start()
        Console.WriteLine("PQServer: http://127.0.0.1:" & args(0) & "/status/")
        Do
            Dim ctx As HttpListenerContext = listener.GetContext()
            Dim nummer As String = Uri.UnescapeDataString(ctx.Request.Url.AbsolutePath.Substring("/status/".Length))
            Dim antwort As String = ""
            While anfragen.Count > 0 AndAlso anfragen.Peek() < DateTime.Now.AddMinutes(-1)
                anfragen.Dequeue()
            End While
            If ctx.Request.Headers("Authorization") <> zugang Then
                ctx.Response.StatusCode = 401
            ElseIf anfragen.Count >= grenze Then
                ctx.Response.StatusCode = 429
            Else
                anfragen.Enqueue(DateTime.Now)
                If register.ContainsKey(nummer) Then
                    antwort = "{""" & nummer & """:{""nummer"":""" & nummer & """,""gueltig"":" & register(nummer) & "}}"
                    ctx.Response.ContentType = "application/json"
                Else
                    ctx.Response.StatusCode = 404
                End If
            End If
            Console.WriteLine(ctx.Response.StatusCode & " " & nummer)
            Dim daten() As Byte = Encoding.UTF8.GetBytes(antwort)
            ctx.Response.OutputStream.Write(daten, 0, daten.Length)
            ctx.Response.Close()
        Loop
    End Sub
End Module
