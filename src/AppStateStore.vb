''' <summary>
''' Values shared between the windows while the program runs: the main window's handle, the path of
''' the last temporary file and the capture that Timer2 is waiting for (1 area, 2 desktop,
''' 9 clipboard, 0 none).
''' </summary>
Public NotInheritable Class AppStateStore
    Public Shared Property WindowHandle As IntPtr
    Public Shared Property TempFilePath As String = ""
    Public Shared Property CaptureState As Integer
End Class
