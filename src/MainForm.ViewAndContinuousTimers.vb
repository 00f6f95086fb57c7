' Drives the main window's view menus and its two repeating capture timers. The marker, controller
' and pin items are checkable, and each Click handler shows or hides its tool window to match the
' tick. The tool windows' own × buttons click these same items, so the tick and the window stay in
' step. Timer3 (through areacap) and Timer4 (through deskcap) take one image per tick and save it
' under a six-digit running number. They advance filename and nokori until the shot count reaches
' renzokukaisu, then click the stop item and set the capture flag. createFileName builds a name
' from the fnametemp template and a stored counter.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checked is read after the click has set the item's new state. Ticking starts Timer6, shows
    ''' the frame (and the comment window when markcomment is 1), mirrors the tick to CheckBox3 and
    ''' reveals 枠の追尾. Unticking undoes each of these.
    ''' </summary>
    Private Sub マウスカーソルの周囲に枠を表示WToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles マウスカーソルの周囲に枠を表示WToolStripMenuItem.Click
        If (マウスカーソルの周囲に枠を表示WToolStripMenuItem.Checked = True) Then
            Timer6.Start()
            MarkerFrameForm.Show()

            ' Only a markcomment of 1 brings up the comment window; any other value leaves the
            ' frame on its own.
            If (SettingsManager.Instance.GetValue("markcomment") = 1) Then
                MarkerCommentForm.Show()
            End If

            ' This does not click the item back, because ControlPanelForm's CheckedChanged clicks
            ' only when box and item differ, and here they already match.
            ControlPanelForm.CheckBox3.Checked = True

            枠の追尾ToolStripMenuItem.Visible = True

        End If

        If (マウスカーソルの周囲に枠を表示WToolStripMenuItem.Checked = False) Then
            Timer6.Stop()
            MarkerFrameForm.Hide()
            ' Hidden whatever markcomment holds, so a comment window shown under an earlier
            ' setting also goes.
            MarkerCommentForm.Hide()
            ControlPanelForm.CheckBox3.Checked = False
            枠の追尾ToolStripMenuItem.Visible = False

        End If
    End Sub

    Private Sub キャプチャウィザードToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles キャプチャウィザードToolStripMenuItem.Click
        ' ShowDialog blocks until the wizard closes. Dispose then drops the default instance, so
        ' the next use builds a fresh form; the web-page and update items below follow the same
        ' pattern.
        TutorialForm.ShowDialog()
        TutorialForm.Dispose()
    End Sub

    Private Sub チュートリアルToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles チュートリアルToolStripMenuItem.Click
        ' Shown modeless on the same default TutorialForm that the wizard item opens as a dialog.
        TutorialForm.Show()

    End Sub

    Private Sub ウェブページのキャプチャPToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ウェブページのキャプチャPToolStripMenuItem.Click
        webcap.ShowDialog()

        webcap.Dispose()

    End Sub

    Private Sub ご寄付についてDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ご寄付についてDToolStripMenuItem.Click
        ExternalLauncher.Open("http://www.vendor.example/info/donation.html")
    End Sub

    Private Sub アップデートの確認UToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles アップデートの確認UToolStripMenuItem.Click
        UpdateCheckForm.ShowDialog()

        UpdateCheckForm.Dispose()
    End Sub

    ''' <summary>
    ''' ControlPanelForm's × cancels its close and clicks this item, which lands in the hide branch,
    ''' so no second path hides the window.
    ''' </summary>
    Private Sub 窓フォトコントローラCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 窓フォトコントローラCToolStripMenuItem.Click
        If (窓フォトコントローラCToolStripMenuItem.Checked = True) Then
            ControlPanelForm.Show()

        End If

        If (窓フォトコントローラCToolStripMenuItem.Checked = False) Then
            ControlPanelForm.Hide()

        End If


    End Sub

    ''' <summary>
    ''' PinListForm's × clicks this item too, keeping the tick and the window's visibility together.
    ''' </summary>
    Private Sub ピンPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ピンPToolStripMenuItem.Click
        If (ピンPToolStripMenuItem.Checked = True) Then
            PinListForm.Show()

        End If

        If (ピンPToolStripMenuItem.Checked = False) Then
            PinListForm.Hide()

        End If
    End Sub

    ''' <summary>
    ''' Only the tool windows whose items are still ticked come back. The tray command hides them
    ''' without unticking, so the ticks remember what to restore.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Me.Show()
        If (ピンPToolStripMenuItem.Checked = True) Then
            PinListForm.Show()
        End If

        If (窓フォトコントローラCToolStripMenuItem.Checked = True) Then
            ControlPanelForm.Show()
        End If

        If (位置サイズ変更補助ボタンVToolStripMenuItem.Checked = True) Then
            MoveResizeHandleForm.Show()
        End If


    End Sub

    ''' <summary>
    ''' The menu ticks are left untouched here, which NotifyIcon1_MouseDoubleClick relies on to
    ''' decide what to re-show.
    ''' </summary>
    Private Sub タスクトレイに格納YToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles タスクトレイに格納YToolStripMenuItem.Click
        Me.Hide() 'フォームを非表示にする
        PinListForm.Hide()
        ControlPanelForm.Hide()
        MoveResizeHandleForm.Hide()
    End Sub

    Private Sub 背景色を変えるBToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 背景色を変えるBToolStripMenuItem.Click

        ' The dialog's result isn't checked, so Cancel applies and stores whatever Color the
        ' dialog already held.
        ColorDialog1.ShowDialog()
        MenuStrip1.BackColor = ColorDialog1.Color
        ' menucol is written as ColorTranslator.ToHtml text, the same form that every colour item
        ' below stores.
        SettingsManager.Instance.SetValue("menucol", System.Drawing.ColorTranslator.ToHtml(ColorDialog1.Color))

    End Sub

    Private Sub デフォルトに戻すDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles デフォルトに戻すDToolStripMenuItem.Click
        MenuStrip1.BackColor = System.Drawing.Color.WhiteSmoke
        SettingsManager.Instance.SetValue("menucol", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.WhiteSmoke))
    End Sub

    Private Sub 白ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 白ToolStripMenuItem.Click
        MenuStrip1.BackColor = System.Drawing.Color.White
        SettingsManager.Instance.SetValue("menucol", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.White))
    End Sub

    Private Sub 黒ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 黒ToolStripMenuItem.Click
        MenuStrip1.BackColor = System.Drawing.Color.Gray
        SettingsManager.Instance.SetValue("menucol", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Gray))
    End Sub

    Private Sub 緑ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 緑ToolStripMenuItem.Click
        MenuStrip1.BackColor = System.Drawing.Color.DarkGray
        SettingsManager.Instance.SetValue("menucol", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.DarkGray))
    End Sub

    ''' <summary>
    ''' Each grid button tiles its own image over Panel1 and stores the spacing as text in gridsize;
    ''' for example, RadioButton3 stores "30".
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        Panel1.BackgroundImage = My.Resources.grid
        Panel1.BackgroundImageLayout = ImageLayout.Tile
        SettingsManager.Instance.SetValue("gridsize", "10")
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        Panel1.BackgroundImage = My.Resources.grid_20
        Panel1.BackgroundImageLayout = ImageLayout.Tile
        SettingsManager.Instance.SetValue("gridsize", "20")
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        Panel1.BackgroundImage = My.Resources.grid_30
        Panel1.BackgroundImageLayout = ImageLayout.Tile
        SettingsManager.Instance.SetValue("gridsize", "30")
    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        Panel1.BackgroundImage = My.Resources.grid_40
        Panel1.BackgroundImageLayout = ImageLayout.Tile
        SettingsManager.Instance.SetValue("gridsize", "40")
    End Sub

    Private Sub RadioButton5_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton5.CheckedChanged
        Panel1.BackgroundImage = My.Resources.grid_50
        Panel1.BackgroundImageLayout = ImageLayout.Tile
        SettingsManager.Instance.SetValue("gridsize", "50")
    End Sub

    Private Sub RadioButton6_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton6.CheckedChanged
        Panel1.BackgroundImage = My.Resources.grid_100
        Panel1.BackgroundImageLayout = ImageLayout.Tile
        SettingsManager.Instance.SetValue("gridsize", "100")
    End Sub

    Private Sub RadioButton7_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton7.CheckedChanged
        Panel1.BackgroundImage = My.Resources.grid_hide
        ' The hidden grid stores the number 0 rather than text and leaves the layout as the last
        ' button set it.
        SettingsManager.Instance.SetValue("gridsize", 0)
    End Sub

    Private Sub グリッドGToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles グリッドGToolStripMenuItem.Click

        ' griddraw gets the same two values in swapped order for the ticked and unticked cases.
        If (グリッドGToolStripMenuItem.Checked = True) Then
            griddraw(1, 0)

        Else
            griddraw(0, 1)
        End If

    End Sub

    Private Sub popupinfo()
        NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
        NotifyIcon1.BalloonTipTitle = "窓フォト"
        NotifyIcon1.BalloonTipText = "キャプチャが正常に完了しました。"
        ' The balloon is given a 3000 ms timeout; both the per-shot popup and the end-of-run
        ' notice use it.
        NotifyIcon1.ShowBalloonTip(3000)
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        ' While capflg is set, every tick returns before capturing. Setting it at the end of a run
        ' therefore keeps any pending tick from saving another file.
        If capflg Then
            Return
        End If
        Dim imgbmp As Bitmap
        imgbmp = areacap()
        ' A per-shot sound needs sound and rensound both at 1 and an interval renzokukankaku of at
        ' least rensoundif. For example, an interval of 5 with a threshold of 3 plays on every
        ' shot, while an interval of 2 stays silent until the run ends.
        If SettingsManager.Instance.GetValue("sound") = 1 Then
            If SettingsManager.Instance.GetValue("rensound") = 1 Then
                If SettingsManager.Instance.GetValue("renzokukankaku") >= SettingsManager.Instance.GetValue("rensoundif") Then
                    _soundService.Play(SettingsManager.Instance.GetValue("soundfile"))

                End If
            End If

        End If
        ' The per-shot balloon follows the same rule, with renpopupif as its threshold.
        If SettingsManager.Instance.GetValue("popup") = 1 Then
            If SettingsManager.Instance.GetValue("renpopup") = 1 Then
                If SettingsManager.Instance.GetValue("renzokukankaku") >= SettingsManager.Instance.GetValue("renpopupif") Then
                    popupinfo()

                End If
            End If

        End If
        ' CreateDirectory leaves an existing folder as it is, so it only has an effect on the
        ' first tick of a new folder.
        System.IO.Directory.CreateDirectory(SettingsManager.Instance.GetValue("renzokufolder"))
        ' The path is renzokufolder, settouji and filename as six digits joined with no separator
        ' added. For example, filename 42 with settouji "cap" gives the folder text followed by
        ' "cap000042.bmp". Only the branch matching renzokutype saves; any other value saves
        ' nothing, but the counters still advance.
        If SettingsManager.Instance.GetValue("renzokutype") = "BMP形式" Then
            imgbmp.Save(SettingsManager.Instance.GetValue("renzokufolder") + SettingsManager.Instance.GetValue("settouji") + String.Format("{0:D6}", filename) + ".bmp", Imaging.ImageFormat.Bmp)
        End If
        If SettingsManager.Instance.GetValue("renzokutype") = "JPG形式" Then
            ' Here the path is passed without an extension, together with the jpgquality setting.
            SaveJpg.SaveImage(SettingsManager.Instance.GetValue("renzokufolder") + SettingsManager.Instance.GetValue("settouji") + String.Format("{0:D6}", filename), imgbmp, SettingsManager.Instance.GetValue("jpgquality"))
        End If
        If SettingsManager.Instance.GetValue("renzokutype") = "PNG形式" Then
            imgbmp.Save(SettingsManager.Instance.GetValue("renzokufolder") + SettingsManager.Instance.GetValue("settouji") + String.Format("{0:D6}", filename) + ".png", Imaging.ImageFormat.Png)
        End If
        If SettingsManager.Instance.GetValue("renzokutype") = "GIF形式" Then
            saveGif.SaveImage(SettingsManager.Instance.GetValue("renzokufolder") + SettingsManager.Instance.GetValue("settouji") + String.Format("{0:D6}", filename) + ".gif", imgbmp)
        End If
        If SettingsManager.Instance.GetValue("renzokutype") = "TIFF形式" Then
            imgbmp.Save(SettingsManager.Instance.GetValue("renzokufolder") + SettingsManager.Instance.GetValue("settouji") + String.Format("{0:D6}", filename) + ".tiff", Imaging.ImageFormat.Tiff)
        End If
        ' Each tick builds a new bitmap, so this one is released once it is saved.
        imgbmp.Dispose()
        ' filename numbers the files and nokori counts the shots; both advance after the save, so
        ' the next tick uses the next number.
        filename += 1
        nokori += 1
        Dim s As Integer
        ' s is nokori minus one, so the run ends on the tick that brings nokori to renzokukaisu
        ' plus one. For example, with renzokukaisu 10 it ends when nokori becomes 11, and the
        ' label shows 10/10.
        s = nokori - 1
        撮影枚数ToolStripMenuItem.Text = "撮影枚数：" + s.ToString + "/" + SettingsManager.Instance.GetValue("renzokukaisu").ToString
        If s = SettingsManager.Instance.GetValue("renzokukaisu") Then
            ' The end sound and balloon depend only on sound and popup, not on rensound or
            ' renpopup.
            Me.連続キャプチャを停止SToolStripMenuItem.PerformClick()
            If SettingsManager.Instance.GetValue("sound") = 1 Then
                _soundService.Play(SettingsManager.Instance.GetValue("soundfile"))
            End If
            If SettingsManager.Instance.GetValue("popup") = 1 Then
                popupinfo()
            End If
            setCapflag(True)
        End If
    End Sub

    ''' <summary>
    ''' Matches Timer3 step for step except that it takes the image from deskcap, so a change to one
    ''' tick handler needs the same change in the other.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        If capflg Then
            Return
        End If
        Dim imgbmp As Bitmap

        imgbmp = deskcap()
        If SettingsManager.Instance.GetValue("sound") = 1 Then
            If SettingsManager.Instance.GetValue("rensound") = 1 Then
                If SettingsManager.Instance.GetValue("renzokukankaku") >= SettingsManager.Instance.GetValue("rensoundif") Then
                    _soundService.Play(SettingsManager.Instance.GetValue("soundfile"))

                End If
            End If

        End If
        If SettingsManager.Instance.GetValue("popup") = 1 Then
            If SettingsManager.Instance.GetValue("renpopup") = 1 Then
                If SettingsManager.Instance.GetValue("renzokukankaku") >= SettingsManager.Instance.GetValue("renpopupif") Then
                    popupinfo()

                End If
            End If

        End If
        System.IO.Directory.CreateDirectory(SettingsManager.Instance.GetValue("renzokufolder"))
        If SettingsManager.Instance.GetValue("renzokutype") = "BMP形式" Then
            imgbmp.Save(SettingsManager.Instance.GetValue("renzokufolder") + SettingsManager.Instance.GetValue("settouji") + String.Format("{0:D6}", filename) + ".bmp", Imaging.ImageFormat.Bmp)
        End If
        If SettingsManager.Instance.GetValue("renzokutype") = "JPG形式" Then
            SaveJpg.SaveImage(SettingsManager.Instance.GetValue("renzokufolder") + SettingsManager.Instance.GetValue("settouji") + String.Format("{0:D6}", filename), imgbmp, SettingsManager.Instance.GetValue("jpgquality"))
        End If
        If SettingsManager.Instance.GetValue("renzokutype") = "PNG形式" Then
            imgbmp.Save(SettingsManager.Instance.GetValue("renzokufolder") + SettingsManager.Instance.GetValue("settouji") + String.Format("{0:D6}", filename) + ".png", Imaging.ImageFormat.Png)
        End If
        If SettingsManager.Instance.GetValue("renzokutype") = "GIF形式" Then
            saveGif.SaveImage(SettingsManager.Instance.GetValue("renzokufolder") + SettingsManager.Instance.GetValue("settouji") + String.Format("{0:D6}", filename) + ".gif", imgbmp)
        End If
        If SettingsManager.Instance.GetValue("renzokutype") = "TIFF形式" Then
            imgbmp.Save(SettingsManager.Instance.GetValue("renzokufolder") + SettingsManager.Instance.GetValue("settouji") + String.Format("{0:D6}", filename) + ".tiff", Imaging.ImageFormat.Tiff)
        End If
        imgbmp.Dispose()
        filename += 1
        nokori += 1
        Dim s As Integer
        s = nokori - 1
        撮影枚数ToolStripMenuItem.Text = "撮影枚数：" + s.ToString + "/" + SettingsManager.Instance.GetValue("renzokukaisu").ToString
        If s = SettingsManager.Instance.GetValue("renzokukaisu") Then
            Me.連続キャプチャを停止SToolStripMenuItem.PerformClick()
            If SettingsManager.Instance.GetValue("sound") = 1 Then
                _soundService.Play(SettingsManager.Instance.GetValue("soundfile"))
            End If
            If SettingsManager.Instance.GetValue("popup") = 1 Then
                popupinfo()
            End If
            setCapflag(True)
        End If
    End Sub

    Friend Function createFileName() As String
        '時刻情報を取得します
        Dim dt As System.DateTime = System.DateTime.Now
        '年月日時分秒を取得します
        Dim year As String = dt.ToString("yyyy")
        Dim month As String = dt.ToString("MM")
        Dim day As String = dt.ToString("dd")
        Dim hour As String = dt.ToString("HH")
        Dim minute As String = dt.ToString("mm")
        Dim second As String = dt.ToString("ss")
        ' Each Replace swaps every occurrence of its tag, so a tag used twice is filled twice with
        ' the same value.
        Dim fname As String = SettingsManager.Instance.GetValue("fnametemp")
        fname = fname.Replace("[年]", year)
        fname = fname.Replace("[月]", month)
        fname = fname.Replace("[日]", day)
        fname = fname.Replace("[時]", hour)
        fname = fname.Replace("[分]", minute)
        fname = fname.Replace("[秒]", second)
        ' The stored counter is read and advanced only when the template contains [カウント], so other
        ' templates leave fnameCount unchanged.
        If fname.Contains("[カウント]") Then
            ' In range, the value is written as six digits and one more is stored. For example, 41
            ' gives "000041" and stores "42".
            If SettingsManager.Instance.GetIntValue("fnameCount") >= 0 And SettingsManager.Instance.GetIntValue("fnameCount") <= 999999 Then
                fname = fname.Replace("[カウント]", String.Format("{0:D6}", SettingsManager.Instance.GetIntValue("fnameCount")))
                Dim conv As Integer
                conv = SettingsManager.Instance.GetIntValue("fnameCount")
                conv += 1
                SettingsManager.Instance.SetValue("fnameCount", conv.ToString)
            Else
                SettingsManager.Instance.SetValue("fnameCount", "000000")
                fname = fname.Replace("[カウント]", String.Format("{0:D6}", SettingsManager.Instance.GetIntValue("fnameCount")))
                Dim conv As Integer
                conv = SettingsManager.Instance.GetIntValue("fnameCount")
                conv += 1
                SettingsManager.Instance.SetValue("fnameCount", conv.ToString)
            End If
        End If


        Return fname

    End Function

End Class
