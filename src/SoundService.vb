Imports System.IO
Imports System.Media
Imports System.Threading.Tasks

''' <summary>
''' Plays Sounds/{name}.wav from the program's folder on a worker thread, so a missing file or a
''' missing audio device never reaches or holds up the capture.
''' </summary>
Public Class SoundService
    Public Sub Play(ByVal name As String)
        Dim file As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Sounds", name & ".wav")
        Task.Run(Sub()
                     Try
                         Using player As New SoundPlayer(file)
                             player.PlaySync()
                         End Using
                     Catch
                     End Try
                 End Sub)
    End Sub
End Class
