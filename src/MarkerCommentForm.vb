''' <summary>
''' On loading, takes the shared UITheme styling and the application icon.
''' </summary>
Public Class MarkerCommentForm

    Private Sub MarkerCommentForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UITheme.Apply(Me)
        Me.Icon = My.Resources.madoico
    End Sub
End Class
