' Drives the main frame window and the helper windows around it. Form1_Load paints the form and
' Panel1 blue and makes blue the transparency key, so the panel area shows what lies beneath. It
' then calls runrefresh, which reads stored settings through setload and setwrite and applies them
' to menu checks, opacity, grid and the companion windows contr, pin, moveWindow, markform and
' markcomment. A 250 ms WindTimer remembers the last foreground window that is not one of this
' program's four own windows, and it keeps activating Form1 until it has been seen active once.
' Arrow keys nudge size or position by one pixel, F7 and F8 toggle stored flags, and closing
' either clicks the tray menu item or saves the bounds that Form1_Load restores.
Imports System.Drawing.Drawing2D
Imports System.Threading
Imports System
Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Dim capflag As Boolean = True
    ''' <summary>
    ''' Read by Form1_FormClosing: while this stays False and closeTask is "1", a close by the user
    ''' is cancelled instead of ending the program.
    ''' </summary>
    Public endFlg As Boolean = False


    Dim py As New soundPlay
    Private WithEvents WindTimer As New System.Windows.Forms.Timer
    Dim stcheck As Boolean = True

    ''' <summary>
    ''' Last foreground window seen by WindTimer_Tick that is none of this program's four own
    ''' windows. It stays zero until such a window has been in front.
    ''' </summary>
    Dim targetWindowHandle As IntPtr = IntPtr.Zero
    ''' <summary>
    ''' These four are reloaded from the live Handle properties on every tick, so the comparisons in
    ''' WindTimer_Tick stay right even after Form1_ResizeEnd recreates the handle.
    ''' </summary>
    Dim myWindowHandle As IntPtr = IntPtr.Zero
    Dim contrWindowHandle As IntPtr = IntPtr.Zero
    Dim pinWindowHandle As IntPtr = IntPtr.Zero
    Dim moveWindowHandle As IntPtr = IntPtr.Zero


    ''' <summary>
    ''' Set once WindTimer_Tick sees Form1 as the active form, or once the runTask path has run.
    ''' Nothing in this file clears it, so the activation loop runs only at startup.
    ''' </summary>
    Dim runendflg As Boolean = False

    Public capflg As Boolean = False

    <STAThread()> _
    Public Shared Sub Main()
        ' The Idle handler removes itself on its first call, so it runs only once, after the
        ' message loop first goes idle.
        AddHandler Application.Idle, AddressOf Application_Idle
        Application.Run(New Form1())
    End Sub

    Private Shared Sub Application_Idle(ByVal sender As Object, _
    ByVal e As System.EventArgs)
        Dim currentProcess As System.Diagnostics.Process = _
            System.Diagnostics.Process.GetCurrentProcess()
        Dim mainWindowHandle As IntPtr = currentProcess.MainWindowHandle

        ' Idle イベントのアイドル処理をキャンセルします。
        RemoveHandler Application.Idle, AddressOf Application_Idle
    End Sub

    '----------------------------------------------
    'グリッドの処理
    'opt off:非表示 on:表示
    '----------------------------------------------
    Private Sub griddraw(ByVal opt As Object, ByVal fce As Object)


        ' Shows the grid when the stored grid flag is 1, opt is 1 or the grid menu item is
        ' checked, but only when fce is 0. opt and fce are Object, so these comparisons are
        ' late-bound.
        If (setload("grid") = 1 Or opt = 1 Or グリッドGToolStripMenuItem.Checked) And fce = 0 Then


            ' Maps the stored size to its grid image and radio button. A size other than 0, 10,
            ' 20, 30, 40, 50 or 100 matches no Case, so the previous image and radio button stay,
            ' while Panel2 still becomes visible.
            Select Case setload("gridsize")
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
        End If

        ' This runs after the first block and wins when both conditions match. For example, with
        ' the menu unchecked and opt = 1, the first block sets a grid image and this block hides
        ' it again. With fce = 1 the grid is hidden no matter what the other inputs are.
        If (setload("grid") = 0 And opt = 0) Or グリッドGToolStripMenuItem.Checked = False Or fce = 1 Then
            Panel1.BackgroundImage = My.Resources.grid_hide
            Panel2.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Resyncs the whole window state from stored settings. It clears the preview picture and grid
    ''' panel first, then applies menu color, companion windows, topmost, grid, opacity, title and
    ''' favourites in that order.
    ''' </summary>
    Sub runrefresh()
        Panel2.Visible = False
        PictureBox1.Image = Nothing
        PictureBox1.Visible = False

        ' menucol is read before the version reset below, so on a version change the reset default
        ' color takes effect only on the next refresh.
        MenuStrip1.BackColor = _
            ColorTranslator.FromHtml(setload("menucol"))

        ' A stored autosave of 2 is turned into 1 on each refresh. The F8 toggle itself only ever
        ' writes "0" or "1".
        If setload("autosave") = "2" Then
            setwrite("autosave", 1)
        End If


        ' When the stored version is not 11, every key listed here is overwritten with its
        ' default, including folders, file types and the file-name template. The version is then
        ' stamped as 11, so later refreshes skip this block.
        If setload("SETTING_VERSION") <> 11 Then
            setwrite("SETTING_VERSION", 11)
            setwrite("menucol", ColorTranslator.ToHtml(Color.WhiteSmoke))
            setwrite("gridsize", 20)
            setwrite("sct", 10)
            setwrite("waittime", 50)
            setwrite("cursor", 0)
            setwrite("activewindow", 0)
            setwrite("rehandle", 0)
            setwrite("wtop", 1)
            setwrite("autofilename", 1)
            setwrite("clpcopy", 0)
            setwrite("showsdialog", 0)
            setwrite("autosave", 0)
            setwrite("rdialog", 0)
            setwrite("enpo", 0)
            setwrite("renkei", 1)
            setwrite("akawaku", 0)
            setwrite("madocon", 1)
            setwrite("pin", 0)
            setwrite("grid", 0)
            setwrite("setmode", 1)
            setwrite("dialogclose", 1)
            setwrite("defaultfolder", "")
            setwrite("defaulttype", "PNG形式")
            setwrite("renzokufolder", "")
            setwrite("renzokutype", "PNG形式")
            setwrite("renzokukankaku", 1000)
            setwrite("renzokukaisu", 10)
            setwrite("settouji", "ren")
            setwrite("renban", 0)
            setwrite("movex", 0)
            setwrite("movey", 0)
            setwrite("movew", 0)
            setwrite("moveh", 0)
            setwrite("fnametemp", "[年][月][日][時][分][秒]")
            setwrite("debugmode", 0)
            setwrite("soundfile", "サウンド1")
            setwrite("rensoundif", 5000)
            setwrite("renpopupif", 5000)
            setwrite("renkaku", 0)
            setwrite("rensound", 0)
            setwrite("renpopup", 0)
            setwrite("popup", 0)
            setwrite("prtemu", 0)
            setwrite("jpgquality", 100)
            setwrite("gifw", 0)
            setwrite("renwaittime", 1000)
            setwrite("focuscont", 1)
            setwrite("contrp", 1)
            setwrite("pinp", 1)
            setwrite("AccessKey", "")
            setwrite("AccessToken", "")
            setwrite("autoserver", "0")
            setwrite("hojoButton", "1")
            setwrite("closeTask", "0")
            setwrite("fnameCount", "0")
            setwrite("tushow", "0")
            setwrite("runTask", "0")
            setwrite("TweetWindow", "0")
            setwrite("AutoServerUrlCopy", "0")
            setwrite("AutoServerPublic", "0")


        End If

        If setload("debugmode") = 1 Then
            debugmode.Show()
        End If


        ' Each setting is tested for 1 and for 0 separately. Any other stored value matches
        ' neither test, so the menu check and the window visibility stay as they were.
        If setload("madocon") = 1 Then
            窓フォトコントローラCToolStripMenuItem.Checked = True
            contr.Show()
        End If
        If setload("madocon") = 0 Then
            窓フォトコントローラCToolStripMenuItem.Checked = False
            contr.Hide()
        End If

        If setload("pin") = 1 Then
            ピンPToolStripMenuItem.Checked = True
            pin.Show()
        End If

        If setload("pin") = 0 Then
            ピンPToolStripMenuItem.Checked = False
            pin.Hide()

        End If


        If setload("hojoButton") = 1 Then
            位置サイズ変更補助ボタンVToolStripMenuItem.Checked = True
            moveWindow.Show()
        End If

        If setload("hojoButton") = 0 Then
            位置サイズ変更補助ボタンVToolStripMenuItem.Checked = False
            moveWindow.Hide()

        End If


        ' The cursor frame shows markform, and markcomment too but only when markcomment is also
        ' 1. When akawaku is 0, both windows are hidden and the follow item is removed from the
        ' menu.
        If setload("akawaku") = 1 Then
            マウスカーソルの周囲に枠を表示WToolStripMenuItem.Checked = True

            枠の追尾ToolStripMenuItem.Visible = True
            markform.Show()
            If setload("markcomment") = 1 Then
                Call markcomment.Show()
            End If
        End If

        If setload("akawaku") = 0 Then
            マウスカーソルの周囲に枠を表示WToolStripMenuItem.Checked = False
            枠の追尾ToolStripMenuItem.Visible = False
            markform.Hide()
            markcomment.Hide()

        End If


        If setload("wtop") = 1 Then
            常に最前面に表示するTToolStripMenuItem.Checked = True
            Me.TopMost = True

        End If

        If setload("wtop") = 0 Then
            常に最前面に表示するTToolStripMenuItem.Checked = False
            Me.TopMost = False

        End If

        If setload("grid") = 1 Then
            グリッドGToolStripMenuItem.Checked = True
        End If

        If setload("grid") = 0 Then
            グリッドGToolStripMenuItem.Checked = False
        End If

        ' From here to the end of the method, a failing statement is skipped instead of aborting
        ' the refresh. An error in the steps above this line still ends the method.
        On Error Resume Next
        Call griddraw(0, 0)


        ' sct is stored in tenths. The default 10 gives an opacity of 1.0, and 5 gives 0.5.
        Me.Opacity = setload("sct") / 10
        Dim rect As Rectangle = _
            Panel1.RectangleToScreen(Me.Panel1.ClientRectangle)

        ' The title shows Panel1's client area in screen coordinates, which is the see-through
        ' region inside the frame. Form1_LocationChanged rebuilds the same text after each move.
        Me.Text = "窓フォト - X:" + rect.X.ToString _
                     + " Y:" + rect.Y.ToString _
                     + "　W:" + rect.Width.ToString _
                     + " H:" + rect.Height.ToString
        If setload("cursor") = 1 Then
            マウスカーソルもキャプチャするMToolStripMenuItem.Checked = True
        End If

        If setload("activewindow") = 1 Then
            activationAToolStripMenuItem.Checked = True
        End If

        If setload("cursor") = 0 Then
            マウスカーソルもキャプチャするMToolStripMenuItem.Checked = False
        End If

        If setload("activewindow") = 0 Then
            activationAToolStripMenuItem.Checked = False
        End If

        Dim currentProcess As System.Diagnostics.Process = _
              System.Diagnostics.Process.GetCurrentProcess()
        Dim mainWindowHandle As IntPtr = _
            currentProcess.MainWindowHandle

        ' Puts this form's window handle, as decimal text, on dummy's label. Form1_ResizeEnd
        ' writes it again after a handle rebuild.
        dummy.Label1.Text = CInt(Me.Handle())

        ' Refreshes the favourites last, after the settings reset above, so the slots show the
        ' stored values as they stand after this refresh.
        Call refav()

    End Sub


    ''' <summary>
    ''' フェイバリットリストの更新
    ''' </summary>
    Sub refav()

        ' Each of the 30 slots, fav0 to fav29, follows the same rule. When its stored width is 0
        ' it shows 未登録, otherwise it shows its stored detail text. Only the width decides, so a
        ' slot with a width but no detail shows empty text.
        If setintload("favsize0Width") = 0 Then
            fav0.Text = "未登録"
        Else
            fav0.Text = setload("favsize0detail")
        End If


        If setintload("favsize1Width") = 0 Then
            fav1.Text = "未登録"
        Else
            fav1.Text = setload("favsize1detail")
        End If


        If setintload("favsize2Width") = 0 Then
            fav2.Text = "未登録"
        Else
            fav2.Text = setload("favsize2detail")
        End If


        If setintload("favsize3Width") = 0 Then
            fav3.Text = "未登録"
        Else
            fav3.Text = setload("favsize3detail")
        End If

        If setintload("favsize4Width") = 0 Then
            fav4.Text = "未登録"
        Else
            fav4.Text = setload("favsize4detail")
        End If


        If setintload("favsize5Width") = 0 Then
            fav5.Text = "未登録"
        Else
            fav5.Text = setload("favsize5detail")
        End If


        If setintload("favsize6Width") = 0 Then
            fav6.Text = "未登録"
        Else
            fav6.Text = setload("favsize6detail")
        End If


        If setintload("favsize7Width") = 0 Then
            fav7.Text = "未登録"
        Else
            fav7.Text = setload("favsize7detail")
        End If

        If setintload("favsize8Width") = 0 Then
            fav8.Text = "未登録"
        Else
            fav8.Text = setload("favsize8detail")
        End If

        If setintload("favsize9Width") = 0 Then
            fav9.Text = "未登録"
        Else
            fav9.Text = setload("favsize9detail")
        End If



        If setintload("favsize10Width") = 0 Then
            fav10.Text = "未登録"
        Else
            fav10.Text = setload("favsize10detail")

        End If

        If setintload("favsize11Width") = 0 Then
            fav11.Text = "未登録"
        Else
            fav11.Text = setload("favsize11detail")
        End If

        If setintload("favsize12Width") = 0 Then
            fav12.Text = "未登録"
        Else
            fav12.Text = setload("favsize12detail")
        End If

        If setintload("favsize13Width") = 0 Then
            fav13.Text = "未登録"
        Else
            fav13.Text = setload("favsize13detail")
        End If

        If setintload("favsize14Width") = 0 Then
            fav14.Text = "未登録"
        Else
            fav14.Text = setload("favsize14detail")
        End If

        If setintload("favsize15Width") = 0 Then
            fav15.Text = "未登録"
        Else
            fav15.Text = setload("favsize15detail")
        End If

        If setintload("favsize16Width") = 0 Then
            fav16.Text = "未登録"
        Else
            fav16.Text = setload("favsize16detail")
        End If

        If setintload("favsize17Width") = 0 Then
            fav17.Text = "未登録"
        Else
            fav17.Text = setload("favsize17detail")
        End If

        If setintload("favsize18Width") = 0 Then
            fav18.Text = "未登録"
        Else
            fav18.Text = setload("favsize18detail")
        End If

        If setintload("favsize19Width") = 0 Then
            fav19.Text = "未登録"
        Else
            fav19.Text = setload("favsize19detail")
        End If

        If setintload("favsize20Width") = 0 Then
            fav20.Text = "未登録"
        Else
            fav20.Text = setload("favsize20detail")
        End If

        If setintload("favsize21Width") = 0 Then
            fav21.Text = "未登録"
        Else
            fav21.Text = setload("favsize21detail")
        End If

        If setintload("favsize22Width") = 0 Then
            fav22.Text = "未登録"
        Else
            fav22.Text = setload("favsize22detail")
        End If

        If setintload("favsize23Width") = 0 Then
            fav23.Text = "未登録"
        Else
            fav23.Text = setload("favsize23detail")
        End If

        If setintload("favsize24Width") = 0 Then
            fav24.Text = "未登録"
        Else
            fav24.Text = setload("favsize24detail")
        End If

        If setintload("favsize25Width") = 0 Then
            fav25.Text = "未登録"
        Else
            fav25.Text = setload("favsize25detail")
        End If

        If setintload("favsize26Width") = 0 Then
            fav26.Text = "未登録"
        Else
            fav26.Text = setload("favsize26detail")
        End If

        If setintload("favsize27Width") = 0 Then
            fav27.Text = "未登録"
        Else
            fav27.Text = setload("favsize27detail")
        End If

        If setintload("favsize28Width") = 0 Then
            fav28.Text = "未登録"
        Else
            fav28.Text = setload("favsize28detail")
        End If


        ' Last slot. Adding a slot means adding a matching block here with its own Width and
        ' detail keys.
        If setintload("favsize29Width") = 0 Then
            fav29.Text = "未登録"
        Else
            fav29.Text = setload("favsize29detail")
        End If


    End Sub

    ''' <summary>
    ''' Size and position are saved only when enpo is 1. Form1_Load restores them from the same
    ''' keys.
    ''' A minimized window keeps what was saved before.
    ''' </summary>
    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        ' Saves only in a normal or maximized state. While the window is minimized, its desktop
        ' location is off-screen, which would otherwise be restored on the next start.
        If setload("enpo") = 1 And WindowState <> FormWindowState.Minimized Then
            setwrite("endwidthsize", Me.Size.Width)
            setwrite("endheightsize", Me.Size.Height)
            setwrite("endxpos", Me.DesktopLocation.X)
            setwrite("endypos", Me.DesktopLocation.Y)
        End If
        ' Hides the tray icon before exiting, so the icon does not remain in the notification area
        ' after the process ends.
        NotifyIcon1.Visible = False
        ' Closing Form1 ends the program as a whole, including the companion windows that may
        ' still be open.
        Application.Exit()

    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next

        ' With closeTask 1, the user's closing sends the window to the tray instead. Any real exit by
        ' the user has to set endFlg to True before closing; a shutdown or Application.Exit closes.
        If (setload("closeTask") = "1" And endFlg = False And e.CloseReason = CloseReason.UserClosing) Then
            e.Cancel = True
            タスクトレイに格納YToolStripMenuItem.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' Ctrl with an arrow key resizes from the right and bottom edges: Right and Down grow, Left
    ''' and Up shrink, one pixel per press. Alt with an arrow key moves the window one pixel, and
    ''' holding both modifiers does both.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Right

                If e.Control = True Then
                    Me.Width += 1
                End If

                If e.Alt = True Then
                    Me.SetDesktopLocation(Me.DesktopLocation.X + 1, Me.DesktopLocation.Y)
                End If


            Case Keys.Left
                If e.Control = True Then
                    Me.Width -= 1
                End If

                If e.Alt = True Then
                    Me.SetDesktopLocation(Me.DesktopLocation.X - 1, Me.DesktopLocation.Y)
                End If

            Case Keys.Up
                If e.Control = True Then
                    Me.Height -= 1
                End If

                If e.Alt = True Then
                    Me.SetDesktopLocation(Me.DesktopLocation.X, Me.DesktopLocation.Y - 1)
                End If

            Case Keys.Down
                If e.Control = True Then
                    Me.Height += 1
                End If
                If e.Alt = True Then
                    Me.SetDesktopLocation(Me.DesktopLocation.X, Me.DesktopLocation.Y + 1)
                End If

            ' F7 flips clpcopy. Any stored value other than "1" counts as off and becomes 1, and
            ' the balloon then reports the new state.
            Case Keys.F7
                If setload("clpcopy") = "1" Then
                    setwrite("clpcopy", 0)
                    changeSettingInfo()

                Else
                    setwrite("clpcopy", 1)
                    changeSettingInfo()
                End If

            ' F8 flips autosave the same way, so a stored 2 also becomes "1".
            Case Keys.F8
                If setload("autosave") = "1" Then
                    setwrite("autosave", "0")
                    changeSettingInfo()

                Else
                    setwrite("autosave", "1")
                    changeSettingInfo()
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Builds a two-line balloon from the current clpcopy and autosave values and shows it for 3000
    ''' ms. It is called right after each toggle, so it reflects the value just written.
    ''' </summary>
    Public Sub changeSettingInfo()
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Dim clp As String
        Dim asv As String
        If setload("clpcopy") = 1 Then
            clp = "■クリップボードにコピーする"
        Else
            clp = "■クリップボードにコピーしない"
        End If

        If setload("autosave") = "1" Then
            asv = "■自動保存する"
        Else
            asv = "■自動保存しない"
        End If

        Me.NotifyIcon1.BalloonTipTitle = "窓フォト"
        Me.NotifyIcon1.BalloonTipText = clp + vbCrLf + asv
        Me.NotifyIcon1.ShowBalloonTip(3000)

    End Sub

    Private Sub WindTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WindTimer.Tick
        myWindowHandle = Me.Handle
        contrWindowHandle = contr.Handle
        pinWindowHandle = pin.Handle
        moveWindowHandle = moveWindow.Handle


        ' Skipping the program's own windows means targetWindowHandle keeps pointing at the window
        ' the user was in before clicking this form or one of its helpers. A zero handle, which
        ' can occur while the foreground changes, is ignored as well.
        Dim hwnd As IntPtr = GetForegroundWindow()
        If hwnd <> myWindowHandle And _
            hwnd <> contrWindowHandle And _
                hwnd <> pinWindowHandle And _
                    hwnd <> moveWindowHandle And _
                        hwnd <> IntPtr.Zero Then

            targetWindowHandle = hwnd
        End If

        ' Until Form1 has been seen as the active form once, each tick activates it again. With
        ' runTask 1 the tray click comes once and ends this.
        If runendflg <> True Then
            On Error Resume Next
            ' The active form is identified by the text of its type name, which carries the
            ' valrevo namespace. The next check tests for Nothing before reading ToString.
            If Form.ActiveForm.ToString.Contains("valrevo.Form1") = False Then
                Me.Activate()
            End If

            If Form.ActiveForm IsNot Nothing AndAlso Form.ActiveForm.ToString.Contains("valrevo.Form1") Then

                runendflg = True
            End If

            If setload("runTask") = "1" Then
                タスクトレイに格納YToolStripMenuItem.PerformClick()
                runendflg = True
            End If

        End If

    End Sub


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = My.Resources.madoico

        ' Blue is both the back color and the TransparencyKey, so the form body and Panel1 are
        ' drawn see-through and the user looks through the frame at the windows behind it.
        Me.BackColor = Color.Blue
        Me.TransparencyKey = Color.Blue
        Panel1.BackColor = Color.Blue

        ' Settings are applied before the timer starts, so the first tick already sees the
        ' companion windows in their stored shown or hidden state.
        Call runrefresh()

        ' 250 ms gives four foreground checks per second.
        WindTimer.Interval = 250
        WindTimer.Enabled = True
        If setload("tushow") = 0 Then
            tutorial.Show()
        End If


        ' Restores the bounds saved by Form1_FormClosed. This runs after runrefresh, and any move
        ' here raises LocationChanged, which refreshes the title for the new position.
        If setload("enpo") = 1 Then
            Me.Width = setintload("endwidthsize")
            Me.Height = setintload("endheightsize")
            Me.SetDesktopLocation(setintload("endxpos"), setintload("endypos"))
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the screen rectangle of Panel1 into both the title bar and contr's label, using the
    ''' same X, Y, W and H format that runrefresh uses.
    ''' </summary>
    Private Sub Form1_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
        Dim rect As Rectangle = _
        Panel1.RectangleToScreen(Me.Panel1.ClientRectangle)

        Me.Text = "窓フォト - X:" + rect.X.ToString _
                     + " Y:" + rect.Y.ToString _
                     + "　W:" + rect.Width.ToString _
                     + " H:" + rect.Height.ToString

        contr.Label1.Text = "X:" + rect.X.ToString _
                    + " Y:" + rect.Y.ToString _
                    + "　W:" + rect.Width.ToString _
                    + " H:" + rect.Height.ToString



    End Sub


    Private Sub Form1_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        ' With rehandle 1, the native window is rebuilt after each drag-resize, which gives it a
        ' new Handle. dummy's label is rewritten to show the new handle, and WindTimer picks up
        ' the new handle on its next tick.
        If setload("rehandle") = 1 Then
            Me.RecreateHandle()


            Dim currentProcess As System.Diagnostics.Process = _
            System.Diagnostics.Process.GetCurrentProcess()
            Dim mainWindowHandle As IntPtr = _
                currentProcess.MainWindowHandle

            dummy.Label1.Text = CInt(Me.Handle())
        End If

    End Sub


    Private WS_EX_TRANSPARENT As Integer = 0


End Class
