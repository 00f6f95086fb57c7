''' <summary>
''' On load, themes the window, sets its icon and opens the address typed into webcap's TextBox1.
''' </summary>
Public Class webcapbrowser

    Private Sub webcapbrowser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UITheme.Apply(Me)
        Me.Icon = My.Resources.madoico
        WebBrowser1.Navigate(webcap.TextBox1.Text)
    End Sub
End Class
