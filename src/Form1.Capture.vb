' Captures screen images, either the area under Panel1 or the whole primary screen, and keeps the
' window title showing that area's screen rectangle. The capture menu commands do not copy pixels
' themselves: they bring the target window forward, draw the grid, arm Timer2 with the configured
' wait time and record the mode in dummy.Label3. The two GDI capture functions set stcheck to True
' when a copy finishes.
Imports System.IO
Imports System.Web
Imports System.Net.NetworkInformation
Imports Gif.Components

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On every resize, the title bar and contr.Label1 show Panel1's client area in screen
    ''' coordinates, which is the rectangle w32areacap copies.
    ''' </summary>
    Private Sub Form1_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        If setload("rehandle") = 1 Then

            ' The handle is recreated only when the window state differs from the one last stored
            ' in c and the form is not minimized. Updating c afterwards stops later size events in
            ' the same state from recreating it again.
            If Not c = WindowState And Not WindowState = FormWindowState.Minimized Then
                RecreateHandle()
                Dim p As Process
                p = Process.GetCurrentProcess()
                Dim hWnd As IntPtr
                hWnd = p.MainWindowHandle
                dummy.Label1.Text = Handle.ToString
                c = WindowState
            End If
        End If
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
    ''' <summary>
    ''' Copies from the screen DC, starting at Panel1's screen origin. For example, a 640x480 panel
    ''' at 100,50 gives a 640x480 bitmap taken from screen point 100,50. The Graphics HDC is
    ''' released before Dispose, and the screen DC is released too; the caller owns the returned
    ''' bitmap.
    ''' </summary>
    Private Function w32areacap() As Bitmap
        Dim rect As Rectangle = Panel1.RectangleToScreen(Panel1.ClientRectangle)
        Dim appDC As IntPtr = GetDC(IntPtr.Zero)
        Dim bmpcap As New Bitmap(rect.Width, rect.Height)
        Dim g As Graphics = Graphics.FromImage(bmpcap)
        Dim dc As IntPtr = g.GetHdc()
        BitBlt(dc, 0, 0, bmpcap.Width, bmpcap.Height, appDC, rect.X, rect.Y, SRCCOPY)
        g.ReleaseHdc(dc)
        g.Dispose()
        ReleaseDC(IntPtr.Zero, appDC)
        stcheck = True
        Return bmpcap
    End Function

    Private Function w32deskcap() As Bitmap
        Dim appDC As IntPtr = GetDC(IntPtr.Zero)
        ' Covers only the primary screen's bounds, read from source origin 0,0.
        Dim bmpcap As New Bitmap(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width, System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height)
        Dim g As Graphics = Graphics.FromImage(bmpcap)
        Dim dc As IntPtr = g.GetHdc()
        BitBlt(dc, 0, 0, bmpcap.Width, bmpcap.Height, appDC, 0, 0, SRCCOPY)
        g.ReleaseHdc(dc)
        g.Dispose()
        ReleaseDC(IntPtr.Zero, appDC)
        stcheck = True
        Return bmpcap
    End Function

    Private Sub 範囲内をキャプチャRToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 範囲内をキャプチャRToolStripMenuItem.Click
        ' An autosave setting of "2" is changed to 1 before the capture is scheduled.
        If setload("autosave") = "2" Then
            setwrite("autosave", 1)

        End If
        TargetActive()
        ' Clearing stcheck means it becomes True again only after a capture completes. The desktop
        ' handler does not clear it.
        stcheck = False
        griddraw(0, 1)
        Timer2.Enabled = True
        Timer2.Interval = setload("waittime")
        待機時間ToolStripMenuItem.Visible = True
        待機時間ToolStripMenuItem.Text = "まもなくキャプチャします"
        ' The capture mode is recorded here: 1 for the panel area, "2" for the desktop.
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
    Private Sub 設定SToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 設定SToolStripMenuItem.Click
        settingwindow.ShowDialog()
        settingwindow.Dispose()
    End Sub

    Private Sub 終了XToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了XToolStripMenuItem.Click
        ' endFlg is set before Close, so it is already True while the closing events run.
        endFlg = True
        Me.Close()
    End Sub

End Class
