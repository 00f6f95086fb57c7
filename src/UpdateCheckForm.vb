''' <summary>
''' Checks for updates when the form loads. A background worker posts the running assembly's file
''' version, URL-encoded in Shift_JIS, to the update server and stores the reply text in kekka, or
''' "error" on any exception. The worker then runs completed on the UI thread. It treats "5" as up
''' to date, an empty reply or "error" as failure, and any other reply as an update, showing that
''' reply as the download link. Timer1 acts as a timeout: if the label still shows the checking text
''' when it ticks, the form cancels the check and shows failure.
''' </summary>
Public Class UpdateCheckForm
    ''' <summary>
    ''' Written on the worker thread and read on the UI thread in completed, it holds the server's
    ''' raw reply.
    ''' </summary>
    Public kekka As String

    Private Sub UpdateCheckForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UITheme.Apply(Me)
        Me.Icon = My.Resources.madoico

        Label1.Text = "アップデートを確認中..."
        Label3.Visible = False
        LinkLabel1.Visible = False
        ProgressBar1.Visible = True
        Label1.ForeColor = Color.Black

        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try
            ' Cancellation is checked only here, before the request, so CancelAsync cannot stop an
            ' UploadData call that has already started.
            If BackgroundWorker1.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            Dim fv As System.Diagnostics.FileVersionInfo =
                System.Diagnostics.FileVersionInfo.GetVersionInfo(
                System.Reflection.Assembly.GetExecutingAssembly.Location)

            ' The UpdateServerUrl setting points at the update server; empty, its own address is used.
            Dim url As String = SettingsManager.Instance.GetValue("UpdateServerUrl")
            If url = "" Then url = "https://updates.example/madoupdate/"
            url &= "madoupd.php"

            Dim enc As System.Text.Encoding =
                System.Text.Encoding.GetEncoding(
                "shift_jis")

            Dim postData As String = "client=" & System.Web.HttpUtility.UrlEncode(fv.FileVersion, enc)

            Dim send As Byte() = enc.GetBytes(postData)

            ' This setting applies to the whole process, so it affects every later connection the
            ' application makes.
            System.Net.ServicePointManager.SecurityProtocol =
                System.Net.SecurityProtocolType.Tls11 Or
                System.Net.SecurityProtocolType.Tls12


            Using wc As New System.Net.WebClient
                wc.Headers.Add(
                    "Content-Type",
                    "application/x-www-form-urlencoded")

                ' This blocking POST is the reason the work runs on the worker thread and not the
                ' UI thread.
                Dim resData As Byte() = wc.UploadData(url, send)

                kekka = enc.GetString(resData)
            End Using

        Catch ex As Exception
            kekka = "error"
        End Try

        Try
            ' The form may already be closed by Button1 before the reply arrives. The empty Catch
            ' absorbs a close that happens between this check and Invoke.
            If Me.IsHandleCreated AndAlso Not Me.IsDisposed Then
                Me.Invoke(New CallDelegate(AddressOf completed))
            End If
        Catch
        End Try
    End Sub


    Private Delegate Sub CallDelegate()
    Private Sub completed()
        If kekka = "5" Then
            Label1.Text = "アップデートは見つかりませんでした。"
            Label3.Visible = True
            Label3.Text = "現在お使いの「窓フォト」は、現時点で最新版です。このままご利用ください。"
            ProgressBar1.Visible = False
        ElseIf kekka = "" OrElse kekka = "error" Then
            Label1.Text = "失敗しました。"
            Label3.Visible = True
            Label3.Text = "アップデートの確認に失敗しました。インターネット接続を確認してください。"
            ProgressBar1.Visible = False
        Else
            Label3.Visible = True
            LinkLabel1.Visible = True
            Label1.Text = "アップデートが見つかりました。"
            Label3.Text = "「窓フォト」の最新版がリリースされています。新機能や不具合修正の対応のために、更新されることをおすすめします。以下の URL をクリックすると、ダウンロードページへアクセスします。"
            ' The reply text is shown unchanged and is later passed to ExternalLauncher.Open when
            ' clicked.
            LinkLabel1.Text = kekka
            ProgressBar1.Visible = False
            Label1.ForeColor = Color.Red
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.BackgroundWorker1.CancelAsync()
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ExternalLauncher.Open(LinkLabel1.Text)
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' completed changes this label text, so a tick after a result does nothing. A reply that
        ' arrives after the timeout still replaces the failure text.
        If Label1.Text = "アップデートを確認中..." Then
            Me.BackgroundWorker1.CancelAsync()

            Label1.Text = "失敗しました。"
            Label3.Visible = True
            Label3.Text = "アップデートの確認に失敗しました。インターネット接続を確認してください。"
            ProgressBar1.Visible = False
        End If

    End Sub

End Class
