' Runs the main capture window, whose blue client area is made see-through so that the screen
' behind Panel1 is what gets captured. Main starts the form. MainForm_Load builds the capture
' service, applies stored settings through runrefresh, and starts a 250 ms timer that remembers
' the last foreground window belonging to another program. Captures start from menu items, which
' global hotkeys arriving in WndProc also click. Those handlers hide the grid, give focus back to
' the remembered window, record the capture kind in AppStateStore.CaptureState and start Timer2
' with the configured wait. Each new window handle is pushed to AppStateStore, and hotkeys are
' registered again against it.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Only FormClosing reads this flag; while it is False and closeTask is "1", a user close sends
    ''' the form to the tray instead of closing it.
    ''' </summary>
    Private _endFlg As Boolean = False
    Private ReadOnly _soundService As New SoundService()

    Public Sub New()
        InitializeComponent()
    End Sub

    <STAThread>
    Public Shared Sub Main()
        ' The handler detaches itself the first time the application goes idle, so it runs at most
        ' once.
        AddHandler Application.Idle, AddressOf Application_Idle
        ' The form's default instance is passed as the main form, so closing it ends the message
        ' loop.
        Application.Run(MainForm)
    End Sub

    Private Shared Sub Application_Idle(ByVal sender As Object, ByVal e As EventArgs)
        RemoveHandler Application.Idle, AddressOf Application_Idle
    End Sub

    ''' <summary>
    ''' The grid appears only when fce is 0 and at least one of these holds: the grid menu item is
    ''' checked, the grid setting is 1, or opt is 1. Any call with fce 1, as the capture handlers
    ''' make, hides the grid so it does not end up in the picture.
    ''' </summary>
    Private Sub griddraw(ByVal opt, ByVal fce)
        If (fce = 0) AndAlso (グリッドGToolStripMenuItem.Checked OrElse
                              SettingsManager.Instance.GetValue("grid") = 1 OrElse opt = 1) Then
            ' The stored size picks both the background image and the matching radio button; for
            ' example, 30 gives grid_30 and RadioButton3. A size outside these cases leaves the
            ' current background unchanged, but Panel2 is still shown.
            Select Case SettingsManager.Instance.GetValue("gridsize")
                Case 10
                    Panel1.BackgroundImage = My.Resources.grid
                    RadioButton1.Checked = True
                Case 20
                    Panel1.BackgroundImage = My.Resources.grid_20
                    RadioButton2.Checked = True
                Case 30
                    Panel1.BackgroundImage = My.Resources.grid_30
                    RadioButton3.Checked = True
                Case 40
                    Panel1.BackgroundImage = My.Resources.grid_40
                    RadioButton4.Checked = True
                Case 50
                    Panel1.BackgroundImage = My.Resources.grid_50
                    RadioButton5.Checked = True
                Case 100
                    Panel1.BackgroundImage = My.Resources.grid_100
                    RadioButton6.Checked = True
                Case 0
                    Panel1.BackgroundImage = My.Resources.grid_hide
                    RadioButton7.Checked = True
            End Select
            Panel2.Visible = True
        Else
            Panel1.BackgroundImage = My.Resources.grid_hide
            Panel2.Visible = False
        End If
    End Sub

    Public Sub runrefresh()
        ' The preview and Panel2 are cleared first, so a refresh always starts from an empty frame
        ' before settings are applied.
        Panel2.Visible = False
        PictureBox1.Image = Nothing
        PictureBox1.Visible = False
        MenuStrip1.BackColor = ColorTranslator.FromHtml(SettingsManager.Instance.GetValue("menucol"))

        '自動保存の処理１回分保存を戻す
        If (SettingsManager.Instance.GetIntValue("autosave") = 2) Then
            SettingsManager.Instance.SetValue("autosave", 1)
        End If

        ' A stored version other than 11 rewrites every key below with its default, so user
        ' choices kept under these keys are lost too. Keys set elsewhere, such as the end position
        ' or markcomment, are not touched here.
        If SettingsManager.Instance.GetValue("SETTING_VERSION") <> 11 Then
            SettingsManager.Instance.SetValue("SETTING_VERSION", 11)
            SettingsManager.Instance.SetValue("menucol", ColorTranslator.ToHtml(Color.WhiteSmoke))
            SettingsManager.Instance.SetValue("gridsize", 20)
            SettingsManager.Instance.SetValue("sct", 10)
            SettingsManager.Instance.SetValue("waittime", 50)
            SettingsManager.Instance.SetValue("cursor", 0)
            SettingsManager.Instance.SetValue("activewindow", 0)
            SettingsManager.Instance.SetValue("rehandle", 0)
            SettingsManager.Instance.SetValue("wtop", 1)
            SettingsManager.Instance.SetValue("autofilename", 1)
            SettingsManager.Instance.SetValue("clpcopy", 0)
            SettingsManager.Instance.SetValue("showsdialog", 0)
            SettingsManager.Instance.SetValue("autosave", 0)
            SettingsManager.Instance.SetValue("rdialog", 0)
            SettingsManager.Instance.SetValue("enpo", 0)
            SettingsManager.Instance.SetValue("renkei", 1)
            SettingsManager.Instance.SetValue("akawaku", 0)
            SettingsManager.Instance.SetValue("madocon", 1)
            SettingsManager.Instance.SetValue("pin", 0)
            SettingsManager.Instance.SetValue("grid", 0)
            SettingsManager.Instance.SetValue("setmode", 1)
            SettingsManager.Instance.SetValue("dialogclose", 1)
            SettingsManager.Instance.SetValue("defaultfolder", "")
            SettingsManager.Instance.SetValue("defaulttype", "PNG形式")
            SettingsManager.Instance.SetValue("renzokufolder", "")
            SettingsManager.Instance.SetValue("renzokutype", "PNG形式")
            SettingsManager.Instance.SetValue("renzokukankaku", 1000)
            SettingsManager.Instance.SetValue("renzokukaisu", 10)
            SettingsManager.Instance.SetValue("settouji", "ren")
            SettingsManager.Instance.SetValue("renban", 0)
            SettingsManager.Instance.SetValue("movex", 0)
            SettingsManager.Instance.SetValue("movey", 0)
            SettingsManager.Instance.SetValue("movew", 0)
            SettingsManager.Instance.SetValue("moveh", 0)
            SettingsManager.Instance.SetValue("fnametemp", "[年][月][日][時][分][秒]")
            SettingsManager.Instance.SetValue("debugmode", 0)
            SettingsManager.Instance.SetValue("soundfile", "サウンド1")
            SettingsManager.Instance.SetValue("rensoundif", 5000)
            SettingsManager.Instance.SetValue("renpopupif", 5000)
            SettingsManager.Instance.SetValue("renkaku", 0)
            SettingsManager.Instance.SetValue("rensound", 0)
            SettingsManager.Instance.SetValue("renpopup", 0)
            SettingsManager.Instance.SetValue("popup", 0)
            SettingsManager.Instance.SetValue("prtemu", 0)
            SettingsManager.Instance.SetValue("jpgquality", 100)
            SettingsManager.Instance.SetValue("gifw", 0)
            SettingsManager.Instance.SetValue("renwaittime", 1000)
            SettingsManager.Instance.SetValue("focuscont", 1)
            SettingsManager.Instance.SetValue("contrp", 1)
            SettingsManager.Instance.SetValue("pinp", 1)
            SettingsManager.Instance.SetValue("AccessKey", "")
            SettingsManager.Instance.SetValue("AccessToken", "")
            SettingsManager.Instance.SetValue("autoserver", "0")
            SettingsManager.Instance.SetValue("hojoButton", "1")
            SettingsManager.Instance.SetValue("closeTask", "0")
            SettingsManager.Instance.SetValue("fnameCount", "0")
            SettingsManager.Instance.SetValue("tushow", "0")
            SettingsManager.Instance.SetValue("runTask", "0")
            SettingsManager.Instance.SetValue("TweetWindow", "0")
            SettingsManager.Instance.SetValue("AutoServerUrlCopy", "0")
            SettingsManager.Instance.SetValue("AutoServerPublic", "0")

        End If

        If SettingsManager.Instance.GetValue("debugmode") = 1 Then
            DebugModeForm.Show()
        End If

        ' Each window setting is tested against both 1 and 0, so any other stored value leaves the
        ' menu check and the window as they were.
        If SettingsManager.Instance.GetValue("madocon") = 1 Then
            窓フォトコントローラCToolStripMenuItem.Checked = True
            ControlPanelForm.Show()
        End If
        If SettingsManager.Instance.GetValue("madocon") = 0 Then
            窓フォトコントローラCToolStripMenuItem.Checked = False
            ControlPanelForm.Hide()
        End If

        If SettingsManager.Instance.GetValue("pin") = 1 Then
            ピンPToolStripMenuItem.Checked = True
            PinListForm.Show()
        End If
        If SettingsManager.Instance.GetValue("pin") = 0 Then
            ピンPToolStripMenuItem.Checked = False
            PinListForm.Hide()
        End If

        If SettingsManager.Instance.GetIntValue("hojoButton") = 1 Then
            位置サイズ変更補助ボタンVToolStripMenuItem.Checked = True
            MoveResizeHandleForm.Show()
        End If
        If SettingsManager.Instance.GetIntValue("hojoButton") = 0 Then
            位置サイズ変更補助ボタンVToolStripMenuItem.Checked = False
            MoveResizeHandleForm.Hide()
        End If

        If SettingsManager.Instance.GetValue("akawaku") = 1 Then
            マウスカーソルの周囲に枠を表示WToolStripMenuItem.Checked = True
            枠の追尾ToolStripMenuItem.Visible = True
            ' The comment window needs both akawaku 1 and markcomment 1, but akawaku 0 hides it
            ' whatever markcomment says.
            MarkerFrameForm.Show()
            If SettingsManager.Instance.GetIntValue("markcomment") = 1 Then
                MarkerCommentForm.Show()
            End If
        End If
        If SettingsManager.Instance.GetValue("akawaku") = 0 Then
            マウスカーソルの周囲に枠を表示WToolStripMenuItem.Checked = False
            枠の追尾ToolStripMenuItem.Visible = False
            MarkerFrameForm.Hide()
            MarkerCommentForm.Hide()
        End If

        If SettingsManager.Instance.GetValue("wtop") = 1 Then
            常に最前面に表示するTToolStripMenuItem.Checked = True
            Me.TopMost = True
        End If
        If SettingsManager.Instance.GetValue("wtop") = 0 Then
            常に最前面に表示するTToolStripMenuItem.Checked = False
            Me.TopMost = False
        End If

        If SettingsManager.Instance.GetValue("grid") = 1 Then
            グリッドGToolStripMenuItem.Checked = True
        End If
        If SettingsManager.Instance.GetValue("grid") = 0 Then
            グリッドGToolStripMenuItem.Checked = False
        End If
        ' Called after the grid menu check is synced, so a stored grid of 1 shows the grid at the
        ' saved size.
        griddraw(0, 0)

        ' The setting is kept in tenths; for example, sct 10 gives full opacity and 7 gives 0.7.
        Me.Opacity = SettingsManager.Instance.GetValue("sct") / 10
        Dim myRect As Rectangle = Panel1.RectangleToScreen(Panel1.ClientRectangle)
        Me.Text = "窓フォト" & " - " & "X:" & myRect.X.ToString & " Y:" & myRect.Y.ToString & "　W:" & myRect.Width.ToString & " H:" & myRect.Height.ToString
        If SettingsManager.Instance.GetValue("cursor") = 1 Then マウスカーソルもキャプチャするMToolStripMenuItem.Checked = True
        If SettingsManager.Instance.GetValue("activewindow") = 1 Then activationAToolStripMenuItem.Checked = True
        If SettingsManager.Instance.GetValue("cursor") = 0 Then マウスカーソルもキャプチャするMToolStripMenuItem.Checked = False
        If SettingsManager.Instance.GetValue("activewindow") = 0 Then activationAToolStripMenuItem.Checked = False

        ' The current handle is published for other code; OnHandleCreated and both handle rebuilds
        ' below keep it up to date.
        AppStateStore.WindowHandle = Me.Handle

        refav()
    End Sub
    Public Sub refav()
        ' The thirty menu items are passed in slot order, so fav0 is the first slot the manager
        ' fills.
        Dim favoriteItems As ToolStripMenuItem() = {
            fav0, fav1, fav2, fav3, fav4, fav5, fav6, fav7, fav8, fav9,
            fav10, fav11, fav12, fav13, fav14, fav15, fav16, fav17, fav18, fav19,
            fav20, fav21, fav22, fav23, fav24, fav25, fav26, fav27, fav28, fav29
        }

        FavoriteWindowSizeManager.RefreshMenuItems(favoriteItems)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        ' A hotkey message is mapped to the same menu click the user could make, so hotkeys and
        ' menus share one capture path. Unknown ids fall through.
        If m.Msg = HotkeyManager.WM_HOTKEY Then
            Select Case m.WParam.ToInt32()
                Case HotkeyManager.ID_HK_AREA
                    範囲内をキャプチャRToolStripMenuItem.PerformClick()
                Case HotkeyManager.ID_HK_RENAREA
                    連続キャプチャEToolStripMenuItem.PerformClick()
                Case HotkeyManager.ID_HK_DESK
                    デスクトップ全体をキャプチャDToolStripMenuItem.PerformClick()
                Case HotkeyManager.ID_HK_REND
                    デスクトップ全体を連続キャプチャToolStripMenuItem.PerformClick()
            End Select
        End If
        ' Every message, hotkeys included, still reaches the base handler.
        MyBase.WndProc(m)
    End Sub

    Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
        MyBase.OnHandleCreated(e)
        ' RecreateHandle below gives the form a new handle; the hotkeys are tied to a handle, so
        ' they are registered again each time one is created.
        AppStateStore.WindowHandle = Me.Handle
        HotkeyManager.Instance.Register(Me.Handle)
    End Sub

    Private Sub MainForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' A failure while saving the position is swallowed, so closing still unregisters
            ' hotkeys and exits.
            ' A minimized window keeps the place and size saved before.
            If (SettingsManager.Instance.GetValue("enpo") = 1) And Me.WindowState <> FormWindowState.Minimized Then
                SettingsManager.Instance.SetValue("endwidthsize", Me.Size.Width)
                SettingsManager.Instance.SetValue("endheightsize", Me.Size.Height)
                SettingsManager.Instance.SetValue("endxpos", Me.DesktopLocation.X)
                SettingsManager.Instance.SetValue("endypos", Me.DesktopLocation.Y)
            End If
        Catch ex As Exception
        End Try
        ' Hotkeys are released and the tray icon hidden before Application.Exit, so neither
        ' lingers after the form is gone.
        HotkeyManager.Instance.UnregisterAll()
        NotifyIcon1.Visible = False
        Application.Exit()
    End Sub
    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' With closeTask "1" the user's close is cancelled and the form goes to the tray instead,
        ' unless _endFlg is True. A shutdown or Application.Exit still closes the form.
        If SettingsManager.Instance.GetValue("closeTask") = "1" And _endFlg = False And e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            タスクトレイに格納YToolStripMenuItem.PerformClick()
        End If
    End Sub

    '枠移動
    Private Sub MainForm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl with an arrow key resizes the window by one pixel, and Alt with an arrow key moves
        ' it by one pixel. With both held, the window does both at once. Up with Ctrl makes the
        ' window shorter.
        Select Case e.KeyCode
            Case Keys.Right
                If e.Control Then
                    Me.Width = Me.Width + 1
                End If
                If e.Alt Then
                    Me.SetDesktopLocation(Me.DesktopLocation.X + 1, Me.DesktopLocation.Y)
                End If
            Case Keys.Left
                If e.Control Then
                    Me.Width = Me.Width - 1
                End If
                If e.Alt Then
                    Me.SetDesktopLocation(Me.DesktopLocation.X - 1, Me.DesktopLocation.Y)
                End If
            Case Keys.Up
                If e.Control Then
                    Me.Height = Me.Height - 1
                End If
                If e.Alt Then
                    Me.SetDesktopLocation(Me.DesktopLocation.X, Me.DesktopLocation.Y - 1)
                End If
            Case Keys.Down
                If e.Control Then
                    Me.Height = Me.Height + 1
                End If
                If e.Alt Then
                    Me.SetDesktopLocation(Me.DesktopLocation.X, Me.DesktopLocation.Y + 1)
                End If
            Case Keys.F7
                ' F7 toggles clipboard copy between 0 and 1, then shows the new state in a
                ' balloon.
                If SettingsManager.Instance.GetIntValue("clpcopy") = 1 Then
                    SettingsManager.Instance.SetValue("clpcopy", 0)
                    changeSettingInfo()
                Else
                    SettingsManager.Instance.SetValue("clpcopy", 1)
                    changeSettingInfo()
                End If
            Case Keys.F8
                ' F8 treats any value other than 1, including 2, as off, so a press from 2 stores
                ' "1".
                If SettingsManager.Instance.GetIntValue("autosave") = 1 Then
                    SettingsManager.Instance.SetValue("autosave", "0")
                    changeSettingInfo()
                Else
                    SettingsManager.Instance.SetValue("autosave", "1")
                    changeSettingInfo()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Reports both the clipboard and autosave states together in one tray balloon shown for 3000
    ''' ms, whichever key changed.
    ''' </summary>
    Public Sub changeSettingInfo()
        NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
        Dim clipboardInfo As String
        Dim autosaveInfo As String
        If SettingsManager.Instance.GetIntValue("clpcopy") = 1 Then
            clipboardInfo = "■クリップボードにコピーする"
        Else
            clipboardInfo = "■クリップボードにコピーしない"
        End If
        If SettingsManager.Instance.GetIntValue("autosave") = 1 Then
            autosaveInfo = "■自動保存する"
        Else
            autosaveInfo = "■自動保存しない"
        End If

        NotifyIcon1.BalloonTipTitle = "窓フォト"
        NotifyIcon1.BalloonTipText = clipboardInfo + vbCrLf + autosaveInfo
        NotifyIcon1.ShowBalloonTip(3000)
    End Sub

    '最前面のウインドウの移り変わり検出用
    Private WithEvents WindTimer As New Timer
    ''' <summary>
    ''' Set False when an area capture is requested and back to True when a capture function
    ''' returns.
    ''' </summary>
    Private stcheck As Boolean = True
    ''' <summary>
    ''' The last foreground window that is not one of this program's four windows; TargetActive
    ''' gives it focus before a capture.
    ''' </summary>
    Dim targetWindowHandle As IntPtr = IntPtr.Zero
    Dim myWindowHandle As IntPtr = IntPtr.Zero
    Dim contrWindowHandle As IntPtr = IntPtr.Zero
    Dim pinWindowHandle As IntPtr = IntPtr.Zero
    Dim moveWindowHandle As IntPtr = IntPtr.Zero
    Dim runendflg As Boolean = False
    Dim capflg As Boolean = False
    Private Sub WindTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles WindTimer.Tick
        ' The handles are read again on each tick because they can change when rehandle rebuilds
        ' them. Reading Handle also creates a handle that does not exist yet.
        myWindowHandle = Me.Handle
        contrWindowHandle = ControlPanelForm.Handle
        pinWindowHandle = PinListForm.Handle
        moveWindowHandle = MoveResizeHandleForm.Handle

        Dim CurrentActiveWindow As IntPtr = NativeMethods.GetForegroundWindow()

        ' A zero handle or any of the program's own windows is skipped, so the field keeps the
        ' last outside window.
        If CurrentActiveWindow <> myWindowHandle And CurrentActiveWindow <> contrWindowHandle And CurrentActiveWindow <> pinWindowHandle And CurrentActiveWindow <> moveWindowHandle And CurrentActiveWindow <> IntPtr.Zero Then
            targetWindowHandle = CurrentActiveWindow
        End If

        ' This block runs only until the main form has been seen active once. Until then it keeps
        ' activating the form; with runTask "1" it sends the form to the tray once and ends there.
        If (runendflg = False) Then
            Try
                If Form.ActiveForm IsNot Nothing Then
                    ' A form's ToString starts with its full type name, so this test tells whether
                    ' the active form is this main form.
                    If Form.ActiveForm.ToString.Contains("valrevo.MainForm") = False Then
                        Me.Activate()
                    End If
                    If Form.ActiveForm.ToString.Contains("valrevo.MainForm") = True Then
                        runendflg = True
                    End If
                End If

                If SettingsManager.Instance.GetValue("runTask") = "1" Then
                    タスクトレイに格納YToolStripMenuItem.PerformClick()
                    runendflg = True
                End If

            Catch ex As Exception

            End Try
        End If

    End Sub

    Private Sub MainForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The theme is applied before the colours below, so Blue as the transparency key is the
        ' final setting.
        UITheme.Apply(Me)

        Me.Icon = My.Resources.madoico
        Me.BackColor = Color.Blue
        ' Every blue pixel is drawn see-through, so the blue Panel1 shows the screen behind it.
        Me.TransparencyKey = Color.Blue
        Panel1.BackColor = Color.Blue

        ' The lambdas read the menu checks each time they are called, so later toggles of cursor
        ' capture or debug mode take effect without rebuilding the service.
        _captureService = New ScreenCaptureService(
            Panel1,
            Function() マウスカーソルもキャプチャするMToolStripMenuItem.Checked,
            Function() DebugModeToolStripMenuItem1.Checked
        )

        ' Needs _captureService and the controls to exist, so it runs after the service is built.
        runrefresh()

        ' Four ticks a second for tracking the foreground window.
        WindTimer.Interval = 250
        WindTimer.Enabled = True

        ' The tutorial opens on every start until tushow is no longer 0.
        If SettingsManager.Instance.GetValue("tushow") = 0 Then
            TutorialForm.Show()
        End If

        ' Windows NT 5.x (2000 / XP / Server 2003) gets its notice until its 閉じる button stores xpmode 1.
        If Environment.OSVersion.Platform = PlatformID.Win32NT AndAlso Environment.OSVersion.Version.Major = 5 AndAlso SettingsManager.Instance.GetIntValue("xpmode") <> 1 Then
            CompatibilityModeForm.ShowDialog()
        End If

        ' Restores the size and place saved by FormClosed; it runs after runrefresh, so it
        ' overrides any size set there.
        If (SettingsManager.Instance.GetValue("enpo") = 1) Then
            Me.Width = SettingsManager.Instance.GetIntValue("endwidthsize")
            Me.Height = SettingsManager.Instance.GetIntValue("endheightsize")
            Me.SetDesktopLocation(SettingsManager.Instance.GetIntValue("endxpos"), SettingsManager.Instance.GetIntValue("endypos"))
        End If

        HotkeyManager.Instance.Register(Me.Handle)

    End Sub
    Private Sub MainForm_LocationChanged(sender As Object, e As System.EventArgs) Handles MyBase.LocationChanged
        ' Keeps the title and the control panel label in step with the capture area as the window
        ' moves.
        Dim myRect As Rectangle = Panel1.RectangleToScreen(Panel1.ClientRectangle)
        Me.Text = "窓フォト" & " - " & "X:" & myRect.X.ToString & " Y:" & myRect.Y.ToString & "　W:" & myRect.Width.ToString & " H:" & myRect.Height.ToString
        ControlPanelForm.Label1.Text = "X:" & myRect.X.ToString & " Y:" & myRect.Y.ToString & "　W:" & myRect.Width.ToString & " H:" & myRect.Height.ToString
    End Sub

    'ウインドウ作り直し
    Private Sub MainForm_ResizeEnd(sender As Object, e As System.EventArgs) Handles MyBase.ResizeEnd
        If SettingsManager.Instance.GetValue("rehandle") = 1 Then
            ' Rebuilding gives a new handle, so the stored copy is refreshed at once.
            ' OnHandleCreated also re-registers the hotkeys.
            Me.RecreateHandle()
            AppStateStore.WindowHandle = Me.Handle
        End If
    End Sub

    '座標表示
    Dim lastWindowState As String
    Private Sub MainForm_SizeChanged(sender As Object, e As System.EventArgs) Handles MyBase.SizeChanged
        If SettingsManager.Instance.GetValue("rehandle") = 1 Then
            ' The handle is rebuilt only when the window state differs from lastWindowState, never
            ' on every size step and never when minimizing.
            If lastWindowState <> Me.WindowState And Me.WindowState <> FormWindowState.Minimized Then
                Me.RecreateHandle()
                AppStateStore.WindowHandle = Me.Handle
                lastWindowState = Me.WindowState
            End If
        End If
        ' The rectangle is taken after any rebuild, so the title and label show the area as it
        ' stands after the resize.
        Dim myRect As Rectangle = Panel1.RectangleToScreen(Panel1.ClientRectangle)
        Me.Text = "窓フォト" & " - " & "X:" & myRect.X.ToString & " Y:" & myRect.Y.ToString & "　W:" & myRect.Width.ToString & " H:" & myRect.Height.ToString
        ControlPanelForm.Label1.Text = "X:" & myRect.X.ToString & " Y:" & myRect.Y.ToString & "　W:" & myRect.Width.ToString & " H:" & myRect.Height.ToString
    End Sub

    Private Sub TargetActive()
        ' With focuscont 1, focus goes back to the remembered outside window so it is active
        ' during the capture. Any other value leaves focus where it is.
        If SettingsManager.Instance.GetIntValue("focuscont") = 1 Then NativeMethods.SetForegroundWindow(targetWindowHandle)
    End Sub
    Private Sub MeActive()
        If SettingsManager.Instance.GetIntValue("focuscont") = 1 Then Me.Activate()
    End Sub

    'アクティブ範囲キャプチャ

    '範囲内キャプチャ
    Private Function areacap() As Bitmap
        待機時間ToolStripMenuItem.Visible = False

        ' PrintScreen or CopyFromScreen is chosen from the prtemu setting on each capture.
        Dim method As ScreenCaptureService.CaptureMethod = GetCaptureMethod()
        Dim capped As Bitmap = _captureService.CaptureArea(method)

        ' The overlay is drawn only on a real bitmap, and only while the debug menu item is
        ' checked.
        If capped IsNot Nothing AndAlso DebugModeToolStripMenuItem1.Checked Then
            DrawDebugOverlay(capped, Panel1.RectangleToScreen(Panel1.ClientRectangle))
        End If

        stcheck = True
        Return capped
    End Function

    'デスクトップ全体キャプチャ
    Private Function deskcap() As Bitmap
        待機時間ToolStripMenuItem.Visible = False
        ' The program's own windows are hidden first so they are not in the desktop picture.
        HideSubWindows()

        Dim method As ScreenCaptureService.CaptureMethod = GetCaptureMethod()
        Dim capped As Bitmap = _captureService.CaptureDesktop(method)

        If capped IsNot Nothing AndAlso DebugModeToolStripMenuItem1.Checked Then
            ' The overlay uses the primary screen bounds as the rectangle it reports.
            DrawDebugOverlay(capped, Screen.PrimaryScreen.Bounds)
        End If

        stcheck = True
        Return capped
    End Function

    'クリップボードキャプチャ
    Private Function clipcap() As Bitmap
        待機時間ToolStripMenuItem.Visible = False
        Dim capped = _captureService.CaptureFromClipboard()
        stcheck = True
        ' Clears capflg along with stcheck, which only this clipboard path does.
        capflg = False
        Return capped
    End Function

    Private Function GetCaptureMethod() As ScreenCaptureService.CaptureMethod
        ' Only the value 1 selects PrintScreen; any other value uses CopyFromScreen.
        If SettingsManager.Instance.GetIntValue("prtemu") = 1 Then
            Return ScreenCaptureService.CaptureMethod.PrintScreen
        Else
            Return ScreenCaptureService.CaptureMethod.CopyFromScreen
        End If
    End Function

    Private Sub HideSubWindows()
        ' Minimizing, zero opacity and leaving the taskbar together remove the main form from
        ' view; the three sub-windows are hidden separately.
        Me.WindowState = FormWindowState.Minimized
        Me.Opacity = 0
        ControlPanelForm.Hide()
        PinListForm.Hide()
        MoveResizeHandleForm.Hide()
        Me.ShowInTaskbar = False
    End Sub

    ''' <summary>
    ''' Draws on the given bitmap itself, so the returned capture carries the text. Lines sit at y
    ''' 0, 50, 70, 90 and 110, with a rule at y 150 as wide as capRect.
    ''' </summary>
    Private Sub DrawDebugOverlay(bmp As Bitmap, capRect As Rectangle)
        Using g As Graphics = Graphics.FromImage(bmp)
            Using font As New Font("MS UI Gothic", 16, FontStyle.Bold)
                Using smFont As New Font("MS UI Gothic", 12, FontStyle.Bold)
                    g.DrawString("Debug Mode", font, Brushes.Red, 0, 0)
                    g.DrawString(String.Format("1:{0}　　2:{1}　　3:{2}", AppStateStore.WindowHandle, AppStateStore.TempFilePath, AppStateStore.CaptureState), smFont, Brushes.Red, 0, 50)
                    g.DrawString(String.Format("filename:{0}", filename), smFont, Brushes.Red, 0, 70)
                    g.DrawString(String.Format("width:{0}　　height:{1}　　x:{2}　　y:{3}", capRect.Width, capRect.Height, capRect.X, capRect.Y), smFont, Brushes.Red, 0, 90)
                    g.DrawString(String.Format("date:{0}", DateTime.Now), smFont, Brushes.Red, 0, 110)
                    g.DrawLine(Pens.Red, 0, 150, capRect.Width, 150)
                End Using
            End Using
        End Using
    End Sub

    Private Sub 範囲内をキャプチャRToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 範囲内をキャプチャRToolStripMenuItem.Click
        ' A one-shot autosave of 2 is turned back into 1 before each new capture.
        If SettingsManager.Instance.GetIntValue("autosave") = 2 Then
            SettingsManager.Instance.SetValue("autosave", 1)
        End If
        TargetActive()
        ' Cleared here and set True again when areacap returns.
        stcheck = False
        ' fce 1 hides the grid so it does not appear in the picture.
        griddraw(0, 1)
        Timer2.Enabled = True
        ' The stored wait in milliseconds, 50 by default, sets how long Timer2 waits before it
        ' ticks.
        Timer2.Interval = SettingsManager.Instance.GetValue("waittime")
        待機時間ToolStripMenuItem.Visible = True
        待機時間ToolStripMenuItem.Text = "まもなくキャプチャします"
        ' 1 marks an area capture here and 2 marks a desktop capture in the handler below.
        AppStateStore.CaptureState = 1
        Timer2.Start()
    End Sub

    Private Sub デスクトップ全体をキャプチャDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles デスクトップ全体をキャプチャDToolStripMenuItem.Click
        If SettingsManager.Instance.GetIntValue("autosave") = 2 Then
            SettingsManager.Instance.SetValue("autosave", 1)
        End If
        ' Unlike the area handler, this one leaves stcheck unchanged when it starts.
        TargetActive()
        griddraw(0, 1)
        Timer2.Enabled = True
        Timer2.Interval = SettingsManager.Instance.GetValue("waittime")
        待機時間ToolStripMenuItem.Visible = True
        待機時間ToolStripMenuItem.Text = "まもなくキャプチャします"
        AppStateStore.CaptureState = 2
        Timer2.Start()
    End Sub
End Class
