' Holds the main form's menu and timer handlers. Checkable menu items write 0 or 1 into
' SettingsManager and either mirror the state onto ControlPanelForm checkboxes or show and hide
' companion forms, while dialog items show a form modally and then dispose it. Clipboard capture
' is a chain: Timer5 polls the clipboard when clipCap is 1 and clicks the clipboard-capture item,
' which arms Timer2 with the waittime interval and sets AppStateStore.CaptureState to 9. Timer9
' runs the cursor-driven transparency toggle and raises the companion forms once per activation,
' using the transedflg and companionsRaised fields.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tracks whether Timer9 has already applied the transparent style, so the style is only
    ''' touched when the cursor region changes.
    ''' </summary>
    Private transedflg As Object
    Dim companionsRaised As Object

    'Windows フォーム デザイナーで必要です。

    Private Sub マウスカーソルもキャプチャするMToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles マウスカーソルもキャプチャするMToolStripMenuItem.Click
        If マウスカーソルもキャプチャするMToolStripMenuItem.Checked = True Then
            ' The setting and ControlPanelForm's CheckBox2 are written together, so both always
            ' show the same state after this menu is clicked.
            SettingsManager.Instance.SetValue("cursor", 1)

            ControlPanelForm.CheckBox2.Checked = True
        Else
            SettingsManager.Instance.SetValue("cursor", 0)

            ControlPanelForm.CheckBox2.Checked = False
        End If
    End Sub

    Private Sub activationAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles activationAToolStripMenuItem.Click
        If activationAToolStripMenuItem.Checked = True Then

            ' Same pattern as the cursor item, but for the activewindow setting and CheckBox1.
            SettingsManager.Instance.SetValue("activewindow", 1)

            ControlPanelForm.CheckBox1.Checked = True
        Else
            SettingsManager.Instance.SetValue("activewindow", 0)

            ControlPanelForm.CheckBox1.Checked = False
        End If
    End Sub

    Private Sub 削除ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 削除ToolStripMenuItem.Click
        FavoriteDeleteForm.ShowDialog()
        ' Disposing the default instance after the modal dialog closes means the next access to
        ' FavoriteDeleteForm builds a new one, starting from fresh state.
        FavoriteDeleteForm.Dispose()
    End Sub

    Private Sub キャプチャエリアの範囲指定ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles キャプチャエリアの範囲指定ToolStripMenuItem.Click

        ManualSizeForm.Show()

    End Sub

    Private Sub DebugModeToolStripMenuItem1_CheckStateChanged(sender As Object, e As EventArgs) Handles DebugModeToolStripMenuItem1.CheckStateChanged
        If DebugModeToolStripMenuItem1.Checked = True Then
            ' The debugmode setting is saved before DebugModeForm opens or closes, so it matches
            ' the menu check even if showing the form fails.
            SettingsManager.Instance.SetValue("debugmode", 1)

            Call DebugModeForm.Show()
        Else
            SettingsManager.Instance.SetValue("debugmode", 0)

            Call DebugModeForm.Close()
        End If
    End Sub

    Private Sub 枠の追尾ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 枠の追尾ToolStripMenuItem.Click
        If 枠の追尾ToolStripMenuItem.Checked Then
            枠の追尾ToolStripMenuItem.Text = "枠の追尾(有効)"
        Else
            枠の追尾ToolStripMenuItem.Text = "枠の追尾(無効)"
        End If
    End Sub

    Private Sub 開くToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 開くToolStripMenuItem.Click
        ' Restoring the main window also restores each companion form whose menu item is checked;
        ' unchecked ones stay hidden.
        Me.Show()

        If ピンPToolStripMenuItem.Checked = True Then
            PinListForm.Show()
        End If

        If 窓フォトコントローラCToolStripMenuItem.Checked = True Then
            ControlPanelForm.Show()
        End If

        If 位置サイズ変更補助ボタンVToolStripMenuItem.Checked = True Then
            MoveResizeHandleForm.Show()
        End If

    End Sub

    Private Sub 設定ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 設定ToolStripMenuItem.Click, 設定SToolStripMenuItem.Click
        SettingsForm.ShowDialog()
        SettingsForm.Dispose()

        ' Hotkeys are registered again against this form's handle once the settings dialog has
        ' closed, so the new registration follows whatever that dialog left behind.
        Call HotkeyManager.Instance.Register(Me.Handle)
    End Sub

    Private Sub 終了ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 終了ToolStripMenuItem.Click, 終了XToolStripMenuItem.Click
        ' _endFlg is set before Close, so it is already True while the form is closing.
        _endFlg = True
        Me.Close()
    End Sub

    Private Sub GIFアニメーションの作成NToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GIFアニメーションの作成NToolStripMenuItem.Click

        AnimatedGifForm.ShowDialog()
        AnimatedGifForm.Dispose()

    End Sub

    Private Sub 連続キャプチャを停止TToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 連続キャプチャを停止TToolStripMenuItem.Click
        ' The form is made visible before the stop is delegated to the other stop item's handler.
        Me.Visible = True
        連続キャプチャを停止SToolStripMenuItem.PerformClick()
    End Sub

    Private Sub 窓フォトコントローラを表示MToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 窓フォトコントローラを表示MToolStripMenuItem.Click
        窓フォトコントローラCToolStripMenuItem.PerformClick()
    End Sub

    ' capflag records that a capture has finished; capflg, tested by the timers, is a separate flag.
    Dim capflag As Boolean = True

    Public Function getCapflag() As Boolean
        Return capflag
    End Function

    Public Sub setCapflag(flag As Boolean)
        capflag = flag
    End Sub

    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        ' The clipboard is polled only while clipCap is 1. Every tick that finds a bitmap triggers
        ' the capture item.
        If SettingsManager.Instance.GetIntValue("clipCap") = 1 Then
            Dim ido As IDataObject = Nothing
            Try
                ' Clipboard access can throw when another process holds the clipboard. The
                ' exception is swallowed and ido stays Nothing, so this tick does nothing.
                ido = Clipboard.GetDataObject()
            Catch ex As Exception
                ' 例外が発生した場合は、スルーする
            End Try

            If Not ido Is Nothing AndAlso ido.GetDataPresent(DataFormats.Bitmap) Then
                クリップボードキャプチャLToolStripMenuItem.PerformClick()
            End If

        End If

    End Sub

    Private Sub クリップボードキャプチャLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles クリップボードキャプチャLToolStripMenuItem.Click
        ' Only an autosave value of 2 is rewritten, to 1. Other values are left alone.
        If SettingsManager.Instance.GetIntValue("autosave") = 2 Then
            SettingsManager.Instance.SetValue("autosave", 1)
        End If


        Dim ido As IDataObject = Nothing
        Try
            ido = Clipboard.GetDataObject()
        Catch ex As Exception
            ' 例外が発生した場合は、スルーする
        End Try

        If Not ido Is Nothing AndAlso ido.GetDataPresent(DataFormats.Bitmap) Then
            stcheck = False

            ' The capture is not taken here. The handler resets stcheck, redraws the grid, and
            ' leaves the capture to Timer2 once the wait has passed.
            griddraw(0, 1)

            Timer2.Enabled = True
            ' waittime must convert to a positive integer, because Timer.Interval rejects values
            ' below 1.
            Timer2.Interval = SettingsManager.Instance.GetValue("waittime")
            待機時間ToolStripMenuItem.Visible = True
            待機時間ToolStripMenuItem.Text = "まもなくキャプチャします"

            ' State 9 is set just before Timer2 starts, so its tick sees this capture state.
            AppStateStore.CaptureState = 9
            Timer2.Start()
        End If
    End Sub

    Private Sub クリップボードキャプチャLToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles クリップボードキャプチャLToolStripMenuItem1.Click
        クリップボードキャプチャLToolStripMenuItem.PerformClick()
    End Sub

    Private Sub アカウント設定ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles アカウント設定ToolStripMenuItem.Click
        ' A new SettingsForm instance is shown modeless, and ServerSetting is called on it only
        ' after Show.
        Dim sf As New SettingsForm

        sf.Show()

        sf.ServerSetting()

    End Sub

    Private Sub solsaviaクラウドのサイトへアクセスToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles solsaviaクラウドのサイトへアクセスToolStripMenuItem.Click, ワンタッチソフトクラウドのサイトへアクセスToolStripMenuItem.Click

        ExternalLauncher.Open("https://cloud.vendor.example/")

    End Sub

    Private Sub 窓フォトとsolsaviaクラウドでできることToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 窓フォトとsolsaviaクラウドでできることToolStripMenuItem.Click, 窓フォトとワンタッチソフトクラウドでできることToolStripMenuItem.Click
        ExternalLauncher.Open("https://cloud.vendor.example/doc/valrevo.php")
    End Sub

    Private Sub 位置サイズ変更補助ボタンVToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 位置サイズ変更補助ボタンVToolStripMenuItem.Click
        ' Two separate checks rather than If/Else: checked saves 1 and shows the helper form,
        ' unchecked saves 0 and hides it.
        If 位置サイズ変更補助ボタンVToolStripMenuItem.Checked = True Then
            SettingsManager.Instance.SetValue("hojoButton", 1)

            MoveResizeHandleForm.Show()
        End If

        If 位置サイズ変更補助ボタンVToolStripMenuItem.Checked = False Then
            SettingsManager.Instance.SetValue("hojoButton", 0)

            MoveResizeHandleForm.Hide()
        End If
    End Sub

    Private Sub Timer9_Tick(sender As Object, e As EventArgs) Handles Timer9.Tick
        'マウス操作でそこが透過したりする処理
        Dim srect As Rectangle
        Dim prect As Rectangle
        Dim drect As Rectangle

        ' Panel1, PictureBox1 and Panel2 are converted to screen coordinates so they can be
        ' compared with Cursor.Position.
        srect = Panel1.RectangleToScreen(Panel1.ClientRectangle)
        drect = PictureBox1.RectangleToScreen(PictureBox1.ClientRectangle)
        prect = Panel2.RectangleToScreen(Panel2.ClientRectangle)
        Dim p As Point = Cursor.Position

        ' The cursor must be inside Panel1, with a 2-pixel margin on the right and bottom, and not
        ' over a visible PictureBox1 or Panel2. Example: with srect X=100 and Width=50, X values
        ' 100 to 148 qualify.
        If (p.X >= srect.X And p.X <= srect.X + srect.Width - 2) And (p.Y >= srect.Y And p.Y <= srect.Y + srect.Height - 2) And
            Not (((p.X >= drect.X And p.X <= drect.X + drect.Width And p.Y >= drect.Y And p.Y <= drect.Y + drect.Height) And PictureBox1.Visible = True) Or
                ((p.X >= prect.X And p.X <= prect.X + prect.Width And p.Y >= prect.Y And p.Y <= prect.Y + prect.Height) And Panel2.Visible = True)) Then
            If transedflg = False Then
                ' The transparent extended style is applied only on the change into the region,
                ' guarded by transedflg, and then UpdateStyles is called.
                WS_EX_TRANSPARENT = &H20

                CreateParams.ExStyle = CreateParams.ExStyle Or WS_EX_TRANSPARENT

                Me.UpdateStyles()

                transedflg = True
                If DebugModeToolStripMenuItem1.Checked Then
                    DebugModeForm.Label4.Text = p.X.ToString + "," + p.Y.ToString
                    DebugModeForm.Label5.Text = "透過"
                End If

            End If
        Else
            ' Leaving the region resets transedflg and, in debug mode, shows the cursor position
            ' with the non-transparent label.
            If transedflg = True Then
                WS_EX_TRANSPARENT = &H0

                CreateParams.ExStyle = CreateParams.ExStyle Or WS_EX_TRANSPARENT

                Me.UpdateStyles()

                transedflg = False
                If DebugModeToolStripMenuItem1.Checked Then
                    DebugModeForm.Label4.Text = p.X.ToString + "," + p.Y.ToString
                    DebugModeForm.Label5.Text = "非透過"
                End If
            End If
        End If

        ' companionsRaised lets the companion windows be raised once each time this form becomes
        ' active. It resets only when no form of this application is active.
        If Form.ActiveForm IsNot Nothing Then
            ' Form.ToString includes the form's full type name, so this test matches only when the
            ' active form is this MainForm type.
            If Form.ActiveForm.ToString.Contains("valrevo.MainForm") Then
                If companionsRaised = False Then
                    If 窓フォトコントローラCToolStripMenuItem.Checked Then
                        ' Each checked companion is activated first and Me last, so the main form
                        ' ends up active and in front.
                        ControlPanelForm.Activate()
                    End If

                    If ピンPToolStripMenuItem.Checked Then
                        PinListForm.Activate()
                    End If

                    If 位置サイズ変更補助ボタンVToolStripMenuItem.Checked Then
                        MoveResizeHandleForm.Activate()
                    End If

                    Me.Activate()
                    companionsRaised = True
                End If
            End If
        Else
            ' Any other application taking focus clears the flag, so the companions are raised
            ' again the next time this form becomes active.
            companionsRaised = False
        End If

    End Sub

    Private Sub solsaviaクラウドアカウント作成NToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles solsaviaクラウドアカウント作成NToolStripMenuItem.Click

        CloudAccountForm.ShowDialog()
        CloudAccountForm.Dispose()

    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block makes sure the base Dispose runs even if disposing components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
