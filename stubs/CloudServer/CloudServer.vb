' Stand-in for the cloud photo service and the update server, for runs and tests on this machine:
' answers what ServerService, CloudAccountForm and UpdateCheckForm send, on 127.0.0.1 only.
' Usage: mono CloudServer.exe PORT STOREDIR   (point the settings CloudServerUrl and UpdateServerUrl
' at http://127.0.0.1:PORT/). In STOREDIR:
'   accounts.txt  the known accounts, one "AccessKey,AccessToken" a line; createAccount.php adds to it
'   version.txt   the newest version known; madoupd.php fails (HTTP 500) while it is missing or no version
'   files/        the uploaded images, served at http://127.0.0.1:PORT/files/NAME
' Replies are comma-separated, field 1 "1" on success; madoupd.php answers "5" or the download address.
Module CloudServer
    Sub Main(args As String())
        Dim store As String = args(1)
        Dim accounts As String = Path.Combine(store, "accounts.txt")
        Directory.CreateDirectory(Path.Combine(store, "files"))
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("CloudServer listening on http://127.0.0.1:" & args(0) & "/")
        Do
            Dim ctx As HttpListenerContext = listener.GetContext()
            Dim url As Uri = ctx.Request.Url
            Dim form = Web.HttpUtility.ParseQueryString(New StreamReader(ctx.Request.InputStream).ReadToEnd())
            Dim name As String = Path.GetFileName(Uri.UnescapeDataString(url.AbsolutePath))
            Dim known As Boolean = File.Exists(accounts) AndAlso File.ReadAllLines(accounts).Contains(form("AccessKey") & "," & form("AccessToken"))
            Dim reply As String = name & ",0"
            Dim body As Byte() = Nothing
            Select Case name
                Case "imageUpload.php"
                    If known Then
                        Dim fileName As String = Path.GetFileName(form("Name"))
                        File.WriteAllBytes(Path.Combine(store, "files", fileName), Convert.FromBase64String(form("File")))
                        reply = name & ",1,," & fileName & ",http://" & url.Authority & "/files/" & Uri.EscapeDataString(fileName)
                    End If
                Case "tweetImage.php"
                    If known Then reply = name & ",1"
                Case "createAccount.php"
                    Dim key As String = Guid.NewGuid().ToString("N"), token As String = Guid.NewGuid().ToString("N")
                    File.AppendAllText(accounts, key & "," & token & vbLf)
                    reply = name & ",1," & key & "," & token
                Case "madoupd.php"
                    Dim newest As Version = Nothing
                    Dim versionFile As String = Path.Combine(store, "version.txt")
                    If Not File.Exists(versionFile) OrElse Not Version.TryParse(File.ReadAllText(versionFile).Trim(), newest) Then
                        ctx.Response.StatusCode = 500
                    ElseIf New Version(form("client")) >= newest Then
                        reply = "5"
                    Else
                        reply = "http://" & url.Authority & "/download/" & newest.ToString()
                    End If
                Case Else
                    Dim stored As String = Path.Combine(store, "files", name)
                    If url.AbsolutePath.StartsWith("/files/") AndAlso File.Exists(stored) Then body = File.ReadAllBytes(stored) Else ctx.Response.StatusCode = 404
            End Select
            Console.WriteLine(ctx.Request.HttpMethod & " " & url.AbsolutePath & " -> " & ctx.Response.StatusCode & " " & If(body Is Nothing, reply, "(image)"))
            If body Is Nothing Then body = Text.Encoding.UTF8.GetBytes(reply)
            ctx.Response.OutputStream.Write(body, 0, body.Length)
            ctx.Response.Close()
        Loop
    End Sub
End Module
