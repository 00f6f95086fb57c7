Imports Microsoft.Win32

''' <summary>
''' The program's one settings store, kept per user in the registry under
''' HKEY_CURRENT_USER\Software\valrevo. A value reads back as it was written (Integer or String); a
''' key never written reads as Nothing.
''' </summary>
Public NotInheritable Class SettingsManager
    Private Const KeyPath As String = "Software\valrevo"
    Private Shared _instance As SettingsManager
    ' Mono's registry fails when two threads open the same key at once.
    Private Shared ReadOnly _lock As New Object

    Public Shared ReadOnly Property Instance() As SettingsManager
        Get
            If _instance Is Nothing Then
                _instance = New SettingsManager()
            End If
            Return _instance
        End Get
    End Property

    Private Sub New()
    End Sub

    Public Function GetValue(ByVal key As String) As Object
        SyncLock _lock
            Using rk As RegistryKey = Registry.CurrentUser.OpenSubKey(KeyPath)
                If rk Is Nothing Then Return Nothing
                Return rk.GetValue(key)
            End Using
        End SyncLock
    End Function

    ''' <summary>
    ''' The stored value as an Integer, or 0 where nothing usable is stored.
    ''' </summary>
    Public Function GetIntValue(ByVal key As String) As Integer
        Dim result As Integer
        Dim value As Object = GetValue(key)
        If value IsNot Nothing AndAlso Integer.TryParse(value.ToString(), result) Then Return result
        Return 0
    End Function

    Public Sub SetValue(ByVal key As String, ByVal value As Object)
        SyncLock _lock
            Using rk As RegistryKey = Registry.CurrentUser.CreateSubKey(KeyPath)
                If TypeOf value Is Integer Then
                    rk.SetValue(key, value, RegistryValueKind.DWord)
                Else
                    rk.SetValue(key, If(value Is Nothing, "", value.ToString()), RegistryValueKind.String)
                End If
            End Using
        End SyncLock
    End Sub
End Class
