''' <summary>
''' On load the form applies UITheme and sets its icon; clicking Button1 records 1 under the
''' "xpmode" setting, then closes the form.
''' </summary>
Public Class CompatibilityModeForm

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        SettingsManager.Instance.SetValue("xpmode", 1)
        Me.Close()
    End Sub

    Private Sub CompatibilityModeForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UITheme.Apply(Me)
        Me.Icon = My.Resources.madoico
    End Sub
End Class
