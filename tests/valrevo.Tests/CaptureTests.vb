''' <summary>
''' Drives MainForm's capture menu items against a fresh temporary folder and checks the files,
''' timers and settings they leave behind. The constructor points every save setting at that folder
''' with PNG output. It turns auto-save on and clipboard copy, dialogs, sounds, pop-ups and uploads
''' off, so a click writes straight to disk. Capture sets the file-name template, clicks an item on
''' the program's thread, and waits for the PNG to exist and for Timer2 to be off before loading it.
''' The continuous-capture tests read their numbered files from the same folder.
''' </summary>
Public Class CaptureTests
    ''' <summary>
    ''' The trailing separator matters: file paths are built by plain concatenation (_dir &amp; name
    ''' &amp; ".png"), and the GIF window's folder text is compared with this exact string.
    ''' </summary>
    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & Path.DirectorySeparatorChar

    Public Sub New()
        Dim m As MainForm = Ui.Main
        Directory.CreateDirectory(_dir)
        ' With renzokukaisu 3, renban 0 and prefix ren, a continuous run yields ren000000 to
        ' ren000002. gifw starts at 0, and the continuous test sets it to 1 before it expects the
        ' GIF window.
        For Each kv In New Dictionary(Of String, Object) From {{"autosave", 1}, {"clpcopy", 0}, {"showsdialog", 0}, {"autoserver", 0}, {"TweetWindow", "0"},
                {"defaultfolder", _dir}, {"defaulttype", "PNG形式"}, {"waittime", 50}, {"prtemu", 0}, {"sound", 0}, {"popup", 0}, {"grid", 0},
                {"renzokufolder", _dir}, {"renzokutype", "PNG形式"}, {"settouji", "ren"}, {"renban", 0}, {"renzokukaisu", 3}, {"renzokukankaku", 100},
                {"renwaittime", 100}, {"rdialog", 0}, {"renkaku", 0}, {"gifw", 0}, {"renkei", 1}}
            SettingsManager.Instance.SetValue(kv.Key, kv.Value)
        Next
    End Sub

    ''' <summary>Clicks item with the file-name template name and returns the image it saved.</summary>
    Private Function Capture(ByVal item As ToolStripMenuItem, ByVal name As String) As Bitmap
        SettingsManager.Instance.SetValue("fnametemp", name)
        Ui.Run(Sub() item.PerformClick())
        Dim file As String = _dir & name & ".png"
        ' The file existing is not enough on its own; the condition also needs Timer2 off, so the
        ' image is read only once that timer has stopped as well.
        Assert.True(Ui.WaitFor(Function() IO.File.Exists(file) AndAlso Not Ui.Main.Timer2.Enabled, 10000), "no " & file)
        ' ReadAllBytes opens and closes the file, so the returned Bitmap holds only an in-memory
        ' stream and not the file itself.
        Return New Bitmap(New MemoryStream(IO.File.ReadAllBytes(file)))
    End Function

    <Fact>
    Public Sub AreaCaptureSavesThePanelsScreenPixelsEveryTime()
        Dim m As MainForm = Ui.Main
        ' Panel1's client area in screen coordinates is the region an area capture is expected to
        ' save.
        Dim r As Rectangle = Ui.Run(Function() m.Panel1.RectangleToScreen(m.Panel1.ClientRectangle))
        For Each name In {"a1", "a2", "a3"}
            ' Three captures under different names check that each click saves the screen as it is
            ' at that moment.
            Using shot As Bitmap = Capture(m.範囲内をキャプチャRToolStripMenuItem, name), screen As New Bitmap(r.Width, r.Height)
                Using g As Graphics = Graphics.FromImage(screen)
                    ' The reference shot is taken after the capture, so the comparison assumes the
                    ' screen under Panel1 did not change in between.
                    g.CopyFromScreen(r.Location, Point.Empty, r.Size)
                End Using
                Assert.Equal(r.Size, shot.Size)
                ' Samples one pixel in from the top left, the centre and one pixel in from the
                ' bottom right. For a 320x240 area these are (1,1), (160,120) and (318,238).
                For Each p In {New Point(1, 1), New Point(r.Width \ 2, r.Height \ 2), New Point(r.Width - 2, r.Height - 2)}
                    Assert.Equal(screen.GetPixel(p.X, p.Y).ToArgb(), shot.GetPixel(p.X, p.Y).ToArgb())
                Next
            End Using
        Next
    End Sub

    <Fact>
    Public Sub DesktopCaptureSavesTheScreenAndBringsTheWindowBack()
        Dim m As MainForm = Ui.Main
        Using shot As Bitmap = Capture(m.デスクトップ全体をキャプチャDToolStripMenuItem, "desk")
            ' A full-desktop capture must be exactly the primary screen's size.
            Assert.Equal(Screen.PrimaryScreen.Bounds.Size, shot.Size)
        End Using
        ' Afterwards the main window must be back: visible, in Normal state and with Opacity above
        ' zero.
        Assert.True(Ui.Run(Function() m.Visible AndAlso m.WindowState = FormWindowState.Normal AndAlso m.Opacity > 0))
    End Sub

    ''' <summary>The combination pressed on the display, whichever window has the focus.</summary>
    <Fact>
    Public Sub PressedHotkeyCapturesTheArea()
        ' The area hotkey is Ctrl+Alt+A. The test then closes the main window and takes Ui.Main
        ' again, so these settings are read by a fresh form.
        SettingsManager.Instance.SetValue("hk_enable", 1)
        SettingsManager.Instance.SetValue("hk_area_mod", HotkeyManager.MOD_CONTROL Or HotkeyManager.MOD_ALT)
        SettingsManager.Instance.SetValue("hk_area_key", CInt(Keys.A))
        SettingsManager.Instance.SetValue("fnametemp", "hotkey")
        Dim m As MainForm = Ui.Main
        Ui.Run(Sub() m.終了XToolStripMenuItem.PerformClick())
        Assert.True(Ui.WaitFor(Function() m.IsDisposed, 10000, False))
        m = Ui.Main
        ' xdotool sends the keys through the X server rather than to any form. WaitForExit makes
        ' sure they have been sent before the wait starts.
        Process.Start("xdotool", "key ctrl+alt+a").WaitForExit()
        Assert.True(Ui.WaitFor(Function() File.Exists(_dir & "hotkey.png") AndAlso Not m.Timer2.Enabled, 10000), "no capture")
        ' hk_enable is reset and Register is called again on the current window, so later tests
        ' run with the hotkey setting off.
        SettingsManager.Instance.SetValue("hk_enable", 0)
        Ui.Run(Sub() HotkeyManager.Instance.Register(m.Handle))
    End Sub

    ''' <summary>Mono's X11 clipboard carries no images, so only the no-bitmap branch can run here.</summary>
    <Fact>
    Public Sub ClipboardCaptureStartsNothingWithoutABitmap()
        Dim m As MainForm = Ui.Main
        ' CaptureState is cleared first, so the assertion below shows that the click left it
        ' untouched.
        AppStateStore.CaptureState = 0
        Ui.Run(Sub()
                   Clipboard.SetText("no image")
                   m.クリップボードキャプチャLToolStripMenuItem.PerformClick()
               End Sub)
        ' Timer2 staying off shows that no capture was started.
        Assert.False(Ui.Run(Function() m.Timer2.Enabled))
        Assert.Equal(0, AppStateStore.CaptureState)
    End Sub

    <Fact>
    Public Sub ContinuousCaptureWritesNumberedFilesThenStopsAndOpensTheGifWindow()
        Dim m As MainForm = Ui.Main
        ' gifw 1 makes the run end by opening AnimatedGifForm, which OpenForm waits for.
        SettingsManager.Instance.SetValue("gifw", 1)
        Ui.Run(Sub() m.連続キャプチャEToolStripMenuItem.PerformClick())
        Dim gif As AnimatedGifForm = Ui.OpenForm(Of AnimatedGifForm)(15000)
        ' The GIF window receives the continuous-capture folder, trailing separator included.
        Assert.Equal(_dir, Ui.Run(Function() gif.TextBox1.Text))
        Ui.Run(Sub() gif.Close())
        ' Closing the GIF window must bring the capture menu back, with Timer3 and Timer7 both
        ' stopped.
        Assert.True(Ui.WaitFor(Function() m.キャプチャCToolStripMenuItem.Enabled AndAlso Not m.Timer3.Enabled AndAlso Not m.Timer7.Enabled, 15000))
        ' renzokukaisu 3 from renban 0 with prefix ren gives six-digit names 000000 to 000002.
        ' Sorting makes the check independent of the order the directory lists them.
        Assert.Equal({"ren000000.png", "ren000001.png", "ren000002.png"}, Directory.GetFiles(_dir).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray())
        ' renban moves past the last number used: 0 plus 3 shots leaves 3.
        Assert.Equal(3, SettingsManager.Instance.GetIntValue("renban"))
    End Sub

    <Fact>
    Public Sub ContinuousCaptureRefusesNoFolderAndTooHighStartNumber()
        Dim m As MainForm = Ui.Main
        ' An empty folder must be refused with a message. Post is used where the click raises a
        ' message box, and TakeMessage then reads it.
        SettingsManager.Instance.SetValue("renzokufolder", "")
        Ui.Post(Sub() m.連続キャプチャEToolStripMenuItem.PerformClick())
        Assert.StartsWith("「保存先フォルダ」が設定されていない", Ui.TakeMessage())
        SettingsManager.Instance.SetValue("renzokufolder", _dir)
        ' A start number of 999998 is too high. The message names 999997 as the limit, and neither
        ' continuous timer may have started.
        SettingsManager.Instance.SetValue("renban", 999998)
        Ui.Post(Sub() m.デスクトップ全体を連続キャプチャToolStripMenuItem.PerformClick())
        Assert.Contains("999997 以下", Ui.TakeMessage())
        Assert.False(Ui.Run(Function() m.Timer7.Enabled OrElse m.Timer8.Enabled))
    End Sub

    <Fact>
    Public Sub FileNameTemplateFillsDateAndCount()
        Dim m As MainForm = Ui.Main
        ' [年][月][日] becomes today's yyyyMMdd and [カウント] becomes fnameCount padded to six digits. A
        ' count of 5 therefore gives the date plus -000005 and moves the counter to 6.
        SettingsManager.Instance.SetValue("fnametemp", "[年][月][日]-[カウント]")
        SettingsManager.Instance.SetValue("fnameCount", "5")
        Assert.Equal(Date.Now.ToString("yyyyMMdd") & "-000005", Ui.Run(Function() m.createFileName()))
        Assert.Equal(6, SettingsManager.Instance.GetIntValue("fnameCount"))
        ' 1000000 does not fit in six digits and comes out as 000000.
        SettingsManager.Instance.SetValue("fnameCount", "1000000")
        Assert.Equal(Date.Now.ToString("yyyyMMdd") & "-000000", Ui.Run(Function() m.createFileName()))
        SettingsManager.Instance.SetValue("fnametemp", "[時]")
        Assert.Equal(Date.Now.ToString("HH"), Ui.Run(Function() m.createFileName()))
        ' After the wrap and a template without [カウント], the stored counter is 1.
        Assert.Equal(1, SettingsManager.Instance.GetIntValue("fnameCount"))
    End Sub
End Class
