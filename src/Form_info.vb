''' <summary>
''' About window, opened by Einstellungen > "über PQ-VOB OnlineAbfrage": name and version.
''' </summary>
Public Class Form_info

    Private Sub Form_info_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "über " & My.Application.Info.ProductName
        LabelInfo.Text = My.Application.Info.ProductName & ControlChars.NewLine & "Version " & My.Application.Info.Version.ToString
    End Sub
End Class
