''' <summary>
''' Themed dialog that shows the program's assembly version after a fixed label and closes when its
''' button is clicked.
''' </summary>
Public Class VersionForm

    Private Sub VersionForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UITheme.Apply(Me)
        Me.Icon = My.Resources.madoico
        ' Version.ToString() gives all four parts, so version 1.2 shows as 1.2.0.0.
        Label2.Text = "バージョン " & My.Application.Info.Version.ToString()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
