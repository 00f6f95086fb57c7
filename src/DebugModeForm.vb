''' <summary>
''' MainForm's Timer9 writes the cursor position to Label4 and 透過/非透過 to Label5.
''' </summary>
Public Class DebugModeForm

    Private Sub DebugModeForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UITheme.Apply(Me)
        Me.Icon = My.Resources.madoico
    End Sub
End Class
