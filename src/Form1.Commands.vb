' Menu and timer handlers for the main window. Menu clicks either change settings through
' setwrite, mirror check marks into the contr form's check boxes, or open helper forms (modal ones
' are disposed once closed). Some items just forward to another item through PerformClick so that
' both share one handler. Timer5 polls the clipboard and starts the same capture path as the
' clipboard menu item, which arms Timer2. Timer9 tracks the cursor against Panel1 to switch the
' transparency state, and brings the helper windows forward when this form becomes active.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "デザイナで編集するコントロール"
#End Region


    ''' <summary>
    ''' Paints the menu strip and saves the colour under "menucol" as the HTML string from
    ''' ColorTranslator, so the stored value is text rather than a Color.
    ''' </summary>
    Private Sub 赤ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        MenuStrip1.BackColor = System.Drawing.Color.Red
        setwrite("menucol", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Red))
    End Sub

    Private Sub 青ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        MenuStrip1.BackColor = System.Drawing.Color.Blue
        setwrite("menucol", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Blue))
    End Sub

    Private Sub 黄ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        MenuStrip1.BackColor = System.Drawing.Color.Yellow
        setwrite("menucol", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Yellow))
    End Sub

    ''' <summary>
    ''' Copies the menu check state into contr.CheckBox2, so the menu and the controller form show
    ''' the same setting.
    ''' </summary>
    Private Sub マウスカーソルもキャプチャするMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles マウスカーソルもキャプチャするMToolStripMenuItem.Click

        If (マウスカーソルもキャプチャするMToolStripMenuItem.Checked = True) Then
            contr.CheckBox2.Checked = True
        Else
            contr.CheckBox2.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Does the same as the cursor-capture item, but for contr.CheckBox1.
    ''' </summary>
    Private Sub activationAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles activationAToolStripMenuItem.Click
        If (activationAToolStripMenuItem.Checked = True) Then
            contr.CheckBox1.Checked = True
        Else
            contr.CheckBox1.Checked = False

        End If
    End Sub

    Private Sub 削除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 削除ToolStripMenuItem.Click

        ' ShowDialog blocks until the dialog closes, and only then is it disposed. Because this is
        ' the VB default instance, the next access builds a fresh form.
        favdelwindow.ShowDialog()

        favdelwindow.Dispose()

    End Sub

    Private Sub キャプチャエリアの範囲指定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles キャプチャエリアの範囲指定ToolStripMenuItem.Click
        ' Modeless, so the main window stays usable while the range is set.
        manualset.Show()

    End Sub

    Private Sub DebugModeToolStripMenuItem1_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DebugModeToolStripMenuItem1.CheckStateChanged

        If (DebugModeToolStripMenuItem1.Checked = True) Then
            ' Close on the default instance disposes it, and the next Show creates a new one, so
            ' each debug session starts with fresh labels.
            debugmode.Show()

        Else
            debugmode.Close()

        End If

    End Sub

    Private Sub 枠の追尾ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 枠の追尾ToolStripMenuItem.Click

        ' Only the label changes here; other code reads the Checked state itself.
        If (枠の追尾ToolStripMenuItem.Checked = True) Then
            枠の追尾ToolStripMenuItem.Text = "枠の追尾(有効)"
        Else
            枠の追尾ToolStripMenuItem.Text = "枠の追尾(無効)"

        End If

    End Sub

#Region "その他"

    Private Sub 開くToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 開くToolStripMenuItem.Click

        ' Shows the main form again, then only the helper windows whose menu items are checked.
        Me.Show()
        If (ピンPToolStripMenuItem.Checked = True) Then
            pin.Show()
        End If

        If (窓フォトコントローラCToolStripMenuItem.Checked = True) Then
            contr.Show()
        End If

        If (位置サイズ変更補助ボタンVToolStripMenuItem.Checked = True) Then
            moveWindow.Show()
        End If

    End Sub

    Private Sub 設定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 設定ToolStripMenuItem.Click

        ' Modal settings dialog, disposed after closing like the other dialogs.
        settingwindow.ShowDialog()
        settingwindow.Dispose()

    End Sub


    Private Sub 終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem.Click
        endFlg = True   '終了ボタンのクリック。endFlgをtrueに
        Close()         'フォーム閉じる

    End Sub

    Private Sub GIFアニメーションの作成NToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GIFアニメーションの作成NToolStripMenuItem.Click
        makeGifWindow.ShowDialog()
        makeGifWindow.Dispose()
    End Sub

    Private Sub 連続キャプチャを停止TToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 連続キャプチャを停止TToolStripMenuItem.Click
        ' Makes the form visible before forwarding to the S item, so the stop logic runs with the
        ' window shown.
        Me.Visible = True

        連続キャプチャを停止SToolStripMenuItem.PerformClick()

    End Sub

    ''' <summary>
    ''' Forwards to the controller item so that both entries share one toggle handler.
    ''' </summary>
    Private Sub 窓フォトコントローラを表示MToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 窓フォトコントローラを表示MToolStripMenuItem.Click
        窓フォトコントローラCToolStripMenuItem.PerformClick()

    End Sub
#End Region

    Public Function getCapflag() As Boolean
        ' Accessor pair so other forms can read and set capflag.
        Return capflag
    End Function

    '引数flagが設定される
    Public Sub setCapflag(ByVal flag As Boolean)

        capflag = flag
    End Sub


    'クリップボードキャプチャをする
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick

        ' setload returns the stored setting; only the value 1 enables polling. Each tick that
        ' finds a bitmap starts a capture through the shared menu handler.
        If (setload("clipCap") = 1) Then
            If Clipboard.GetDataObject.GetDataPresent(DataFormats.Bitmap) = True Then
                クリップボードキャプチャLToolStripMenuItem.PerformClick()

            End If
        End If
    End Sub


    Private Sub クリップボードキャプチャLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles クリップボードキャプチャLToolStripMenuItem.Click

        ' Turns autosave setting 2 into 1 before a clipboard capture.
        If (setload("autosave") = "2") Then
            setwrite("autosave", 1)
        End If


        'クリップボードキャプチャ

        If Clipboard.GetDataObject.GetDataPresent(DataFormats.Bitmap) = True Then
            ' クリップボードCopy成功
            stcheck = False
            ' Resets stcheck and redraws the grid before the delayed capture starts.
            griddraw(0, 1)
            Timer2.Enabled = True

            ' The wait time is read from settings on every capture, so a changed value applies to
            ' the next one.
            Timer2.Interval = setload("waittime")
            待機時間ToolStripMenuItem.Visible = True
            待機時間ToolStripMenuItem.Text = "まもなくキャプチャします"
            dummy.Label3.Text = 9
            Timer2.Start()

        End If

    End Sub

    Private Sub クリップボードキャプチャLToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles クリップボードキャプチャLToolStripMenuItem1.Click
        クリップボードキャプチャLToolStripMenuItem.PerformClick()

    End Sub

    Private Sub アカウント設定ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles アカウント設定ToolStripMenuItem.Click
        ' Uses a new instance instead of the default one, and calls ServerSetting after Show, once
        ' the form's controls exist.
        Dim setw As New settingwindow
        setw.Show()
        setw.ServerSetting()
    End Sub

    Private Sub solsaviaクラウドのサイトへアクセスToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles solsaviaクラウドのサイトへアクセスToolStripMenuItem.Click
        ' Process.Start with a URL opens it through the shell in the default browser.
        System.Diagnostics.Process.Start("https://cloud.vendor.example/")

    End Sub

    Private Sub 窓フォトとsolsaviaクラウドでできることToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 窓フォトとsolsaviaクラウドでできることToolStripMenuItem.Click
        System.Diagnostics.Process.Start("https://cloud.vendor.example/doc/valrevo.php")

    End Sub

    Private Sub 位置サイズ変更補助ボタンVToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 位置サイズ変更補助ボタンVToolStripMenuItem.Click
        ' Two separate checks: one shows and one hides the window, depending on the Checked state
        ' after the click.
        If 位置サイズ変更補助ボタンVToolStripMenuItem.Checked = True Then
            moveWindow.Show()
        End If
        If 位置サイズ変更補助ボタンVToolStripMenuItem.Checked = False Then
            moveWindow.Hide()

        End If

    End Sub

    Private Sub Timer9_Tick(sender As Object, e As EventArgs) Handles Timer9.Tick


        ' All three rectangles are in screen coordinates, so they can be compared directly with
        ' Cursor.Position.
        Dim gr As Rectangle = Panel1.RectangleToScreen(Panel1.ClientRectangle)
        Dim pic As Rectangle = PictureBox1.RectangleToScreen(PictureBox1.ClientRectangle)
        Dim pan As Rectangle = Panel2.RectangleToScreen(Panel2.ClientRectangle)

        Dim p = Cursor.Position

        ' The cursor must be inside Panel1, with the last two pixels on the right and bottom
        ' excluded, and not over a visible PictureBox1 or Panel2. For example, with Panel1 at
        ' X=100 and Width=300, X from 100 to 398 qualifies.
        If _
            (p.X >= gr.X And p.X <= gr.X + gr.Width - 2) And
              (p.Y >= gr.Y And p.Y <= gr.Y + gr.Height - 2) And
              Not ((p.X >= pic.X And p.X <= pic.X + pic.Width And
              p.Y >= pic.Y And p.Y <= pic.Y + pic.Height And PictureBox1.Visible = True) Or
             (p.X >= pan.X And p.X <= pan.X + pan.Width And
              p.Y >= pan.Y And p.Y <= pan.Y + pan.Height And Panel2.Visible = True)) Then    '透過
            ' transedflg limits the style update to changes of state, so UpdateStyles is not
            ' called on every tick.
            If transedflg = False Then
                WS_EX_TRANSPARENT = &H20    ' WS_EX_TRANSPARENT

                Me.CreateParams.ExStyle = Me.CreateParams.ExStyle Or WS_EX_TRANSPARENT

                Me.UpdateStyles()

                transedflg = True

                If DebugModeToolStripMenuItem1.Checked = True Then
                    ' The debug labels show the cursor position and the state just switched to.
                    debugmode.Label4.Text = p.X.ToString + "," + p.Y.ToString
                    debugmode.Label5.Text = "透過"
                End If
            End If
        Else
            If transedflg = True Then
                WS_EX_TRANSPARENT = &H0

                Me.CreateParams.ExStyle = Me.CreateParams.ExStyle Or WS_EX_TRANSPARENT

                Me.UpdateStyles()

                transedflg = False

                If DebugModeToolStripMenuItem1.Checked = True Then
                    debugmode.Label4.Text = p.X.ToString + "," + p.Y.ToString
                    debugmode.Label5.Text = "非透過"

                End If

            End If
        End If


        ' Form.ActiveForm is Nothing while another application has focus. companionsRaised resets
        ' then, so the helper windows are raised again the next time this form is activated.
        If Form.ActiveForm IsNot Nothing Then

            ' Form.ToString gives the type's full name followed by its text, so this matches any
            ' Form1 instance whatever its title.
            If Form.ActiveForm.ToString.Contains("valrevo.Form1") = True Then
                ' companionsRaised stops a loop. Me.Activate keeps this form active, and without the
                ' flag every tick would reactivate all helpers again.
                If companionsRaised = False Then
                    ' Only helpers whose menu items are checked are activated.
                    If 窓フォトコントローラCToolStripMenuItem.Checked = True Then
                        contr.Activate()
                    End If
                    If ピンPToolStripMenuItem.Checked = True Then
                        pin.Activate()
                    End If
                    If 位置サイズ変更補助ボタンVToolStripMenuItem.Checked = True Then
                        moveWindow.Activate()
                    End If
                    Me.Activate()

                    companionsRaised = True
                End If
            End If
        Else
            companionsRaised = False
        End If

    End Sub

    Private Sub solsaviaクラウドアカウント作成NToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles solsaviaクラウドアカウント作成NToolStripMenuItem.Click
        ' Modal dialog, disposed after closing.
        autoserverservice.ShowDialog()
        autoserverservice.Dispose()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base Dispose runs even if disposing components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
