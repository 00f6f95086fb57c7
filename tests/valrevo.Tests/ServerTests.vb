''' <summary>Starts the stand-in stubs/CloudServer on a free port with account k1,t1 and points the program at it.</summary>
Public Class CloudServerFixture
    Implements IDisposable
    ''' <summary>
    ''' Each fixture gets its own store folder, where the server keeps accounts.txt, version.txt and
    ''' the files/ folder of uploads.
    ''' </summary>
    Public ReadOnly Store As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
    Public ReadOnly Url As String
    Private ReadOnly _server As Process

    Public Sub New()
        ' Binding to port 0 makes the system choose a free loopback port. The port is read and the
        ' listener stopped, so the server can bind it.
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim port As Integer = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Url = $"http://127.0.0.1:{port}/"
        ' The cloud and update addresses both point at the same local server.
        Apply("CloudServerUrl", Url, "UpdateServerUrl", Url)
        ' Seeds k1,t1 as the only known account before the server starts.
        File.WriteAllText(Path.Combine(Store, "accounts.txt"), "k1,t1" & vbLf)
        Dim exe As String = Path.Combine(Path.GetDirectoryName(GetType(CloudServerFixture).Assembly.Location), "CloudServer.exe") ' copied here by the ProjectReference
        _server = Process.Start(New ProcessStartInfo("mono", $"""{exe}"" {port} ""{Store}""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' The server's first output line is its listening notice, so reading it waits until
        ' requests can be accepted.
        _server.StandardOutput.ReadLine()
        ' The per-request log lines that follow are drained in the background, so they never fill
        ' the redirected output.
        _server.StandardOutput.ReadToEndAsync()
    End Sub

    ''' <summary>Writes key, value pairs on the program's thread (Mono's registry is not safe across threads).</summary>
    Public Shared Sub Apply(ParamArray kv As Object())
        Ui.Run(Sub()
                   ' kv is read as key, value pairs at indexes (0,1), (2,3) and so on.
                   For i = 0 To kv.Length - 1 Step 2
                       SettingsManager.Instance.SetValue(kv(i), kv(i + 1))
                   Next
               End Sub)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The server loops on requests until its process is killed.
        _server.Kill()
    End Sub
End Class

Public Class ServerTests
    Implements IClassFixture(Of CloudServerFixture)
    Private ReadOnly fx As CloudServerFixture

    Public Sub New(ByVal fixture As CloudServerFixture)
        fx = fixture
    End Sub

    ''' <summary>Runs f on the program's thread, closing every message box it shows, and returns its result.</summary>
    Private Shared Function CloseBoxes(Of T)(ByVal f As Func(Of T)) As T
        Dim result As T, done As Boolean
        ' f is posted so this thread stays free to close message boxes while f waits on them.
        Ui.Post(Sub()
                    result = f()
                    done = True
                End Sub)
        Assert.True(Ui.WaitFor(Function()
                                   ' Boxes are recognised by the type name MessageBoxForm and
                                   ' closed on every check until f has set done.
                                   For Each box In Application.OpenForms.OfType(Of Form)().Where(Function(b) b.GetType().Name = "MessageBoxForm").ToList()
                                       box.Close()
                                   Next
                                   Return done
                               End Function, 20000))
        Return result
    End Function

    <Theory>
    <InlineData(False, "t1", True)>
    <InlineData(False, "", False)>
    <InlineData(True, "t1", True)>
    <InlineData(True, "bad", False)>
    Public Sub UploadAndTweetNeedAKnownAccount(ByVal tweet As Boolean, ByVal token As String, ByVal ok As Boolean)
        ' Key k1 with token t1 matches the seeded account. An empty or wrong token must be refused
        ' by both upload and tweet.
        CloudServerFixture.Apply("AccessKey", "k1", "AccessToken", token, "AutoServerUrlCopy", 0)
        Dim name As String = Guid.NewGuid().ToString("N")
        Assert.Equal(ok, CloseBoxes(Function() If(tweet, New ServerService().imageTweet(New Bitmap(4, 4), "test"), New ServerService().imageUpload(New Bitmap(4, 4), name, "0"))))
        ' Only an accepted upload stores name.png under files/; a tweet stores nothing.
        Assert.Equal(ok AndAlso Not tweet, File.Exists(Path.Combine(fx.Store, "files", name & ".png")))
    End Sub

    <Theory>
    <InlineData("2.0.0.0", "アップデートは見つかりませんでした。", "")>
    <InlineData("9.0.0.0", "アップデートが見つかりました。", "download/9.0.0.0")>
    <InlineData("", "失敗しました。", "")>
    Public Sub UpdateCheckShowsTheOutcome(ByVal newest As String, ByVal title As String, ByVal link As String)
        File.WriteAllText(Path.Combine(fx.Store, "version.txt"), newest)
        Dim f As UpdateCheckForm = Ui.Run(Function() New UpdateCheckForm())
        Ui.Run(Sub() f.Show())
        Assert.True(Ui.WaitFor(Function() f.Label1.Text = title, 10000))
        ' The server address is stripped, so only download/VERSION is compared.
        Assert.Equal(link, Ui.Run(Function() If(f.LinkLabel1.Visible, f.LinkLabel1.Text.Replace(fx.Url, ""), "")))
        Ui.Run(Sub() f.Close())
    End Sub

    <Fact>
    Public Sub CreatedAccountIsStoredAndKnown()
        Dim f As CloudAccountForm = Ui.Run(Function() New CloudAccountForm())
        Ui.Run(Sub() f.Show())
        Dim account As String = CloseBoxes(Function()
                                               f.Button1.PerformClick()
                                               ' Read inside f, so the values are taken right after
                                               ' the click on the program's thread.
                                               Return SettingsManager.Instance.GetValue("AccessKey") & "," & SettingsManager.Instance.GetValue("AccessToken")
                                           End Function)
        ' The stored key and token must match a line the server appended to accounts.txt.
        Assert.Contains(account, File.ReadAllLines(Path.Combine(fx.Store, "accounts.txt")))
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub AreaCaptureWithAutoserverUploadsAndCopiesTheLink()
        ' These settings make an area capture save to disk, upload, and put the returned address
        ' on the clipboard.
        CloudServerFixture.Apply("AccessKey", "k1", "AccessToken", "t1", "autoserver", 1, "autosave", 1, "AutoServerUrlCopy", 1, "clpcopy", 0, "TweetWindow", "0",
                               "defaultfolder", Directory.CreateDirectory(Path.Combine(fx.Store, "shots")).FullName & "/")
        Ui.Run(Sub()
                   ' The clipboard first holds text that cannot match, so the wait below sees only
                   ' the uploaded link.
                   Clipboard.SetText("none")
                   Ui.Main.範囲内をキャプチャRToolStripMenuItem.PerformClick()
               End Sub)
        Dim link As String = ""
        Assert.True(Ui.WaitFor(Function()
                                   link = Clipboard.GetText()
                                   Return link.StartsWith(fx.Url & "files/")
                               End Function, 20000))
        ' The link is fetched back from the server and must start with the PNG signature.
        Assert.StartsWith("89-50-4E-47", BitConverter.ToString(New Net.WebClient().DownloadData(link)))
    End Sub
End Class
