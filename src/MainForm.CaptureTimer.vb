Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Windows.Forms
Imports System.Threading
Imports System.Xml.Serialization
Imports Microsoft.VisualBasic


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each tick reads a mode code from AppStateStore.CaptureState: 1 captures a screen area, 2 the whole desktop
    ''' and 9 the clipboard image. The chosen capture is then routed by the clpcopy, showsdialog,
    ''' autosave and autoserver settings.
    ''' </summary>
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        Dim fileName As String = ""
        ' capflg is tested again before each of the three mode checks. No statement in this
        ' handler assigns it, because setCapflag writes the separate capflag field.
        If capflg = False Then
            ' A file name is built only when the image will be saved or uploaded. The upload and
            ' save conditions below both imply this one, so they never see the empty default name.
            If SettingsManager.Instance.GetValue("autosave") = 1 Or (SettingsManager.Instance.GetValue("autoserver") = 1 And SettingsManager.Instance.GetValue("autosave") = 1) Or (SettingsManager.Instance.GetValue("showsdialog") = 1 And SettingsManager.Instance.GetValue("clpcopy") = 1) Then
                ' createFileName is called at most once per tick, so the upload and the autosave
                ' below use the same base name for this capture.
                fileName = createFileName()
            End If
        End If

        ' CaptureState is read fresh before each mode check. A taken routing branch sets it to 0,
        ' so the later tests then fail. For example, after a mode 1 capture with clpcopy 0, the
        ' mode 2 and mode 9 checks in the same tick see 0 and do nothing.
        If capflg = False Then
            If AppStateStore.CaptureState = 1 Then
                ' The single bitmap from areacap is handed to every consumer below as the same
                ' object: picsave, the clipboard, the share window, the upload and the saved file.
                Dim capture As Bitmap = areacap()


                ' Sound and popup run before any routing, so they happen whatever the clpcopy,
                ' showsdialog and autosave values are.
                If SettingsManager.Instance.GetValue("sound") = 1 Then
                    _soundService.Play(SettingsManager.Instance.GetValue("soundfile"))
                End If
                If SettingsManager.Instance.GetValue("popup") = 1 Then
                    popupinfo()
                End If
                ' The capture flag is set before any dialog opens or any file is written.
                setCapflag(True)
                ' The three routing blocks test clpcopy 0, then clpcopy 1 with showsdialog 0, then
                ' clpcopy 1 with showsdialog 1, so for 0 or 1 values exactly one of them runs. The
                ' upload and autosave blocks after them are tested on their own and can run as
                ' well.
                If SettingsManager.Instance.GetValue("clpcopy") = 0 Then
                    If SettingsManager.Instance.GetValue("autosave") = 0 Then
                        ' The image is handed to picsave only when its dialog will actually be
                        ' shown.
                        picsave.PictureBox1.Image = capture
                    End If
                    ' The timer is stopped and the mode reset to 0 before the modal dialog.
                    ' ShowDialog pumps messages, so a running Timer2 could enter this handler
                    ' again and repeat the capture.
                    Timer2.Enabled = False
                    AppStateStore.CaptureState = 0
                    If SettingsManager.Instance.GetValue("autosave") = 0 Then
                        ' ShowDialog blocks until picsave closes, so the rest of the handler waits
                        ' for the user. With clpcopy 0 and autosave 0, both the upload and the
                        ' save conditions are false, so this dialog is the capture's only output.
                        picsave.ShowDialog()
                    End If
                    ' Disposing the default form instance means the next use of picsave gets a
                    ' fresh form. It is disposed even when autosave skipped the dialog.
                    picsave.Dispose()
                End If
                ' Matches the branch above except that the image goes to the clipboard first, so
                ' it is already there while the save dialog is open.
                If SettingsManager.Instance.GetValue("clpcopy") = 1 And SettingsManager.Instance.GetValue("showsdialog") = 0 Then
                    Clipboard.SetImage(capture)
                    If SettingsManager.Instance.GetValue("autosave") = 0 Then
                        picsave.PictureBox1.Image = capture
                    End If
                    Timer2.Enabled = False
                    AppStateStore.CaptureState = 0
                    If SettingsManager.Instance.GetValue("autosave") = 0 Then
                        picsave.ShowDialog()
                    End If
                    picsave.Dispose()
                End If
                ' With showsdialog set, the save dialog is skipped. The share window opens unless
                ' TweetWindow is exactly "0".
                If SettingsManager.Instance.GetValue("clpcopy") = 1 And SettingsManager.Instance.GetValue("showsdialog") = 1 Then
                    ' This branch opens and disposes no picsave dialog. The capture leaves through
                    ' the clipboard, the share window, and the upload and autosave blocks below
                    ' when their settings allow.
                    Clipboard.SetImage(capture)
                    Timer2.Enabled = False
                    AppStateStore.CaptureState = 0
                    If Not SettingsManager.Instance.GetValue("TweetWindow") = "0" Then
                        TwitterPostForm.PictureBox1.Image = capture
                        TwitterPostForm.Show()
                    End If


                End If
                ' Uploads happen only when autosave is on, or when clipboard copy and showsdialog
                ' are both on.
                If SettingsManager.Instance.GetValue("autoserver") = 1 And (SettingsManager.Instance.GetValue("autosave") = 1 Or (SettingsManager.Instance.GetValue("clpcopy") = 1 And SettingsManager.Instance.GetValue("showsdialog") = 1)) Then
                    ' A new ServerService is created for each upload and given the capture, the
                    ' generated name and AutoServerPublic as a string. For example, autoserver 1
                    ' with autosave 0 and clpcopy and showsdialog both 1 uploads without writing a
                    ' file.
                    Dim serv As ServerService = New ServerService
                    Dim publicFlag As String = SettingsManager.Instance.GetValue("AutoServerPublic")
                    serv.imageUpload(capture, fileName, publicFlag)
                    ' The share window can be opened by up to three blocks in one tick: routing,
                    ' upload and save. Each one assigns the same bitmap before calling Show.
                    If Not SettingsManager.Instance.GetValue("TweetWindow") = "0" Then
                        TwitterPostForm.PictureBox1.Image = capture
                        TwitterPostForm.Show()
                    End If
                End If


                ' With autosave 1, the earlier branches never gave the bitmap to picsave, so
                ' disposing picsave above leaves this capture untouched for saving.
                If SettingsManager.Instance.GetValue("autosave") = 1 Then
                    Dim saveFolder As String
                    ' saveFolder and the CreateDirectory call below both read defaultfolder, so
                    ' the folder that is created is the one the file path starts with.
                    saveFolder = SettingsManager.Instance.GetValue("defaultfolder")
                    ' CreateDirectory does nothing if the folder exists, so the saves below never
                    ' fail for a missing folder.
                    System.IO.Directory.CreateDirectory(SettingsManager.Instance.GetValue("defaultfolder"))
                    ' defaulttype must equal one of the five format labels exactly; any other
                    ' value saves nothing. The folder is joined by plain concatenation, so it
                    ' needs a trailing separator: "C:\shots\" + "a" + ".png" gives
                    ' "C:\shots\a.png".
                    If SettingsManager.Instance.GetValue("defaulttype") = "BMP形式" Then
                        capture.Save(saveFolder + fileName + ".bmp", Imaging.ImageFormat.Bmp)
                    End If
                    If SettingsManager.Instance.GetValue("defaulttype") = "JPG形式" Then
                        ' Unlike the other formats, no extension is appended here. The quality
                        ' setting goes to SaveJpg as it stands.
                        SaveJpg.SaveImage(saveFolder + fileName, capture, SettingsManager.Instance.GetValue("jpgquality"))
                    End If
                    If SettingsManager.Instance.GetValue("defaulttype") = "PNG形式" Then
                        capture.Save(saveFolder + fileName + ".png", Imaging.ImageFormat.Png)
                    End If
                    If SettingsManager.Instance.GetValue("defaulttype") = "GIF形式" Then
                        saveGif.SaveImage(saveFolder + fileName + ".gif", capture)
                    End If
                    If SettingsManager.Instance.GetValue("defaulttype") = "TIFF形式" Then
                        capture.Save(saveFolder + fileName + ".tiff", Imaging.ImageFormat.Tiff)
                    End If
                    ' This runs for any defaulttype, including a value that matched no format and
                    ' saved nothing.
                    If Not SettingsManager.Instance.GetValue("TweetWindow") = "0" Then
                        TwitterPostForm.PictureBox1.Image = capture
                        TwitterPostForm.Show()
                    End If

                End If


            End If
        End If
        If capflg = False Then
            ' Mode 2 is compared with the string "2", while modes 1 and 9 use numbers. Visual
            ' Basic converts between the types for the comparison.
            If AppStateStore.CaptureState = "2" Then
                ' stcheck is cleared before the desktop capture starts.
                stcheck = False

                ' deskcap supplies the whole-desktop bitmap. The routing below matches the area
                ' capture, with the main window and its checked companion windows restored in each
                ' branch.
                Dim capture As Bitmap = deskcap()
                If SettingsManager.Instance.GetValue("sound") = 1 Then
                    _soundService.Play(SettingsManager.Instance.GetValue("soundfile"))
                End If
                If SettingsManager.Instance.GetValue("popup") = 1 Then
                    popupinfo()
                End If
                setCapflag(True)
                If SettingsManager.Instance.GetValue("clpcopy") = 0 Then
                    If SettingsManager.Instance.GetValue("autosave") = 0 Then
                        picsave.PictureBox1.Image = capture
                    End If
                    Timer2.Enabled = False
                    ' The order is: stop the timer and reset the mode, restore the windows, then
                    ' open the modal picsave dialog. The restored windows are therefore already
                    ' visible while the dialog is up.
                    AppStateStore.CaptureState = 0
                    ' After a desktop capture the main window is restored, along with each
                    ' companion window checked in the menu.
                    ShowInTaskbar = True
                    WindowState = FormWindowState.Normal
                    ' sct is in tenths, so 0–10 maps to 0.0–1.0; for example, 7 gives 0.7.
                    Opacity = SettingsManager.Instance.GetValue("sct") / 10
                    ' Of the three desktop routing branches, only this one calls Show(). The other
                    ' two set taskbar visibility, window state and opacity without it.
                    Show()
                    ' Companion forms are shown only when their menu items are checked, the same
                    ' rule the open-window menu handler uses.
                    If 窓フォトコントローラCToolStripMenuItem.Checked Then
                        ControlPanelForm.Show()
                    End If
                    If ピンPToolStripMenuItem.Checked Then
                        PinListForm.Show()
                    End If
                    If 位置サイズ変更補助ボタンVToolStripMenuItem.Checked Then
                        MoveResizeHandleForm.Show()
                    End If
                    If SettingsManager.Instance.GetValue("autosave") = 0 Then
                        picsave.ShowDialog()
                    End If
                    picsave.Dispose()
                End If
                If SettingsManager.Instance.GetValue("clpcopy") = 1 And SettingsManager.Instance.GetValue("showsdialog") = 0 Then
                    ' This branch is the clpcopy 0 branch with a clipboard copy added first and
                    ' without the Show() call.
                    Clipboard.SetImage(capture)
                    If SettingsManager.Instance.GetValue("autosave") = 0 Then
                        picsave.PictureBox1.Image = capture
                    End If
                    Timer2.Enabled = False
                    AppStateStore.CaptureState = 0
                    ShowInTaskbar = True
                    WindowState = FormWindowState.Normal
                    Opacity = SettingsManager.Instance.GetValue("sct") / 10
                    If 窓フォトコントローラCToolStripMenuItem.Checked Then
                        ControlPanelForm.Show()
                    End If
                    If ピンPToolStripMenuItem.Checked Then
                        PinListForm.Show()
                    End If
                    If 位置サイズ変更補助ボタンVToolStripMenuItem.Checked Then
                        MoveResizeHandleForm.Show()
                    End If
                    If SettingsManager.Instance.GetValue("autosave") = 0 Then
                        picsave.ShowDialog()
                    End If
                    picsave.Dispose()

                End If
                If SettingsManager.Instance.GetValue("clpcopy") = 1 And SettingsManager.Instance.GetValue("showsdialog") = 1 Then
                    ' In this branch the main window is restored and the share window opened
                    ' without any picsave dialog.
                    Clipboard.SetImage(capture)
                    Timer2.Enabled = False
                    AppStateStore.CaptureState = 0
                    ShowInTaskbar = True
                    WindowState = FormWindowState.Normal
                    Opacity = SettingsManager.Instance.GetValue("sct") / 10
                    If 窓フォトコントローラCToolStripMenuItem.Checked Then
                        ControlPanelForm.Show()
                    End If
                    If ピンPToolStripMenuItem.Checked Then
                        PinListForm.Show()
                    End If
                    If 位置サイズ変更補助ボタンVToolStripMenuItem.Checked Then
                        MoveResizeHandleForm.Show()
                    End If
                    If Not SettingsManager.Instance.GetValue("TweetWindow") = "0" Then
                        TwitterPostForm.PictureBox1.Image = capture
                        TwitterPostForm.Show()
                    End If
                End If

                ' The upload rule is the same as in mode 1: autoserver 1 together with autosave 1,
                ' or with clpcopy and showsdialog both 1.
                If SettingsManager.Instance.GetValue("autoserver") = 1 And (SettingsManager.Instance.GetValue("autosave") = 1 Or (SettingsManager.Instance.GetValue("clpcopy") = 1 And SettingsManager.Instance.GetValue("showsdialog") = 1)) Then
                    Dim serv As ServerService = New ServerService
                    Dim publicFlag As String = SettingsManager.Instance.GetValue("AutoServerPublic")
                    serv.imageUpload(capture, fileName, publicFlag)
                    If Not SettingsManager.Instance.GetValue("TweetWindow") = "0" Then
                        TwitterPostForm.PictureBox1.Image = capture
                        TwitterPostForm.Show()
                    End If
                End If
                If SettingsManager.Instance.GetValue("autosave") = 1 Then
                    Dim saveFolder As String
                    saveFolder = SettingsManager.Instance.GetValue("defaultfolder")
                    ' As in the other modes, the folder is created before the format checks, so it
                    ' exists even when defaulttype matches none of them.
                    System.IO.Directory.CreateDirectory(SettingsManager.Instance.GetValue("defaultfolder"))
                    If SettingsManager.Instance.GetValue("defaulttype") = "BMP形式" Then
                        capture.Save(saveFolder + fileName + ".bmp", Imaging.ImageFormat.Bmp)
                    End If
                    If SettingsManager.Instance.GetValue("defaulttype") = "JPG形式" Then
                        SaveJpg.SaveImage(saveFolder + fileName, capture, SettingsManager.Instance.GetValue("jpgquality"))
                    End If
                    If SettingsManager.Instance.GetValue("defaulttype") = "PNG形式" Then
                        capture.Save(saveFolder + fileName + ".png", Imaging.ImageFormat.Png)
                    End If
                    If SettingsManager.Instance.GetValue("defaulttype") = "GIF形式" Then
                        saveGif.SaveImage(saveFolder + fileName + ".gif", capture)
                    End If
                    If SettingsManager.Instance.GetValue("defaulttype") = "TIFF形式" Then
                        capture.Save(saveFolder + fileName + ".tiff", Imaging.ImageFormat.Tiff)
                    End If
                    If Not SettingsManager.Instance.GetValue("TweetWindow") = "0" Then
                        TwitterPostForm.PictureBox1.Image = capture
                        TwitterPostForm.Show()
                    End If
                End If

            End If

            ' This is outside the mode-2 check, so the grid is redrawn on every tick where capflg
            ' is False here, not only after a desktop capture.
            If SettingsManager.Instance.GetValue("grid") = 1 Then
                griddraw(0, 0)
            End If
        End If


        If capflg = False Then

            ' Mode 9 is set by the clipboard-capture menu handler, which also sets Timer2's
            ' interval from waittime. Timer5 clicks that handler when clipCap is 1 and the
            ' clipboard holds a bitmap.
            If AppStateStore.CaptureState = 9 Then
                ' clipcap is called before the clipboard is cleared, so it runs while the
                ' clipboard still holds the image that triggered this mode.
                Dim capture As Bitmap = clipcap()
                ' The clipboard is emptied right after its image is read. The image goes back only
                ' when clpcopy is 1.
                Clipboard.Clear()


                If SettingsManager.Instance.GetValue("sound") = 1 Then
                    _soundService.Play(SettingsManager.Instance.GetValue("soundfile"))
                End If
                If SettingsManager.Instance.GetValue("popup") = 1 Then
                    popupinfo()
                End If
                setCapflag(True)
                ' From here the routing repeats the area-capture paths, with no window restore.
                If SettingsManager.Instance.GetValue("clpcopy") = 0 Then
                    If SettingsManager.Instance.GetValue("autosave") = 0 Then
                        picsave.PictureBox1.Image = capture
                    End If
                    Timer2.Enabled = False
                    AppStateStore.CaptureState = 0
                    If SettingsManager.Instance.GetValue("autosave") = 0 Then
                        picsave.ShowDialog()
                    End If
                    picsave.Dispose()

                End If
                If SettingsManager.Instance.GetValue("clpcopy") = 1 And SettingsManager.Instance.GetValue("showsdialog") = 0 Then
                    Clipboard.SetImage(capture)
                    If SettingsManager.Instance.GetValue("autosave") = 0 Then
                        picsave.PictureBox1.Image = capture
                    End If
                    Timer2.Enabled = False
                    AppStateStore.CaptureState = 0
                    If SettingsManager.Instance.GetValue("autosave") = 0 Then
                        picsave.ShowDialog()
                    End If
                    picsave.Dispose()
                End If
                If SettingsManager.Instance.GetValue("clpcopy") = 1 And SettingsManager.Instance.GetValue("showsdialog") = 1 Then
                    Clipboard.SetImage(capture)
                    Timer2.Enabled = False
                    AppStateStore.CaptureState = 0
                    If Not SettingsManager.Instance.GetValue("TweetWindow") = "0" Then
                        TwitterPostForm.PictureBox1.Image = capture
                        TwitterPostForm.Show()
                    End If

                End If
                If SettingsManager.Instance.GetValue("autoserver") = 1 And (SettingsManager.Instance.GetValue("autosave") = 1 Or (SettingsManager.Instance.GetValue("clpcopy") = 1 And SettingsManager.Instance.GetValue("showsdialog") = 1)) Then
                    Dim serv As ServerService = New ServerService
                    Dim publicFlag As String = SettingsManager.Instance.GetValue("AutoServerPublic")
                    ' The clipboard image is uploaded under the same createFileName name that the
                    ' autosave block below uses for its file.
                    serv.imageUpload(capture, fileName, publicFlag)
                    If Not SettingsManager.Instance.GetValue("TweetWindow") = "0" Then
                        TwitterPostForm.PictureBox1.Image = capture
                        TwitterPostForm.Show()
                    End If
                End If


                ' Because the save happens after the upload block, a failing save cannot stop an
                ' upload that has already been made in this tick.
                If SettingsManager.Instance.GetValue("autosave") = 1 Then
                    Dim saveFolder As String
                    saveFolder = SettingsManager.Instance.GetValue("defaultfolder")
                    System.IO.Directory.CreateDirectory(SettingsManager.Instance.GetValue("defaultfolder"))
                    If SettingsManager.Instance.GetValue("defaulttype") = "BMP形式" Then
                        capture.Save(saveFolder + fileName + ".bmp", Imaging.ImageFormat.Bmp)
                    End If
                    If SettingsManager.Instance.GetValue("defaulttype") = "JPG形式" Then
                        SaveJpg.SaveImage(saveFolder + fileName, capture, SettingsManager.Instance.GetValue("jpgquality"))
                    End If
                    If SettingsManager.Instance.GetValue("defaulttype") = "PNG形式" Then
                        capture.Save(saveFolder + fileName + ".png", Imaging.ImageFormat.Png)
                    End If
                    If SettingsManager.Instance.GetValue("defaulttype") = "GIF形式" Then
                        saveGif.SaveImage(saveFolder + fileName + ".gif", capture)
                    End If
                    If SettingsManager.Instance.GetValue("defaulttype") = "TIFF形式" Then
                        capture.Save(saveFolder + fileName + ".tiff", Imaging.ImageFormat.Tiff)
                    End If
                    If Not SettingsManager.Instance.GetValue("TweetWindow") = "0" Then
                        TwitterPostForm.PictureBox1.Image = capture
                        TwitterPostForm.Show()
                    End If
                End If


            End If
        End If
        ' This runs on every tick, whether or not a capture happened.
        If SettingsManager.Instance.GetValue("focuscont") = 1 And (SettingsManager.Instance.GetValue("autosave") = 1 Or SettingsManager.Instance.GetValue("showsdialog") = 1) Then
            ' For example, focuscont 1 with autosave 0 and showsdialog 1 still calls MeActive,
            ' while focuscont 1 with both of them 0 does not. Each taken routing branch disables
            ' Timer2, so this repeats only while the timer is still ticking.
            MeActive()
        End If
    End Sub
    ''' <summary>
    ''' As with settings, the next click shows a new instance.
    ''' </summary>
    Private Sub バージョン情報AToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles バージョン情報AToolStripMenuItem.Click
        ' Dispose runs only after the modal version window has closed.
        VersionForm.ShowDialog()
        VersionForm.Dispose()
    End Sub
End Class
