' Renders a web page to an image and shows the result. Button4 checks the URL box and calls
' GetBitmapFromWeb, which loads the page in a hidden WebBrowser, waits for it to finish loading,
' and sizes the control to the page. It then paints the control into a bitmap through OleDraw and
' copies that into a second bitmap at the requested size. Any failure returns Nothing, which
' Button4 reports as a warning. On success the image is saved as a BMP under the application data
' folder, its path goes to AppStateStore, and it is shown through picsave.
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Public Class webcap
    ''' <summary>
    ''' OleDraw paints the ActiveX object behind the IUnknown pointer onto the device context within
    ''' the given bounds, and returns an HRESULT.
    ''' </summary>
    Declare Function OleDraw Lib "ole32.dll" (ByVal pUnk As IntPtr, _
                                          ByVal dwAspect As DVASPECT, _
                                          ByVal hdcDraw As IntPtr, _
                                          ByRef lprcBounds As Rectangle) _
                                          As Integer
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If Me.TextBox1.Text = "" Then
            MessageBox.Show("URL が入力されていません。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Me.Label2.Text = "しばらくお待ちください"
        ' Both sizes are empty (0x0), so the page size is measured and the output keeps that size.
        Dim pageImage As Image = Me.GetBitmapFromWeb(Me.TextBox1.Text, New Size, New Size)
        If pageImage Is Nothing Then
            Me.Label2.Text = ""
            MessageBox.Show("ページを取得できませんでした。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim folddirectory As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        ' The parts are joined without padding, so 5 s, 14 h, 3 min gives "screen5143.bmp".
        Dim fileFullName As String = folddirectory & "\" & "screen" & TimeOfDay.Second.ToString & TimeOfDay.Hour.ToString & TimeOfDay.Minute.ToString & ".bmp"
        AppStateStore.TempFilePath = fileFullName
        pageImage.Save(fileFullName, System.Drawing.Imaging.ImageFormat.Bmp)
        pageImage.Dispose()
        picsave.PictureBox1.Image = Image.FromFile(fileFullName)
        Me.Label2.Text = ""
        picsave.ShowDialog()
        ' Disposing the image lets go of the file; the next use of picsave gets a fresh form.
        picsave.PictureBox1.Image.Dispose()
        picsave.Dispose()
    End Sub
    Public Function GetBitmapFromWeb(ByVal Url As String, ByVal HtmlSize As Size, _
                                   ByVal BitmapSize As Size) As Image

        Dim wb As WebBrowser = Nothing
        Dim g2 As Graphics = Nothing
        Dim sw As Stopwatch = Nothing
        Dim hdc As IntPtr, ptr As IntPtr


        Try
            'WebBrowserコントロール作成
            wb = New WebBrowser()
            wb.Visible = False
            'スクリプトエラーを表示しない
            wb.ScriptErrorsSuppressed = True
            'スクロールバーを表示しない
            wb.ScrollBarsEnabled = False
            'ページの読み込みを開始
            wb.Navigate(Url)

            'ページ読み込み完了まで待機
            sw = New Stopwatch()
            sw.Start()
            ' Navigation runs on this UI thread, so DoEvents must pump messages or ReadyState
            ' would never reach Complete. After 60000 ms the exception reaches the outer Catch and
            ' the result is Nothing.
            While wb.ReadyState <> WebBrowserReadyState.Complete
                Application.DoEvents()
                If sw.ElapsedMilliseconds > 60000 Then
                    'ページの読み込みタイムアウトエラー
                    Throw New Exception()
                End If
            End While
            sw.Stop()
            'HtmlSizeの指定がない時はページの大きさを取得
            'スクロールバーを表示しないようにする
            wb.Document.Body.Style = "overflow-x:hidden;overflow-y:hidden"

            ' ScrollRectangle covers the whole content, not just the visible area. For a 1024x3000
            ' page, the control becomes 1024x3000 so OleDraw paints all of it.
            If HtmlSize = New Size() Then
                Dim rect As Rectangle
                rect = wb.Document.Body.ScrollRectangle
                HtmlSize = New Size(rect.Width, rect.Height)
            End If
            'WebBrowserのサイズを変える
            wb.Size = HtmlSize

            'WebBrowserコントロールの描画イメージを取得
            Dim bmp As Bitmap = Nothing, ax As Object = Nothing
            Dim g As Graphics = Nothing

            Try
                'まず大きいイメージを描画し、縮小イメージにきれいに描画する
                bmp = New Bitmap(HtmlSize.Width, HtmlSize.Height)
                ax = wb.ActiveXInstance
                ptr = Marshal.GetIUnknownForObject(ax)
                g = Graphics.FromImage(bmp)
                hdc = g.GetHdc()

                ' A failure HRESULT is turned into an exception here, so a failed draw never
                ' yields a blank bitmap.
                Marshal.ThrowExceptionForHR(OleDraw(ptr, DVASPECT.DVASPECT_CONTENT, hdc, New Rectangle(0, 0, bmp.Width, bmp.Height)))

            Catch ex As Exception
                ' The outer Catch turns the failure into Nothing once the Finally has run.
                Throw
            Finally
                ' hdc and ptr are declared outside this Try, so zero means never acquired. The HDC
                ' must be released before the Graphics is disposed, and the reference taken by
                ' GetIUnknownForObject must be dropped.
                If Not hdc.Equals(IntPtr.Zero) Then
                    g.ReleaseHdc(hdc)
                End If
                If g IsNot Nothing Then
                    g.Dispose()
                End If
                If Not ptr.Equals(IntPtr.Zero) Then
                    Marshal.Release(ptr)
                End If
            End Try

            ' An empty or non-positive size falls back to the page size. Otherwise, for example,
            ' 200x150 stretches the whole page into 200x150 without keeping its aspect ratio.
            If BitmapSize = New Size OrElse _
                    BitmapSize.Width < 1 OrElse _
                    BitmapSize.Height < 1 Then
                BitmapSize = New Size(HtmlSize.Width, HtmlSize.Height)
            End If
            'サムネイルを作成する
            Dim bmp2 As Bitmap = New Bitmap(BitmapSize.Width, BitmapSize.Height)
            g2 = Graphics.FromImage(bmp2)
            'きれいに縮小する
            g2.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g2.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
            g2.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            g2.DrawImage(bmp, 0, 0, bmp2.Width, bmp2.Height)
            bmp.Dispose()
            ' The caller owns bmp2 and must dispose it, as Button4 does after saving.
            Return bmp2
        Catch ex As Exception
            Return Nothing
        Finally
            If g2 IsNot Nothing Then
                g2.Dispose()
            End If
            ' The WebBrowser is disposed on both the success and failure paths.
            If wb IsNot Nothing Then
                wb.Dispose()
            End If
        End Try
    End Function
    ''' <summary>
    ''' The text is appended rather than replacing the box, so pressing twice repeats the fragment.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        '"http://"を入力
        Me.TextBox1.Text = Me.TextBox1.Text & "http://"
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        '"https://"を入力
        Me.TextBox1.Text = Me.TextBox1.Text & "https://"
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        '"www."を入力
        Me.TextBox1.Text = Me.TextBox1.Text & "www."
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        webcapbrowser.Show()
    End Sub

    Private Sub webcap_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UITheme.Apply(Me)
        Me.Icon = My.Resources.madoico
    End Sub
End Class
