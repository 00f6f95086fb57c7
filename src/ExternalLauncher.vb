''' <summary>
''' Opens a web address or a document with the desktop's handler.
''' </summary>
Public NotInheritable Class ExternalLauncher
    Public Shared Sub Open(ByVal target As String)
        ' Windows opens it by itself; elsewhere the desktop's handler is xdg-open.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            ' A document path written for Windows is found from the program's own folder, as Windows
            ' does when the program starts there; a web address passes unchanged.
            If Not target.Contains("://") Then target = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(ExternalLauncher).Assembly.Location), target.Replace("\"c, IO.Path.DirectorySeparatorChar))
            Process.Start("xdg-open", """" & target & """")
        Else
            Process.Start(target)
        End If
    End Sub
End Class
