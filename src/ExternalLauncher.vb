''' <summary>
''' Opens a web address or a document with the desktop's handler.
''' </summary>
Public NotInheritable Class ExternalLauncher
    Public Shared Sub Open(ByVal target As String)
        ' Windows opens it by itself; elsewhere the desktop's handler is xdg-open.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", """" & target & """")
        Else
            Process.Start(target)
        End If
    End Sub
End Class
