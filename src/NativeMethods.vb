' Declares user32 imports for reading and setting the foreground window and for reading a window's
' outer rectangle, which these calls fill into RECT.
Imports System.Runtime.InteropServices

''' <summary>
''' The user32 calls the main window makes.
''' </summary>
Public NotInheritable Class NativeMethods
    <DllImport("user32.dll", EntryPoint:="GetForegroundWindow")> _
    Public Shared Function GetForegroundWindow() As IntPtr
    End Function
    <DllImport("user32.dll", EntryPoint:="SetForegroundWindow")> _
    Public Shared Function SetForegroundWindow(ByVal hWnd As IntPtr) As Int32
    End Function
    <DllImport("user32.dll", EntryPoint:="GetWindowRect")> _
    Public Shared Function GetWindowRect(ByVal hwnd As IntPtr, ByRef lpRect As RECT) As Int32
    End Function
    ''' <summary>
    ''' The fields follow the native edge order; width is right minus left, so edges at 100 and 350
    ''' give 250.
    ''' </summary>
    Public Structure RECT
        Public left As Integer
        Public top As Integer
        Public right As Integer
        Public bottom As Integer
    End Structure
End Class
