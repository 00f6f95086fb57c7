' Extends the main form with timer-driven window tracking, menu handlers and continuous-capture
' control. Timer1 keeps the frame over the foreground window, the mouse handlers drag the overlay
' picture and Panel2, and several menu items load or clear an overlay image, toggle topmost and
' open the opacity dialog. Continuous capture starts in two steps: a click handler validates
' settings, may ask for confirmation and show renzokuset, then arms a one-shot delay timer (Timer7
' for the window, Timer8 for the desktop) whose tick starts the repeating Timer3 or Timer4 and
' resets the shared counters filename, nokori and nokorikekka. One stop handler halts both
' repeating timers, saves or reloads the start number, restores the form and helper windows, and
' may pass the output folder to the GIF form. Thirty favourite items each restore a stored size
' and position, and Timer6 keeps MarkerFrameForm centred on the cursor.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim wHandle As IntPtr
        Dim rect As New NativeMethods.RECT

        ' The handle is written to AppStateStore again on every tick, even when tracking is off,
        ' so the comparison below always sees the form's current handle.
        AppStateStore.WindowHandle = Me.Handle

        ' When the tracking item is unchecked, the tick does nothing beyond refreshing the stored
        ' handle.
        If activationAToolStripMenuItem.Checked = True Then 'アクティブウィンドウに追尾する場合

            wHandle = NativeMethods.GetForegroundWindow() 'アクティブウィンドウのハンドルを取得

            ' The form's own handle is compared in string form through AppStateStore.WindowHandle, along with
            ' the controller, pin and move-helper windows and a zero handle. Without this the
            ' frame would jump onto its own helper windows whenever one of them became active.
            If AppStateStore.WindowHandle.ToString <> wHandle.ToString And ControlPanelForm.Handle.ToString <> wHandle.ToString And PinListForm.Handle.ToString <> wHandle.ToString And MoveResizeHandleForm.Handle.ToString <> wHandle.ToString And wHandle <> IntPtr.Zero Then

                ' GetWindowRect fills rect with the target's outer bounds in screen pixels, frame
                ' included. Its return value is not checked, so if it fails, rect keeps its
                ' previous contents.
                NativeMethods.GetWindowRect(wHandle, rect)

                ' Windows touching or beyond the left or top screen edge are skipped. This
                ' includes minimized windows, which Windows parks at large negative coordinates,
                ' so the frame stays put instead of jumping off screen.
                If rect.left > 0 And rect.top > 0 Then
                    '窓フォトの作業エリアとウィンドウ上部の余白(キャプションバーの高さ)・左右の余白分を考慮
                    ' Panel1's screen position sits below and right of the form's outer edge, so
                    ' mub and mlr come out negative. For example, with the form top at 100 and
                    ' Panel1 at screen Y 131, mub is -31.
                    Dim mub As Integer = Me.Top - Me.PointToScreen(Panel1.Location).Y '窓フォトの上部の余白分-キャプションバーの高さ
                    Dim mlr As Integer = Me.Left - Me.PointToScreen(Panel1.Location).X
                    ' mup is used only by mode 2, which widens the frame upward by the menu bar's
                    ' height so the menu sits above the target window.
                    Dim mup As Integer = MenuStrip1.Height

                    ' Mode 1 places Panel1, not the outer form, over the target. Example with all
                    ' move offsets 0: rect (200,150)-(1000,750), mlr -8, mub -31 gives x 192, y
                    ' 119, width 1000+16-200 = 816, height 600+31+8 = 639. movex and movey shift
                    ' the frame left and up and enlarge it by the same amount; movew and moveh add
                    ' extra width and height.
                    If SettingsManager.Instance.GetValue("setmode") = 1 Then
                        SetDesktopBounds(rect.left + mlr - SettingsManager.Instance.GetIntValue("movex"), rect.top + mub - SettingsManager.Instance.GetIntValue("movey"), rect.right - (mlr * 2) - rect.left + (SettingsManager.Instance.GetIntValue("movex") + SettingsManager.Instance.GetIntValue("movew")), (rect.bottom - rect.top) - mub - mlr + (SettingsManager.Instance.GetIntValue("movey") + SettingsManager.Instance.GetIntValue("moveh"))) 'アクティブウィンドウのサイズに
                    ElseIf SettingsManager.Instance.GetValue("setmode") = "2" Then
                        ' Mode 2 uses the target's outer rect directly, plus the menu height.
                        ' Example with offsets 0, rect (200,150)-(1000,750) and mup 24: x 200, y
                        ' 126, width 800, height 624. Here movey is added to the top, while mode 1
                        ' subtracts it. Any other setmode value leaves the frame where it is.
                        SetDesktopBounds(rect.left - SettingsManager.Instance.GetIntValue("movex"), rect.top - mup + SettingsManager.Instance.GetIntValue("movey"), rect.right - rect.left + (SettingsManager.Instance.GetIntValue("movex") + SettingsManager.Instance.GetIntValue("movew")), rect.bottom - rect.top + mup + (SettingsManager.Instance.GetIntValue("movey") + SettingsManager.Instance.GetIntValue("moveh"))) 'アクティブウィンドウのサイズに(メニュー含)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' mousePoint is shared with the Panel2 handlers. Whichever control last received a left-button
    ''' press sets the grab point used by both MouseMove handlers.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        '左ボタンが押されている時は、マウスが押された時の位置を記憶する
        If (e.Button And System.Windows.Forms.MouseButtons.Left) = System.Windows.Forms.MouseButtons.Left Then
            mousePoint = New System.Drawing.Point(e.X, e.Y)
        End If
    End Sub

    ''' <summary>
    ''' Moves Panel2 by the cursor's offset from the grab point. Because the panel moves with the
    ''' cursor, e.X and e.Y stay close to mousePoint, so each event applies only the small step
    ''' since the last one. Example: grab at (10,10), next move at (14,9) shifts the panel 4 right
    ''' and 1 up.
    ''' </summary>
    Private Sub panel2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel2.MouseMove
        If (e.Button And System.Windows.Forms.MouseButtons.Left) = System.Windows.Forms.MouseButtons.Left Then

            With Panel2
                .Left += e.X - mousePoint.X
                .Top += e.Y - mousePoint.Y

            End With
        End If


    End Sub

    Private Sub panel2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel2.MouseDown

        '左ボタンが押されている時は、マウスが押された時の位置を記憶する
        If (e.Button And System.Windows.Forms.MouseButtons.Left) = System.Windows.Forms.MouseButtons.Left Then
            mousePoint = New System.Drawing.Point(e.X, e.Y)
        End If

    End Sub

    ''' <summary>
    ''' Same drag technique as Panel2, applied to the overlay picture. It relies on mousePoint
    ''' having been set by PictureBox1_MouseDown.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove

        If (e.Button And System.Windows.Forms.MouseButtons.Left) = System.Windows.Forms.MouseButtons.Left Then

            With PictureBox1
                .Left += e.X - mousePoint.X
                .Top += e.Y - mousePoint.Y

            End With
        End If

    End Sub

    ''' <summary>
    ''' Loads an image file into the overlay picture box. PictureBox1 is made visible even when the
    ''' dialog is cancelled, in which case it shows whatever image it already held, or none.
    ''' </summary>
    Private Sub キャプチャエリアに画像を表示するIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles キャプチャエリアに画像を表示するIToolStripMenuItem.Click

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' A Bitmap made from a file keeps that file open for as long as the image lives.
            ' The one it replaces is disposed.
            Dim old As Image = PictureBox1.Image
            PictureBox1.Image = New Bitmap(OpenFileDialog1.FileName)
            ' The old image is disposed only after the new one is assigned, so the picture box
            ' never refers to a disposed image.
            If old IsNot Nothing Then old.Dispose()

        End If

        PictureBox1.Visible = True

    End Sub


    ''' <summary>
    ''' Reuses the load handler, so changing the image follows exactly the same path, including the
    ''' open-file dialog.
    ''' </summary>
    Private Sub 画像を変えるCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 画像を変えるCToolStripMenuItem.Click
        キャプチャエリアに画像を表示するIToolStripMenuItem.PerformClick()
    End Sub

    Private Sub 画像を消すLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 画像を消すLToolStripMenuItem.Click
        ' Disposing before clearing releases the file handle held by a file-backed Bitmap; setting
        ' Image to Nothing afterwards keeps the box from painting a disposed image.
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = Nothing
        PictureBox1.Visible = False
    End Sub

    ''' <summary>
    ''' TopMost follows the item's Checked state as read when this handler runs. The two If blocks
    ''' cover both values, so the form always ends up matching the check mark.
    ''' </summary>
    Private Sub 常に最前面に表示するTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 常に最前面に表示するTToolStripMenuItem.Click

        If 常に最前面に表示するTToolStripMenuItem.Checked = True Then
            Me.TopMost = True
        End If

        If 常に最前面に表示するTToolStripMenuItem.Checked = False Then
            Me.TopMost = False
        End If

    End Sub

    Private Sub ウィンドウを透過するCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ウィンドウを透過するCToolStripMenuItem.Click
        ' Shown modally, then disposed. With VB default form instances, the next use of
        ' OpacitySettingForm gets a fresh form rather than the disposed one.
        OpacitySettingForm.ShowDialog()
        OpacitySettingForm.Dispose()
    End Sub


    ''' <summary>
    ''' One-shot delay for window continuous capture. It is armed by the start handler with the
    ''' renwaittime delay, starts the repeating Timer3 at the renzokukankaku interval, updates the
    ''' menus and then stops itself, so it fires only once per start.
    ''' </summary>
    Private Sub Timer7_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer7.Tick

        Timer3.Enabled = True
        Timer3.Interval = SettingsManager.Instance.GetValue("renzokukankaku") '連続キャプチャの撮影間隔でタイマーを設定
        Timer3.Start()

        連続キャプチャを停止TToolStripMenuItem.Visible = True
        連続キャプチャを停止SToolStripMenuItem.Visible = True
        連続キャプチャEToolStripMenuItem.Checked = True

        撮影枚数ToolStripMenuItem.Visible = True
        キャプチャCToolStripMenuItem.Enabled = False

        ' The counters are reset here, at the moment capture actually begins, not when the menu is
        ' clicked. filename starts from the stored renban number, and nokori and nokorikekka start
        ' at 1 and 0.
        filename = CInt(SettingsManager.Instance.GetValue("renban"))  '連番の開始番号をセット
        nokori = 1                   '連続キャプチャの残りの枚数
        nokorikekka = 0              '連続キャプチャの残りの枚数

        Timer7.Stop()
        Timer7.Enabled = False

    End Sub


    ''' <summary>
    ''' The checks run in a fixed order, and only the first failing one reports: folder, interval,
    ''' count, then the start-number range. Capture starts only when all four pass.
    ''' </summary>
    Private Sub 連続キャプチャEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 連続キャプチャEToolStripMenuItem.Click


        If SettingsManager.Instance.GetValue("renzokufolder") = "" Then
            MessageBox.Show("「保存先フォルダ」が設定されていないため、連続キャプチャを実行できません。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'キャンセル
        ElseIf CStr(SettingsManager.Instance.GetValue("renzokukankaku")) = "" Then
            MessageBox.Show("「連続キャプチャの撮影間隔」が設定されていないため、連続キャプチャを実行できません。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'キャンセル
        ElseIf CStr(SettingsManager.Instance.GetValue("renzokukaisu")) = "" Then
            MessageBox.Show("「連続キャプチャの撮影回数」が設定されていないためため、連続キャプチャを実行できません。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf SettingsManager.Instance.GetValue("renban") > 1000000 - SettingsManager.Instance.GetValue("renzokukaisu") Then
            Dim err As String = 1000000 - SettingsManager.Instance.GetValue("renzokukaisu")
            MessageBox.Show("「連番の開始番号」は、「連続キャプチャの撮影回数」を許容する数値にしてください。" + vbCrLf + _
                            "今回の場合 " + err + " 以下で設定してください。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Error)
                'キャンセル
        Else

            ' The grid is drawn before the confirmation prompt, so it is already showing while the
            ' user decides.
            griddraw(0, 1)                      'グリッド描画処理(グリッド線を表示)

            ' rdialog 1 asks for confirmation and rdialog 0 starts without asking. Any other value
            ' matches neither block, so nothing starts.
            If SettingsManager.Instance.GetValue("rdialog") = 1 Then

                Dim result As DialogResult = MessageBox.Show("連続キャプチャを開始してもよろしいですか？", "窓フォト", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                ' On No, setCapflag(True) is called and the handler returns before any timer is
                ' armed.
                If result = DialogResult.No Then
                    'No
                    setCapflag(True)
                    'キャンセル
                    Exit Sub

                ElseIf result = DialogResult.Yes Then
                    'Yes

                    If SettingsManager.Instance.GetValue("renkaku") = 1 Then
                        renzokuset.ShowDialog()
                    End If

                    ' renzokuset is disposed whether or not it was shown, so a later ShowDialog
                    ' gets a new default instance.
                    renzokuset.Dispose()

                    ' Checking Timer3 keeps a second start from re-arming the delay while a
                    ' capture run is already ticking.
                    If Timer3.Enabled = False Then
                        Timer7.Enabled = True
                        Timer7.Interval = CInt(SettingsManager.Instance.GetValue("renwaittime")) '呼び出し遅延設定値を適用
                        Timer7.Start()
                    End If
                End If
            End If


            If SettingsManager.Instance.GetValue("rdialog") = 0 Then

                If SettingsManager.Instance.GetValue("renkaku") = 1 Then
                    renzokuset.ShowDialog()
                End If
                renzokuset.Dispose()

                If Timer3.Enabled = False Then
                    Timer7.Enabled = True
                    Timer7.Interval = CInt(SettingsManager.Instance.GetValue("renwaittime")) '呼び出し遅延設定値を適用
                    Timer7.Start()
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Stops both the window timer (Timer3) and the desktop timer (Timer4), so this single handler
    ''' ends either kind of continuous capture.
    ''' </summary>
    Private Sub 連続キャプチャを停止SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 連続キャプチャを停止SToolStripMenuItem.Click

        Timer3.Stop()
        Timer3.Enabled = False
        Timer4.Stop()
        Timer4.Enabled = False
        連続キャプチャを停止TToolStripMenuItem.Visible = False

        ' With renkei 1, the number reached by filename is stored as the next start number, so
        ' numbering continues across runs. With renkei 0, filename is reloaded from the stored
        ' start number and the next run begins from it again.
        If SettingsManager.Instance.GetValue("renkei") = 1 Then
            SettingsManager.Instance.SetValue("renban", filename) '連番の開始番号をセット
        End If

        If SettingsManager.Instance.GetValue("renkei") = 0 Then
            filename = CInt(SettingsManager.Instance.GetValue("renban")) '連番の開始番号をセット
        End If

        連続キャプチャを停止SToolStripMenuItem.Visible = False
        連続キャプチャEToolStripMenuItem.Checked = False
        デスクトップ全体を連続キャプチャToolStripMenuItem.Checked = False
        ' These three lines return the form to a normal, visible state: shown in the taskbar, not
        ' minimized, at the stored opacity.
        Me.ShowInTaskbar = True
        Me.WindowState = FormWindowState.Normal
        ' sct is stored in tenths. For example, sct 8 gives Opacity 0.8.
        Me.Opacity = (SettingsManager.Instance.GetValue("sct") / 10) 'カレントのトランスぺアレンシーを再適用

        '全ダイアログをカレント設定で復元
        If 窓フォトコントローラCToolStripMenuItem.Checked = True Then
            ControlPanelForm.Show()
        End If

        If ピンPToolStripMenuItem.Checked = True Then
            PinListForm.Show()
        End If

        If 位置サイズ変更補助ボタンVToolStripMenuItem.Checked = True Then
            MoveResizeHandleForm.Show()
        End If

        撮影枚数ToolStripMenuItem.Visible = False
        キャプチャCToolStripMenuItem.Enabled = True

        ' griddraw(0, 0) is the counterpart of griddraw(0, 1) in the start handlers.
        griddraw(0, 0)                      'グリッド描画処理(グリッド線を削除)
        '----------'GIF作成
        If SettingsManager.Instance.GetValue("gifw") = 1 Then

            AnimatedGifForm.TextBox1.Text = SettingsManager.Instance.GetValue("renzokufolder")
            AnimatedGifForm.ShowDialog()
            AnimatedGifForm.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Desktop counterpart of Timer7_Tick. It starts Timer4 instead of Timer3 and checks the
    ''' desktop item. Unlike Timer7_Tick, it does not show the shot-count item or check the
    ''' window-capture item.
    ''' </summary>
    Private Sub Timer8_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer8.Tick

        Timer4.Enabled = True
        Timer4.Interval = SettingsManager.Instance.GetValue("renzokukankaku") '連続キャプチャの撮影間隔でタイマーを設定
        Timer4.Start()

        連続キャプチャを停止TToolStripMenuItem.Visible = True
        連続キャプチャを停止SToolStripMenuItem.Visible = True
        デスクトップ全体を連続キャプチャToolStripMenuItem.Checked = True

        キャプチャCToolStripMenuItem.Enabled = False

        filename = CInt(SettingsManager.Instance.GetValue("renban"))  '連番の開始番号をセット
        nokori = 1                   '連続キャプチャの残りの枚数
        nokorikekka = 0              '連続キャプチャの残りの枚数

        Timer8.Stop()
        Timer8.Enabled = False

    End Sub


    ''' <summary>
    ''' Same validation and start sequence as the window capture handler, but it arms Timer8, which
    ''' in turn starts Timer4. On No it simply returns, without calling setCapflag.
    ''' </summary>
    Private Sub デスクトップ全体を連続キャプチャToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles デスクトップ全体を連続キャプチャToolStripMenuItem.Click


        If SettingsManager.Instance.GetValue("renzokufolder") = "" Then
            MessageBox.Show("「保存先フォルダ」が設定されていないため、連続キャプチャを実行できません。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'キャンセル
        ElseIf CStr(SettingsManager.Instance.GetValue("renzokukankaku")) = "" Then
            MessageBox.Show("「連続キャプチャの撮影間隔」が設定されていないため、連続キャプチャを実行できません。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'キャンセル
        ElseIf CStr(SettingsManager.Instance.GetValue("renzokukaisu")) = "" Then
            MessageBox.Show("「連続キャプチャの撮影回数」が設定されていないためため、連続キャプチャを実行できません。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf SettingsManager.Instance.GetValue("renban") > 1000000 - SettingsManager.Instance.GetValue("renzokukaisu") Then
            Dim err As String = 1000000 - SettingsManager.Instance.GetValue("renzokukaisu")
            MessageBox.Show("「連番の開始番号」は、「連続キャプチャの撮影回数」を許容する数値にしてください。" + vbCrLf + _
                            "今回の場合 " + err + " 以下で設定してください。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Error)
                'キャンセル
        Else
            griddraw(0, 1)                      'グリッド描画処理(グリッド線を表示)

                        If SettingsManager.Instance.GetValue("rdialog") = 1 Then
                            Dim result As DialogResult = MessageBox.Show("連続キャプチャを開始してもよろしいですか？", "窓フォト", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                            If result = DialogResult.No Then

                    Exit Sub

                ElseIf result = DialogResult.Yes Then
                    'Yes
                    If SettingsManager.Instance.GetValue("renkaku") = 1 Then
                        renzokuset.ShowDialog()
                    End If
                    renzokuset.Dispose()

                    If Timer4.Enabled = False Then
                        Timer8.Enabled = True
                        ' Here the interval is assigned without CInt, so the setting value is
                        ' converted implicitly.
                        Timer8.Interval = SettingsManager.Instance.GetValue("renwaittime") '呼び出し遅延設定値を適用
                        Timer8.Start()
                    End If
                End If
            End If


            If SettingsManager.Instance.GetValue("rdialog") = 0 Then
                If SettingsManager.Instance.GetValue("renkaku") = 1 Then
                    renzokuset.ShowDialog()
                End If
                renzokuset.Dispose()
                If Timer4.Enabled = False Then
                    Timer8.Enabled = True
                    Timer8.Interval = SettingsManager.Instance.GetValue("renwaittime") '呼び出し遅延設定値を適用
                    Timer8.Start()
                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' Show is non-modal, so favwindow stays open while the main form remains usable.
    ''' </summary>
    Private Sub favreg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles favreg.Click
        favwindow.Show()

    End Sub

    ''' <summary>
    ''' Each of the thirty handlers fav0 to fav29 follows this pattern with its own index in the
    ''' keys. A stored width of 0 marks an empty slot, and the click is ignored. Otherwise the size
    ''' is applied first and then the desktop location. The keys use "Width" with a capital letter
    ''' but "height" in lowercase, so any code that writes these settings must use the same
    ''' spelling.
    ''' </summary>
    Private Sub fav0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav0.Click
        If SettingsManager.Instance.GetIntValue("favsize0Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize0Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize0height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos0x"), SettingsManager.Instance.GetIntValue("favpos0y"))
        End If
    End Sub

    Private Sub fav1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav1.Click
        If SettingsManager.Instance.GetIntValue("favsize1Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize1Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize1height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos1x"), SettingsManager.Instance.GetIntValue("favpos1y"))
        End If
    End Sub

    Private Sub fav2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav2.Click
        If SettingsManager.Instance.GetIntValue("favsize2Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize2Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize2height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos2x"), SettingsManager.Instance.GetIntValue("favpos2y"))
        End If
    End Sub

    Private Sub fav3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav3.Click
        If SettingsManager.Instance.GetIntValue("favsize3Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize3Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize3height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos3x"), SettingsManager.Instance.GetIntValue("favpos3y"))
        End If
    End Sub

    Private Sub fav4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav4.Click
        If SettingsManager.Instance.GetIntValue("favsize4Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize4Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize4height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos4x"), SettingsManager.Instance.GetIntValue("favpos4y"))
        End If
    End Sub

    Private Sub fav5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav5.Click
        If SettingsManager.Instance.GetIntValue("favsize5Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize5Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize5height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos5x"), SettingsManager.Instance.GetIntValue("favpos5y"))
        End If
    End Sub

    Private Sub fav6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav6.Click
        If SettingsManager.Instance.GetIntValue("favsize6Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize6Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize6height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos6x"), SettingsManager.Instance.GetIntValue("favpos6y"))
        End If
    End Sub

    Private Sub fav7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav7.Click
        If SettingsManager.Instance.GetIntValue("favsize7Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize7Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize7height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos7x"), SettingsManager.Instance.GetIntValue("favpos7y"))
        End If
    End Sub

    Private Sub fav8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav8.Click
        If SettingsManager.Instance.GetIntValue("favsize8Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize8Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize8height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos8x"), SettingsManager.Instance.GetIntValue("favpos8y"))
        End If
    End Sub

    Private Sub fav9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav9.Click
        If SettingsManager.Instance.GetIntValue("favsize9Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize9Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize9height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos9x"), SettingsManager.Instance.GetIntValue("favpos9y"))
        End If
    End Sub

    Private Sub fav10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav10.Click
        If SettingsManager.Instance.GetIntValue("favsize10Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize10Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize10height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos10x"), SettingsManager.Instance.GetIntValue("favpos10y"))
        End If
    End Sub

    Private Sub fav11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav11.Click
        If SettingsManager.Instance.GetIntValue("favsize11Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize11Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize11height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos11x"), SettingsManager.Instance.GetIntValue("favpos11y"))
        End If
    End Sub

    Private Sub fav12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav12.Click
        If SettingsManager.Instance.GetIntValue("favsize12Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize12Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize12height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos12x"), SettingsManager.Instance.GetIntValue("favpos12y"))
        End If

    End Sub

    Private Sub fav13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav13.Click
        If SettingsManager.Instance.GetIntValue("favsize13Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize13Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize13height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos13x"), SettingsManager.Instance.GetIntValue("favpos13y"))
        End If
    End Sub

    Private Sub fav14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav14.Click
        If SettingsManager.Instance.GetIntValue("favsize14Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize14Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize14height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos14x"), SettingsManager.Instance.GetIntValue("favpos14y"))
        End If
    End Sub

    Private Sub fav15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav15.Click
        If SettingsManager.Instance.GetIntValue("favsize15Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize15Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize15height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos15x"), SettingsManager.Instance.GetIntValue("favpos15y"))
        End If
    End Sub

    Private Sub fav16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav16.Click
        If SettingsManager.Instance.GetIntValue("favsize16Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize16Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize16height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos16x"), SettingsManager.Instance.GetIntValue("favpos16y"))
        End If
    End Sub

    Private Sub fav17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav17.Click
        If SettingsManager.Instance.GetIntValue("favsize17Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize17Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize17height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos17x"), SettingsManager.Instance.GetIntValue("favpos17y"))
        End If
    End Sub

    Private Sub fav18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav18.Click
        If SettingsManager.Instance.GetIntValue("favsize18Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize18Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize18height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos18x"), SettingsManager.Instance.GetIntValue("favpos18y"))
        End If
    End Sub

    Private Sub fav19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav19.Click
        If SettingsManager.Instance.GetIntValue("favsize19Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize19Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize19height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos19x"), SettingsManager.Instance.GetIntValue("favpos19y"))
        End If
    End Sub

    Private Sub fav20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav20.Click
        If SettingsManager.Instance.GetIntValue("favsize20Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize20Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize20height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos20x"), SettingsManager.Instance.GetIntValue("favpos20y"))
        End If
    End Sub

    Private Sub fav21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav21.Click
        If SettingsManager.Instance.GetIntValue("favsize21Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize21Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize21height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos21x"), SettingsManager.Instance.GetIntValue("favpos21y"))
        End If
    End Sub

    Private Sub fav22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav22.Click
        If SettingsManager.Instance.GetIntValue("favsize22Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize22Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize22height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos22x"), SettingsManager.Instance.GetIntValue("favpos22y"))
        End If
    End Sub

    Private Sub fav23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav23.Click
        If SettingsManager.Instance.GetIntValue("favsize23Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize23Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize23height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos23x"), SettingsManager.Instance.GetIntValue("favpos23y"))
        End If
    End Sub

    Private Sub fav24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav24.Click
        If SettingsManager.Instance.GetIntValue("favsize24Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize24Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize24height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos24x"), SettingsManager.Instance.GetIntValue("favpos24y"))
        End If
    End Sub

    Private Sub fav25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav25.Click
        If SettingsManager.Instance.GetIntValue("favsize25Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize25Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize25height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos25x"), SettingsManager.Instance.GetIntValue("favpos25y"))
        End If
    End Sub

    Private Sub fav26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav26.Click
        If SettingsManager.Instance.GetIntValue("favsize26Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize26Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize26height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos26x"), SettingsManager.Instance.GetIntValue("favpos26y"))
        End If
    End Sub

    Private Sub fav27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav27.Click
        If SettingsManager.Instance.GetIntValue("favsize27Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize27Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize27height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos27x"), SettingsManager.Instance.GetIntValue("favpos27y"))
        End If
    End Sub

    Private Sub fav28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav28.Click
        If SettingsManager.Instance.GetIntValue("favsize28Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize28Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize28height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos28x"), SettingsManager.Instance.GetIntValue("favpos28y"))
        End If
    End Sub

    Private Sub fav29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fav29.Click
        If SettingsManager.Instance.GetIntValue("favsize29Width") <> 0 Then
            Me.Width = SettingsManager.Instance.GetIntValue("favsize29Width")
            Me.Height = SettingsManager.Instance.GetIntValue("favsize29height")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("favpos29x"), SettingsManager.Instance.GetIntValue("favpos29y"))
        End If
    End Sub

    Private Sub ヘルプを見るCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ヘルプを見るCToolStripMenuItem.Click

        ' The manual is passed as a relative path, so where it is found depends on how
        ' ExternalLauncher resolves it against the current directory.
        ExternalLauncher.Open("manual\manual.pdf")
    End Sub

    Private Sub solsaviaのウェブサイトを開くToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles solsaviaのウェブサイトを開くToolStripMenuItem.Click

        '現在使われているブラウザでURLにアクセス
        ExternalLauncher.Open("http://www.vendor.example/")

    End Sub


    ''' <summary>
    ''' CreateParams is read when the window handle is created, so the WS_EX_TRANSPARENT extended
    ''' style is in effect from creation onward. Changing this override affects only handles created
    ''' afterwards.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' The flag is ORed into the base styles, so any extended styles already set by the
            ' base Form are kept.
            cp.ExStyle = cp.ExStyle Or WS_EX_TRANSPARENT
            Return cp
        End Get
    End Property


    ''' <summary>
    ''' Each tick centres MarkerFrameForm on the cursor while the tracking item is checked;
    ''' otherwise the tick does nothing.
    ''' </summary>
    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick

        If 枠の追尾ToolStripMenuItem.Checked = True Then

            Dim nx As Integer = Cursor.Position.X
            Dim ny As Integer = Cursor.Position.Y

            ' Width / 2 is a floating-point division, and the result is converted back to Integer
            ' with banker's rounding. Example: cursor X 400 and width 101 give 400 - 50.5 = 349.5,
            ' which rounds to 350.
            Dim xx As Integer = nx - MarkerFrameForm.Width / 2
            Dim yy As Integer = ny - MarkerFrameForm.Height / 2

            MarkerFrameForm.SetDesktopLocation(xx, yy)


        End If



    End Sub

End Class
