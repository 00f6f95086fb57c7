Imports System.Text.RegularExpressions

''' <summary>
''' Checks MainForm's start-up state and its menu, keyboard, tray and exit behaviour, reading
''' results from the form and from SettingsManager. Key calls the protected OnKeyDown by reflection
''' on the program's thread, so key handling runs without real keyboard input. Tests that exit the
''' program take Ui.Main again and treat the new instance as the next start. Settings such as
''' runTask, closeTask and enpo are reset straight after use so they do not carry into other tests.
''' </summary>
Public Class MainFormTests
    Private Shared Sub Key(ByVal k As Keys)
        ' OnKeyDown is protected, so it is reached through reflection with NonPublic and Instance
        ' binding.
        Ui.Run(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Ui.Main, {New KeyEventArgs(k)}))
    End Sub

    <Fact>
    Public Sub StartsWithMenusAndCaptureAreaInTitle()
        Dim m As MainForm = Ui.Main
        Assert.Equal(11, SettingsManager.Instance.GetValue("SETTING_VERSION"))
        Assert.Equal({"キャプチャ(&C)", "表示(&O)", "ヘルプ(&H)"}, Ui.Run(Function() m.MenuStrip1.Items.Cast(Of ToolStripItem)().Take(3).Select(Function(i) i.Text).ToArray()))
        Dim r As Rectangle = Ui.Run(Function() m.Panel1.RectangleToScreen(m.Panel1.ClientRectangle))
        ' The title has a full-width space before W. X and Y may be negative for a window partly
        ' off the left or top.
        Assert.Matches("^窓フォト - X:-?\d+ Y:-?\d+　W:\d+ H:\d+$", Ui.Run(Function() m.Text))
        ' W and H must equal Panel1's client size, not the window's size.
        Assert.EndsWith("W:" & r.Width & " H:" & r.Height, Ui.Run(Function() m.Text))
    End Sub

    <Fact>
    Public Sub GridMenuAndRadioButtonsStoreTheGrid()
        Dim m As MainForm = Ui.Main
        Ui.Run(Sub()
                   ' The grid is switched off first if it is on, so the next click always switches
                   ' it on.
                   If m.グリッドGToolStripMenuItem.Checked Then m.グリッドGToolStripMenuItem.PerformClick()
                   m.グリッドGToolStripMenuItem.PerformClick()
               End Sub)
        Assert.True(Ui.Run(Function() m.Panel2.Visible))
        Ui.Run(Sub() m.RadioButton3.Checked = True)
        ' RadioButton3 selects 30: it is stored as the string "30" and Panel1's background image
        ' becomes 30 pixels wide.
        Assert.Equal("30", SettingsManager.Instance.GetValue("gridsize"))
        Assert.Equal(30, Ui.Run(Function() m.Panel1.BackgroundImage.Width))
        Ui.Run(Sub() m.グリッドGToolStripMenuItem.PerformClick())
        Assert.False(Ui.Run(Function() m.Panel2.Visible))
    End Sub

    <Fact>
    Public Sub MenuBarColourPresetsAreStored()
        Dim m As MainForm = Ui.Main
        Ui.Run(Sub() m.白ToolStripMenuItem.PerformClick())
        Assert.Equal("White", SettingsManager.Instance.GetValue("menucol"))
        Ui.Run(Sub() m.黒ToolStripMenuItem.PerformClick())
        ' The black preset is checked by parsing the stored value with FromHtml and comparing it
        ' with the menu bar's colour.
        Assert.Equal(Ui.Run(Function() m.MenuStrip1.BackColor), ColorTranslator.FromHtml(SettingsManager.Instance.GetValue("menucol")))
        Ui.Run(Sub() m.デフォルトに戻すDToolStripMenuItem.PerformClick())
        Assert.Equal("WhiteSmoke", SettingsManager.Instance.GetValue("menucol"))
    End Sub

    <Fact>
    Public Sub AlwaysOnTopFollowsItsMenuItem()
        Dim m As MainForm = Ui.Main
        ' Compared with the starting value, so the test passes whichever state it starts in.
        Dim before As Boolean = Ui.Run(Function() m.TopMost)
        Ui.Run(Sub() m.常に最前面に表示するTToolStripMenuItem.PerformClick())
        Assert.Equal(Not before, Ui.Run(Function() m.TopMost))
        Ui.Run(Sub() m.常に最前面に表示するTToolStripMenuItem.PerformClick())
        Assert.Equal(before, Ui.Run(Function() m.TopMost))
    End Sub

    <Fact>
    Public Sub KeysMoveResizeAndToggleCopyAndAutosave()
        Dim m As MainForm = Ui.Main
        Dim b As Rectangle = Ui.Run(Function() New Rectangle(m.DesktopLocation, m.Size))
        Key(Keys.Right Or Keys.Control)
        Key(Keys.Down Or Keys.Alt)
        ' Ctrl+Right widens the window by one pixel and Alt+Down moves it down by one. For
        ' example, 100,120,400,300 becomes 100,121,401,300.
        Assert.Equal(New Rectangle(b.X, b.Y + 1, b.Width + 1, b.Height), Ui.Run(Function() New Rectangle(m.DesktopLocation, m.Size)))
        SettingsManager.Instance.SetValue("clpcopy", 0)
        ' Starting autosave at 2 shows that F8 sets 1 from a value other than 1, and a second F8
        ' gives 0. F7 flips clpcopy the same way.
        SettingsManager.Instance.SetValue("autosave", 2)
        Key(Keys.F7)
        Key(Keys.F8)
        Assert.Equal(1, SettingsManager.Instance.GetIntValue("clpcopy"))
        Assert.Equal(1, SettingsManager.Instance.GetIntValue("autosave"))
        Key(Keys.F7)
        Key(Keys.F8)
        Assert.Equal(0, SettingsManager.Instance.GetIntValue("clpcopy"))
        Assert.Equal(0, SettingsManager.Instance.GetIntValue("autosave"))
    End Sub

    <Fact>
    Public Sub TrayStoresAndRestoresWithCheckedCompanions()
        Dim m As MainForm = Ui.Main
        ' The controller is shown first, so the tray round trip also covers a companion window.
        Ui.Run(Sub() If Not m.窓フォトコントローラCToolStripMenuItem.Checked Then m.窓フォトコントローラCToolStripMenuItem.PerformClick())
        Ui.Run(Sub() m.タスクトレイに格納YToolStripMenuItem.PerformClick())
        Assert.False(Ui.Run(Function() m.Visible OrElse Application.OpenForms.OfType(Of ControlPanelForm)().Any(Function(f) f.Visible)))
        Ui.Run(Sub() m.開くToolStripMenuItem.PerformClick())
        Assert.True(Ui.Run(Function() m.Visible AndAlso Application.OpenForms.OfType(Of ControlPanelForm)().Any(Function(f) f.Visible)))
    End Sub

    ''' <summary>
    ''' Without a window manager the main window is never seen active, so runTask's tray comes on the timer.
    ''' </summary>
    <Fact>
    Public Sub StartToTrayComesOnceAndCloseToTrayLetsApplicationExitThrough()
        Dim m As MainForm = Ui.Main
        SettingsManager.Instance.SetValue("runTask", "1")
        ' The outcome is kept rather than asserted, so runTask is reset before any failure is
        ' reported.
        Dim hidden As Boolean = Ui.WaitFor(Function() Not m.Visible)
        Ui.Run(Sub() m.開くToolStripMenuItem.PerformClick())
        ' The pause checks that the window stays restored and is not sent back to the tray a
        ' second time.
        Threading.Thread.Sleep(1000)
        Dim restored As Boolean = Ui.Run(Function() m.Visible)
        SettingsManager.Instance.SetValue("runTask", "0")
        Assert.True(hidden AndAlso restored, "hidden " & hidden & ", restored " & restored)
        ' With closeTask 1, Application.Exit must still dispose the main form. The setting is
        ' reset at once, before the wait.
        SettingsManager.Instance.SetValue("closeTask", "1")
        Ui.Run(Sub() Application.Exit())
        SettingsManager.Instance.SetValue("closeTask", "0")
        Assert.True(Ui.WaitFor(Function() m.IsDisposed, 10000, False))
    End Sub

    <Fact>
    Public Sub HelpItemsHandTheirAddressesToTheDesktop()
        ' Addresses handed to the desktop are read line by line from the file named by
        ' XDG_OPEN_LOG.
        Dim log As String = Environment.GetEnvironmentVariable("XDG_OPEN_LOG")
        Ui.Run(Sub() Ui.Main.ご寄付についてDToolStripMenuItem.PerformClick())
        Assert.True(Ui.WaitFor(Function() File.Exists(log) AndAlso File.ReadAllText(log).Contains("/info/donation.html"), 5000, False))
        ' Only lines added after this count are searched for the manual.
        Dim before As Integer = File.ReadAllLines(log).Length
        Ui.Run(Sub() Ui.Main.ヘルプを見るCToolStripMenuItem.PerformClick())
        Dim manual As String = Nothing
        Assert.True(Ui.WaitFor(Function()
                                   manual = File.ReadAllLines(log).Skip(before).FirstOrDefault(Function(l) l.EndsWith("manual.pdf"))
                                   Return manual IsNot Nothing
                               End Function, 5000, False))
        ' The manual's address must lead to a real PDF, whose text begins with %PDF.
        Assert.StartsWith("%PDF", File.ReadAllText(manual))
    End Sub

    <Fact>
    Public Sub ExitWithEnpoRestoresPlaceAndSizeAtNextStart()
        Dim m As MainForm = Ui.Main
        SettingsManager.Instance.SetValue("enpo", 1)
        SettingsManager.Instance.SetValue("closeTask", "0")
        Ui.Run(Sub() m.SetDesktopBounds(123, 134, 456, 321))
        ' b is read back after SetDesktopBounds, since the window may adjust the requested
        ' 123,134,456,321.
        Dim b As Rectangle = Ui.Run(Function() New Rectangle(m.DesktopLocation, m.Size))
        Ui.Run(Sub() m.終了XToolStripMenuItem.PerformClick())
        Assert.True(Ui.WaitFor(Function() m.IsDisposed, 10000, False))
        Dim n As MainForm = Ui.Main
        ' A different instance shows that the program really started again.
        Assert.NotSame(m, n)
        Assert.Equal(b, Ui.Run(Function() New Rectangle(n.DesktopLocation, n.Size)))
        SettingsManager.Instance.SetValue("enpo", 0)
    End Sub
End Class
