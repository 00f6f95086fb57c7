''' <summary>
''' Opens a web address or a document with the desktop's handler.
''' </summary>
Public NotInheritable Class ExternalLauncher
    Public Shared Sub Open(ByVal target As String)
        Process.Start(New ProcessStartInfo(target) With {.UseShellExecute = True})
    End Sub
End Class
