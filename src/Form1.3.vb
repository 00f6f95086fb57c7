Imports System.IO
Imports System.Web
Imports System.Net.NetworkInformation
Imports Gif.Components

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        If setload("rehandle") = 1 Then

            ' Not binds looser than =, so this means "state differs from c and window is not
            ' minimized". Minimizing leaves c unchanged, so minimize then restore to the same
            ' state never recreates the handle. Only a change such as Normal to Maximized does.
            If Not c = WindowState And Not WindowState = FormWindowState.Minimized Then
                RecreateHandle()
                Dim p As Process
                p = Process.GetCurrentProcess()
                Dim hWnd As IntPtr
                hWnd = p.MainWindowHandle
                ' The handle value shows as field 1 of the debug overlay.
                dummy.Label1.Text = Handle
                c = WindowState
            End If
        End If
        ' This is the panel's client area in screen coordinates, the same rectangle areacap
        ' copies.
        Dim rect As Rectangle = Panel1.RectangleToScreen(Panel1.ClientRectangle)
        Me.Text = "窓フォト - X:" + rect.X.ToString + " Y:" + rect.Y.ToString + "　W:" + rect.Width.ToString + " H:" + rect.Height.ToString
        contr.Label1.Text = "X:" + rect.X.ToString + " Y:" + rect.Y.ToString + "　W:" + rect.Width.ToString + " H:" + rect.Height.ToString

    End Sub
    Private Sub TargetActive()
        If setload("focuscont") = "1" Then
            SetForegroundWindow(targetWindowHandle)
        End If
    End Sub
    Private Sub MeActive()
        If setload("focuscont") = "1" Then
            Activate()
        End If
    End Sub
    Private Function areacap() As Bitmap
        待機時間ToolStripMenuItem.Visible = False

        Dim rect As Rectangle = Panel1.RectangleToScreen(Panel1.ClientRectangle)
        Dim myimg As Bitmap = New Bitmap(rect.Width, rect.Height, Imaging.PixelFormat.Format32bppArgb)
        Using g As Graphics = Graphics.FromImage(myimg)
            g.CopyFromScreen(rect.X, rect.Y, 0, 0, Me.ClientSize, CopyPixelOperation.SourceCopy)
        End Using
        ' The overlay and cursor are drawn onto the copy r, which is what gets returned.
        Dim r As New Bitmap(myimg)
        Dim g2 As Graphics = Graphics.FromImage(r)
        If DebugModeToolStripMenuItem1.Checked Then
            Dim titleFont As New Font("MS UI Gothic", 16, FontStyle.Bold)
            Dim infoFont As New Font("MS UI Gothic", 12, FontStyle.Bold)

            g2.DrawString("Debug Mode", titleFont, Brushes.Red, 0, 0)
            g2.DrawString("1:" & dummy.Label1.Text & "　　2:" & dummy.Label2.Text & "　　3:" & dummy.Label3.Text, infoFont, Brushes.Red, 0, 50)
            g2.DrawString("filename:" & filename.ToString, infoFont, Brushes.Red, 0, 70)
            g2.DrawString("width:" & rect.Width.ToString & "　　height:" & rect.Height.ToString & "　　x:" & rect.X.ToString & "　　y:" & rect.Y.ToString, infoFont, Brushes.Red, 0, 90)
            g2.DrawString("date:" & Date.Now, infoFont, Brushes.Red, 0, 110)
            g2.DrawString(".0", infoFont, Brushes.Red, 0, 150)
            g2.DrawString(".50", infoFont, Brushes.Red, 50, 150)
            g2.DrawString(".100", infoFont, Brushes.Red, 100, 150)
            ' / is floating-point division in VB, so an odd width prints a fraction. Width 801
            ' gives ".400.5" drawn at x 400.5. The ruler on y 150 marks offsets 0, 50, 100, the
            ' middle and near the right edge.
            g2.DrawString("." & (rect.Width / 2).ToString, infoFont, Brushes.Red, rect.Width / 2, 150)
            g2.DrawString("M.", infoFont, Brushes.Red, rect.Width - 20, 150)
            g2.DrawLine(Pens.Red, 0, 150, rect.Width, 150)
            titleFont.Dispose()
        End If
        If マウスカーソルもキャプチャするMToolStripMenuItem.Checked Then
            Dim cp As Point
            cp = Cursor.Position
            cp = Panel1.PointToClient(Cursor.Position)
            Dim x As New Rectangle

            x.X = cp.X
            x.Y = cp.Y
            ' Cursors.Default draws the standard arrow, not the cursor shape currently on screen.
            Cursors.Default.Draw(g2, x)

        End If
        stcheck = True
        Return r
    End Function
    Private Function deskcap() As Bitmap
        待機時間ToolStripMenuItem.Visible = False
        ' The main and helper windows are hidden first so they do not appear in the shot. Nothing
        ' in this function shows them again.
        Me.WindowState = FormWindowState.Minimized
            Me.Opacity = 0
            contr.Hide()
            pin.Hide()
            moveWindow.Hide()
        ShowInTaskbar = False

        ' Only the primary monitor is captured. Other screens are outside this bitmap.
        Dim myimg As Bitmap = New Bitmap(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width, System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height, Imaging.PixelFormat.Format32bppArgb)
        Using g As Graphics = Graphics.FromImage(myimg)
            g.CopyFromScreen(System.Windows.Forms.Screen.PrimaryScreen.Bounds.X, System.Windows.Forms.Screen.PrimaryScreen.Bounds.Y, 0, 0,
                                System.Windows.Forms.Screen.PrimaryScreen.Bounds.Size, CopyPixelOperation.SourceCopy)
        End Using
        Dim r As New Bitmap(myimg)
        Dim g2 As Graphics = Graphics.FromImage(r)


        If DebugModeToolStripMenuItem1.Checked Then
            Dim rect As Rectangle
            rect = System.Windows.Forms.Screen.PrimaryScreen.Bounds
            Dim titleFont As New Font("MS UI Gothic", 16, FontStyle.Bold)
            Dim infoFont As New Font("MS UI Gothic", 12, FontStyle.Bold)

            g2.DrawString("Debug Mode", titleFont, Brushes.Red, 0, 0)
            g2.DrawString("1:" & dummy.Label1.Text & "　　2:" & dummy.Label2.Text & "　　3:" & dummy.Label3.Text, infoFont, Brushes.Red, 0, 50)
            g2.DrawString("filename:" & filename.ToString, infoFont, Brushes.Red, 0, 70)
            g2.DrawString("width:" & rect.Width.ToString & "　　height:" & rect.Height.ToString & "　　x:" & rect.X.ToString & "　　y:" & rect.Y.ToString, infoFont, Brushes.Red, 0, 90)
            g2.DrawString("date:" & Date.Now, infoFont, Brushes.Red, 0, 110)
            g2.DrawString(".0", infoFont, Brushes.Red, 0, 150)
            g2.DrawString(".50", infoFont, Brushes.Red, 50, 150)
            g2.DrawString(".100", infoFont, Brushes.Red, 100, 150)
            g2.DrawString("." & (rect.Width / 2).ToString, infoFont, Brushes.Red, rect.Width / 2, 150)
            g2.DrawString("M.", infoFont, Brushes.Red, rect.Width - 20, 150)
            g2.DrawLine(Pens.Red, 0, 150, rect.Width, 150)
            titleFont.Dispose()

        End If
        If マウスカーソルもキャプチャするMToolStripMenuItem.Checked Then
            Dim cp As Point
            ' Screen coordinates are used unchanged because the primary screen's bounds start at
            ' 0,0, which is also where the bitmap starts.
            cp = Cursor.Position

            Dim x As New Rectangle

            x.X = cp.X
            x.Y = cp.Y
            Cursors.Default.Draw(g2, x)

        End If
        stcheck = True
        Return r
    End Function

    Private Function prtAreaCap() As Bitmap
        待機時間ToolStripMenuItem.Visible = False


        Dim rect As Rectangle = Panel1.RectangleToScreen(Panel1.ClientRectangle)
        capflg = True
        ' capflg stays True until the crop finishes, so Timer3 and Timer4 ticks that arrive during
        ' this capture return early.
        System.Windows.Forms.SendKeys.SendWait("^{PRTSC}")
        Dim cboardImg As Image = Clipboard.GetImage()
        Dim r As New Bitmap(rect.Width, rect.Height)
        Dim g As Graphics = Graphics.FromImage(r)
        ' The clipboard image is cropped with the panel's screen coordinates, which assumes its
        ' top-left pixel is the screen origin.
        Dim sr As New Rectangle(rect.X, rect.Y, rect.Width, rect.Height)
        Dim dr As New Rectangle(0, 0, sr.Width, sr.Height)
        g.DrawImage(cboardImg, dr, sr, GraphicsUnit.Pixel)
        Dim r2 As New Bitmap(r)
        Dim g2 As Graphics = Graphics.FromImage(r2)
        If マウスカーソルもキャプチャするMToolStripMenuItem.Checked Then
            Dim cp As Point
            cp = Cursor.Position
            ' The cursor is made panel-relative because the cropped image starts at the panel's
            ' top-left corner.
            cp = Panel1.PointToClient(Cursor.Position)
            Dim x As New Rectangle

            x.X = cp.X
            x.Y = cp.Y
            Cursors.Default.Draw(g2, x)

        End If
        g.Dispose()
        stcheck = True
        capflg = False
        Return r2
    End Function
    Private Function prtDeskCap()
        待機時間ToolStripMenuItem.Visible = False
        Me.WindowState = FormWindowState.Minimized
            Me.Opacity = 0
            contr.Hide()
            pin.Hide()
            moveWindow.Hide()
        ShowInTaskbar = False
        capflg = True
        System.Windows.Forms.SendKeys.SendWait("^{PRTSC}")
        Dim cboardImg As Image = Clipboard.GetImage()
        Dim r As New Bitmap(cboardImg.Width, cboardImg.Height)
        Dim g As Graphics = Graphics.FromImage(r)
        Dim sr As New Rectangle(0, 0, cboardImg.Width, cboardImg.Height)
        Dim dr As New Rectangle(0, 0, sr.Width, sr.Height)
        g.DrawImage(cboardImg, dr, sr, GraphicsUnit.Pixel)
        Dim r2 As New Bitmap(r)
        Dim g2 As Graphics = Graphics.FromImage(r2)

        If マウスカーソルもキャプチャするMToolStripMenuItem.Checked Then
            Dim cp As Point
            cp = Cursor.Position
            cp = Panel1.PointToClient(Cursor.Position)
            Dim x As New Rectangle

            x.X = cp.X
            x.Y = cp.Y
            Cursors.Default.Draw(g2, x)

        End If
        g.Dispose()

        stcheck = True
        capflg = False
        Return r2
    End Function

    Private Function clipcap() As Bitmap
        待機時間ToolStripMenuItem.Visible = False
        Dim ido As IDataObject = Clipboard.GetDataObject()
        If ido.GetDataPresent(DataFormats.Bitmap) Then
            Dim img As Image = CType(ido.GetData(DataFormats.Bitmap, True), Image)
            Dim grfx = Graphics.FromImage(New Bitmap(img))
            stcheck = True
            capflg = False
            ' Without a bitmap on the clipboard the function falls through and returns Nothing.
            Return img
        End If
    End Function


    Private Function w32areacap() As Bitmap
        Dim rect As Rectangle = Panel1.RectangleToScreen(Panel1.ClientRectangle)
        ' GetDC with IntPtr.Zero returns the whole-screen DC. It must be paired with the ReleaseDC
        ' below.
        Dim appDC As IntPtr = GetDC(IntPtr.Zero)
        Dim bmpcap As New Bitmap(rect.Width, rect.Height)
        Dim g As Graphics = Graphics.FromImage(bmpcap)
        Dim dc As IntPtr = g.GetHdc()
        BitBlt(dc, 0, 0, bmpcap.Width, bmpcap.Height, appDC, rect.X, rect.Y, SRCCOPY)
        ' The Graphics cannot be used while its HDC is out, so ReleaseHdc must come before
        ' Dispose.
        g.ReleaseHdc(dc)
        g.Dispose()
        ReleaseDC(IntPtr.Zero, appDC)
        stcheck = True
        Return bmpcap
    End Function

    Private Function w32deskcap() As Bitmap
        Dim appDC As IntPtr = GetDC(IntPtr.Zero)
        Dim bmpcap As New Bitmap(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width, System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height)
        Dim g As Graphics = Graphics.FromImage(bmpcap)
        Dim dc As IntPtr = g.GetHdc()
        ' Source origin 0,0 is the primary screen's top-left. Only the primary monitor's size is
        ' copied.
        BitBlt(dc, 0, 0, bmpcap.Width, bmpcap.Height, appDC, 0, 0, SRCCOPY)
        g.ReleaseHdc(dc)
        g.Dispose()
        ReleaseDC(IntPtr.Zero, appDC)
        stcheck = True
        Return bmpcap
    End Function

    Private Sub 範囲内をキャプチャRToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 範囲内をキャプチャRToolStripMenuItem.Click
        If setload("autosave") = "2" Then
            setwrite("autosave", 1)

        End If
        TargetActive()
        stcheck = False
        griddraw(0, 1)
        Timer2.Enabled = True
        ' waittime is the delay in milliseconds before Timer2 fires. Timer.Interval rejects values
        ' below 1.
        Timer2.Interval = setload("waittime")
        待機時間ToolStripMenuItem.Visible = True
        待機時間ToolStripMenuItem.Text = "まもなくキャプチャします"
        ' Label3 tags the requested mode, 1 for area and 2 for desktop. It also shows as field 3
        ' of the debug overlay.
        dummy.Label3.Text = 1
        Timer2.Start()


    End Sub
    Private Sub デスクトップ全体をキャプチャDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles デスクトップ全体をキャプチャDToolStripMenuItem.Click
        If setload("autosave") = "2" Then
            setwrite("autosave", 1)

        End If
        TargetActive()
        griddraw(0, 1)
        Timer2.Enabled = True
        Timer2.Interval = setload("waittime")
        待機時間ToolStripMenuItem.Visible = True
        待機時間ToolStripMenuItem.Text = "まもなくキャプチャします"
        dummy.Label3.Text = "2"
        Timer2.Start()


    End Sub
    Private Sub popupinfo()
        NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
        NotifyIcon1.BalloonTipTitle = "窓フォト"
        NotifyIcon1.BalloonTipText = "キャプチャが正常に完了しました。"
        NotifyIcon1.ShowBalloonTip(3000)
    End Sub
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        If capflg Then
            Return
        End If
        Dim imgbmp As Bitmap
        ' With prtemu set to 1 both captures run, and the areacap result is replaced.
        imgbmp = areacap()
        If setload("prtemu") = 1 Then
            imgbmp = prtAreaCap()

        End If
        If setload("sound") = 1 Then
            If setload("rensound") = 1 Then
                ' The per-shot sound plays only when the interval setting is at least rensoundif.
                ' The end-of-run sound further down plays regardless.
                If setload("renzokukankaku") >= setload("rensoundif") Then
                    py.startPlay(soundFileName(CType(setload("soundfile"), String)))

                End If
            End If

        End If
        If setload("popup") = 1 Then
            If setload("renpopup") = 1 Then
                If setload("renzokukankaku") >= setload("renpopupif") Then
                    popupinfo()

                End If
            End If

        End If
        ' CreateDirectory does nothing if the folder already exists.
        System.IO.Directory.CreateDirectory(setload("renzokufolder"))
        If setload("renzokutype") = "BMP形式" Then
            ' The folder, prefix and number are joined directly, so the folder setting needs a
            ' trailing separator. D6 only pads: filename 42 gives "000042", and values past 999999
            ' just grow to seven digits.
            imgbmp.Save(setload("renzokufolder") + setload("settouji") + String.Format("{0:D6}", filename).ToString + ".bmp", Imaging.ImageFormat.Bmp)
        End If
        If setload("renzokutype") = "JPG形式" Then
            ' No extension is passed here, unlike the other formats.
            saveJpg.SaveImage(setload("renzokufolder") + setload("settouji") + String.Format("{0:D6}", filename).ToString, imgbmp, setload("jpgquality"))
        End If
        If setload("renzokutype") = "PNG形式" Then
            imgbmp.Save(setload("renzokufolder") + setload("settouji") + String.Format("{0:D6}", filename).ToString + ".png", Imaging.ImageFormat.Png)
        End If
        If setload("renzokutype") = "GIF形式" Then
            saveGif.saveImgae(setload("renzokufolder") + setload("settouji") + String.Format("{0:D6}", filename).ToString + ".gif", imgbmp)
        End If
        If setload("renzokutype") = "TIFF形式" Then
            imgbmp.Save(setload("renzokufolder") + setload("settouji") + String.Format("{0:D6}", filename).ToString + ".tiff", Imaging.ImageFormat.Tiff)
        End If
        filename += 1
        nokori += 1
        Dim s As Integer
        s = filename - 1
        ' Only nokori drives the shown count and the stop check. filename only numbers the files.
        s = nokori - 1
        撮影枚数ToolStripMenuItem.Text = "撮影枚数：" + s.ToString + "/" + setload("renzokukaisu").ToString
        ' When the count reaches renzokukaisu, the stop menu item is clicked. The sound and popup
        ' then fire once for the whole run.
        If s = setload("renzokukaisu") Then
            Me.連続キャプチャを停止SToolStripMenuItem.PerformClick()
            If setload("sound") = 1 Then
                py.startPlay(soundFileName(CType(setload("soundfile"), String)))
            End If
            If setload("popup") = 1 Then
                popupinfo()
            End If
            setCapflag(True)
        End If
    End Sub

    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        If capflg Then
            Return
        End If
        Dim imgbmp As Bitmap

        ' Each tick minimizes and hides the windows again through deskcap.
        imgbmp = deskcap()
        If setload("prtemu") = 1 Then
            imgbmp = prtDeskCap()
        End If
        If setload("sound") = 1 Then
            If setload("rensound") = 1 Then
                If setload("renzokukankaku") >= setload("rensoundif") Then
                    py.startPlay(soundFileName(CType(setload("soundfile"), String)))

                End If
            End If

        End If
        If setload("popup") = 1 Then
            If setload("renpopup") = 1 Then
                If setload("renzokukankaku") >= setload("renpopupif") Then
                    popupinfo()

                End If
            End If

        End If
        System.IO.Directory.CreateDirectory(setload("renzokufolder"))
        If setload("renzokutype") = "BMP形式" Then
            imgbmp.Save(setload("renzokufolder") + setload("settouji") + String.Format("{0:D6}", filename).ToString + ".bmp", Imaging.ImageFormat.Bmp)
        End If
        If setload("renzokutype") = "JPG形式" Then
            saveJpg.SaveImage(setload("renzokufolder") + setload("settouji") + String.Format("{0:D6}", filename).ToString, imgbmp, setload("jpgquality"))
        End If
        If setload("renzokutype") = "PNG形式" Then
            imgbmp.Save(setload("renzokufolder") + setload("settouji") + String.Format("{0:D6}", filename).ToString + ".png", Imaging.ImageFormat.Png)
        End If
        If setload("renzokutype") = "GIF形式" Then
            saveGif.saveImgae(setload("renzokufolder") + setload("settouji") + String.Format("{0:D6}", filename).ToString + ".gif", imgbmp)
        End If
        If setload("renzokutype") = "TIFF形式" Then
            imgbmp.Save(setload("renzokufolder") + setload("settouji") + String.Format("{0:D6}", filename).ToString + ".tiff", Imaging.ImageFormat.Tiff)
        End If
        filename += 1
        nokori += 1
        Dim s As Integer
        s = filename - 1
        s = nokori - 1
        撮影枚数ToolStripMenuItem.Text = "撮影枚数：" + s.ToString + "/" + setload("renzokukaisu").ToString
        If s = setload("renzokukaisu") Then
            Me.連続キャプチャを停止SToolStripMenuItem.PerformClick()
            If setload("sound") = 1 Then
                py.startPlay(soundFileName(CType(setload("soundfile"), String)))
            End If
            If setload("popup") = 1 Then
                popupinfo()
            End If
            setCapflag(True)
        End If
    End Sub

    Private Function createFileName() As String
        '時刻情報を取得します
        Dim dt As System.DateTime = System.DateTime.Now
        '年月日時分秒を取得します
        Dim year As String = dt.ToString("yyyy")
        ' "MM" is month and "mm" below is minute. "HH" is 24-hour.
        Dim month As String = dt.ToString("MM")
        Dim day As String = dt.ToString("dd")
        Dim hour As String = dt.ToString("HH")
        Dim minute As String = dt.ToString("mm")
        Dim second As String = dt.ToString("ss")
        Dim fname As String = setload("fnametemp")
        fname = fname.Replace("[年]", year)
        fname = fname.Replace("[月]", month)
        fname = fname.Replace("[日]", day)
        fname = fname.Replace("[時]", hour)
        fname = fname.Replace("[分]", minute)
        fname = fname.Replace("[秒]", second)
        If fname.Contains("[カウント]") Then
            ' The counter advances only when the template contains [カウント]. A stored 5 gives
            ' "000005" and stores 6. Anything outside 0 to 999999 is reset, so the name gets
            ' "000000" and 1 is stored.
            If setintload("fnameCount") >= 0 And setintload("fnameCount") <= 999999 Then
                fname = fname.Replace("[カウント]", String.Format("{0:D6}", setintload("fnameCount")))
                Dim conv As Integer
                conv = setintload("fnameCount")
                conv += 1
                setwrite("fnameCount", conv.ToString)
            Else
                ' "000000" is written and then read back as integer 0, so both branches format and
                ' increment the same way.
                setwrite("fnameCount", "000000")
                fname = fname.Replace("[カウント]", String.Format("{0:D6}", setintload("fnameCount")))
                Dim conv As Integer
                conv = setintload("fnameCount")
                conv += 1
                setwrite("fnameCount", conv.ToString)
            End If
        End If


        Return fname

    End Function

End Class
