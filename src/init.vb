Imports System.Security.Cryptography

''' <summary>
''' The program's own licence check. A licence number belongs to one e-mail address.
''' </summary>
Module init
    ''' <summary>True once a valid licence number was checked, at the start or by Freischalten.</summary>
    Public Registered As Boolean

    ''' <summary>
    ''' The number expected for an address is derived from the trimmed, lower-cased address by a
    ''' hash, in the form XXXX-XXXX-XXXX-XXXX-XXXX; the designer's "DEMO" and an empty number never
    ''' have that form.
    ''' </summary>
    Public Function PruefeSerNr(ByVal SerNr As String, ByVal eMail As String) As Boolean
        Dim hash() As Byte
        Using sha As SHA256 = SHA256.Create()
            hash = sha.ComputeHash(Text.Encoding.UTF8.GetBytes(eMail.Trim.ToLowerInvariant))
        End Using
        Dim hex As String = BitConverter.ToString(hash, 0, 10).Replace("-", "")
        Dim erwartet As String = String.Join("-", Enumerable.Range(0, 5).Select(Function(i) hex.Substring(i * 4, 4)))
        Return String.Equals(SerNr.Trim, erwartet, StringComparison.OrdinalIgnoreCase)
    End Function
End Module
