Imports System.Reflection
Imports System.Runtime.InteropServices

Public Class SettingsTests
    <DllImport("user32.dll")>
    Private Shared Function RegisterHotKey(ByVal hWnd As IntPtr, ByVal id As Integer, ByVal fsModifiers As Integer, ByVal vk As Integer) As Boolean
    End Function

    <DllImport("user32.dll")>
    Private Shared Function UnregisterHotKey(ByVal hWnd As IntPtr, ByVal id As Integer) As Boolean
    End Function

    ''' <summary>Whether no one holds the combination, found by taking it and giving it back.</summary>
    Private Shared Function Free(ByVal mods As Integer, ByVal vk As Integer) As Boolean
        ' The call takes the combination with no window and id 1. It succeeds only if nobody else
        ' holds the combination.
        Free = RegisterHotKey(IntPtr.Zero, 1, mods, vk)
        If Free Then UnregisterHotKey(IntPtr.Zero, 1)
    End Function

    <Fact>
    Public Sub ValuesReadBackAsWritten()
        SettingsManager.Instance.SetValue("test_int", 42)
        SettingsManager.Instance.SetValue("test_str", "窓")
        Assert.Equal(42, SettingsManager.Instance.GetValue("test_int"))
        Assert.Equal("窓", SettingsManager.Instance.GetValue("test_str"))
    End Sub

    <Fact>
    Public Sub NeverWrittenKeyReadsNothing()
        Dim s As SettingsManager = SettingsManager.Instance
        Assert.Null(s.GetValue("test_never"))
        ' The missing value is Nothing, which does not equal 1 but does equal the empty string
        ' under VB's loose comparison.
        Assert.False(s.GetValue("test_never") = 1)
        Assert.True(s.GetValue("test_never") = "")
        Assert.Equal(0, s.GetIntValue("test_never"))
    End Sub

    <Fact>
    Public Sub FavouriteLabels()
        ' A width of 0 means slot 0 is not registered, so its item should get the fixed
        ' placeholder label. Slot 1 should show its detail text.
        SettingsManager.Instance.SetValue("favsize0Width", 0)
        SettingsManager.Instance.SetValue("favsize1Width", 640)
        SettingsManager.Instance.SetValue("favsize1detail", "640x480")
        Dim items As ToolStripMenuItem() = {New ToolStripMenuItem(), New ToolStripMenuItem()}
        FavoriteWindowSizeManager.RefreshMenuItems(items)
        Assert.Equal("未登録", items(0).Text)
        Assert.Equal("640x480", items(1).Text)
    End Sub

    <Fact>
    Public Sub HotkeysRegisterOnlyKeyedIdsWhenEnabled()
        Dim s As SettingsManager = SettingsManager.Instance
        s.SetValue("hk_enable", 1)
        s.SetValue("hk_area_mod", HotkeyManager.MOD_CONTROL)
        s.SetValue("hk_area_key", &H7A)
        s.SetValue("hk_renarea_mod", HotkeyManager.MOD_SHIFT)
        ' Only the area hotkey has a nonzero key, so only its id should be registered.
        s.SetValue("hk_renarea_key", 0)
        s.SetValue("hk_desk_key", 0)
        s.SetValue("hk_rend_key", 0)
        Ui.Run(Sub() HotkeyManager.Instance.Register(Ui.Main.Handle))
        Assert.False(Free(HotkeyManager.MOD_CONTROL, &H7A))
        ' Shift with key 0 stays free, so the keyless id was skipped even though it has a
        ' modifier.
        Assert.True(Free(HotkeyManager.MOD_SHIFT, 0))
        Ui.Run(Sub() HotkeyManager.Instance.UnregisterAll())
        Assert.True(Free(HotkeyManager.MOD_CONTROL, &H7A))
        ' With hotkeys disabled, Register must take nothing, even though the area key is still
        ' set.
        s.SetValue("hk_enable", 0)
        Ui.Run(Sub() HotkeyManager.Instance.Register(Ui.Main.Handle))
        Assert.True(Free(HotkeyManager.MOD_CONTROL, &H7A))
    End Sub

    <Fact>
    Public Sub HotkeyMessageStartsAreaCapture()
        Dim started As Boolean = Ui.Run(Function()
                                            Dim m As Message = Message.Create(Ui.Main.Handle, HotkeyManager.WM_HOTKEY, New IntPtr(HotkeyManager.ID_HK_AREA), IntPtr.Zero)
                                            ' WndProc is protected, so reflection calls it
                                            ' directly with a WM_HOTKEY message carrying the area
                                            ' id.
                                            GetType(MainForm).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ui.Main, New Object() {m})
                                            Dim timer2 As Timer = GetType(MainForm).GetProperty("Timer2", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Ui.Main)
                                            Dim result As Boolean = AppStateStore.CaptureState = 1 AndAlso timer2.Enabled
                                            ' The timer and capture state are reset so later
                                            ' tests, which share this program instance, start
                                            ' idle.
                                            timer2.Stop()
                                            AppStateStore.CaptureState = 0
                                            Return result
                                        End Function)
        Assert.True(started)
    End Sub
End Class
