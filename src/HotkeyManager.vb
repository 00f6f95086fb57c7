''' <summary>
''' Registers system-wide Windows hotkeys on one window handle through user32 RegisterHotKey, taking
''' each modifier mask and virtual-key code from SettingsManager, and remembers which ids succeeded
''' so they can be released later. Register always releases the previous set under the old handle
''' before it stores the new handle, and it registers only when "hk_enable" is 1. Every registration
''' adds MOD_NOREPEAT. WM_HOTKEY is the message Windows posts to that window when a hotkey fires,
''' and its wParam carries one of the ID_HK_* values.
''' </summary>
Public NotInheritable Class HotkeyManager
    Public Const WM_HOTKEY As Integer = &H312
    Public Const ID_HK_AREA As Integer = 9001
    Public Const ID_HK_RENAREA As Integer = 9002
    Public Const ID_HK_DESK As Integer = 9003
    Public Const ID_HK_REND As Integer = 9004

    Public Const MOD_ALT As Integer = &H1
    Public Const MOD_CONTROL As Integer = &H2
    Public Const MOD_SHIFT As Integer = &H4
    ''' <summary>
    ''' Holding the keys down then raises one notification instead of auto-repeated ones.
    ''' </summary>
    Public Const MOD_NOREPEAT As Integer = &H4000

    Private Shared _instance As HotkeyManager
    Private _windowHandle As IntPtr = IntPtr.Zero
    ''' <summary>
    ''' Holds only the ids whose RegisterHotKey call returned True, so UnregisterAll never releases
    ''' an id that failed to register.
    ''' </summary>
    Private _registered As System.Collections.Generic.List(Of Integer)

    <System.Runtime.InteropServices.DllImport("user32.dll", SetLastError:=True)>
    Private Shared Function RegisterHotKey(ByVal hWnd As IntPtr, ByVal id As Integer, ByVal fsModifiers As Integer, ByVal vk As Integer) As Boolean
    End Function

    <System.Runtime.InteropServices.DllImport("user32.dll", SetLastError:=True)>
    Private Shared Function UnregisterHotKey(ByVal hWnd As IntPtr, ByVal id As Integer) As Boolean
    End Function

    Public Shared ReadOnly Property Instance() As HotkeyManager
        Get
            If _instance Is Nothing Then
                _instance = New HotkeyManager()
            End If
            Return _instance
        End Get
    End Property

    Private Sub New()
        _registered = New System.Collections.Generic.List(Of Integer)
    End Sub

    Public Sub Register(ByVal windowHandle As IntPtr)
        ' This runs before the new handle is stored because unregistering must use the handle the
        ' hotkeys were registered on. Calling Register again therefore moves the hotkeys to the
        ' new window.
        UnregisterAll()
        _windowHandle = windowHandle
        If SettingsManager.Instance.GetIntValue("hk_enable") = 1 Then
            TryRegister(ID_HK_AREA, "hk_area_mod", "hk_area_key")
            TryRegister(ID_HK_RENAREA, "hk_renarea_mod", "hk_renarea_key")
            TryRegister(ID_HK_DESK, "hk_desk_mod", "hk_desk_key")
            TryRegister(ID_HK_REND, "hk_rend_mod", "hk_rend_key")
        End If
    End Sub

    Public Sub UnregisterAll()
        ' Before the first Register the handle is still Zero and the list is empty, so there is
        ' nothing to release.
        If _windowHandle = IntPtr.Zero Then Return
        For Each id As Integer In _registered
            UnregisterHotKey(_windowHandle, id)
        Next
        _registered.Clear()
    End Sub

    Private Sub TryRegister(ByVal id As Integer, ByVal modKey As String, ByVal vkKey As String)
        Dim mods As Integer = SettingsManager.Instance.GetIntValue(modKey)
        Dim vk As Integer = SettingsManager.Instance.GetIntValue(vkKey)
        ' A key code of 0 means no key is set, so the hotkey is skipped. For example, mods 2 and
        ' vk 0x41 register as Ctrl+A with modifier value 0x4002.
        If vk <> 0 Then
            ' If the call fails, for example because another program already holds the
            ' combination, the id is left out of the list and no error is raised.
            If RegisterHotKey(_windowHandle, id, mods Or MOD_NOREPEAT, vk) Then
                _registered.Add(id)
            End If
        End If
    End Sub
End Class
