' Stand-in for the Simple MAPI mail program behind Win32Mapi.Mapi (a Windows DLL that is not to be
' had here). Send hands the message to no mail client: it writes it as a .eml file into an outbox
' folder, the one that the environment variable MAPI_OUTBOX names, else "outbox" in the temp folder.

Namespace Win32Mapi
    Public Class Mapi
        Private ReadOnly recipients As New List(Of String)
        Private ReadOnly copies As New List(Of String)
        Private lastError As String = ""

        ' Without an address the recipient itself is the address, as Form_Einstellungen calls it.
        Public Function AddRecip(ByVal recipient As String, ByVal address As String, ByVal cc As Boolean) As Boolean
            If cc Then copies.Add(If(address, recipient)) Else recipients.Add(If(address, recipient))
            Return True
        End Function

        Public Function Send(ByVal subject As String, ByVal text As String) As Boolean
            If recipients.Count = 0 Then
                lastError = "Kein Empfänger angegeben"
                Return False
            End If
            Try
                Dim outbox As String = Environment.GetEnvironmentVariable("MAPI_OUTBOX")
                If String.IsNullOrEmpty(outbox) Then outbox = IO.Path.Combine(IO.Path.GetTempPath(), "outbox")
                IO.Directory.CreateDirectory(outbox)
                Dim message As String = "To: " & String.Join(", ", recipients) & vbCrLf
                If copies.Count > 0 Then message &= "Cc: " & String.Join(", ", copies) & vbCrLf
                message &= "Subject: " & subject & vbCrLf & "Content-Type: text/plain; charset=utf-8" & vbCrLf & vbCrLf & text & vbCrLf
                IO.File.WriteAllText(IO.Path.Combine(outbox, DateTime.Now.ToString("yyyyMMdd-HHmmss-") & Guid.NewGuid().ToString("N") & ".eml"), message)
                Return True
            Catch ex As Exception
                lastError = ex.Message
                Return False
            End Try
        End Function

        Public Function [Error]() As String
            Return lastError
        End Function

        Public Sub Reset()
            recipients.Clear()
            copies.Clear()
            lastError = ""
        End Sub
    End Class
End Namespace
