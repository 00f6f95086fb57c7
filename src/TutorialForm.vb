''' <summary>
''' The first-run guide: MainForm shows it at start while tushow is 0; ticking the box stores 1.
''' </summary>
Public Class TutorialForm

    Private Sub TutorialForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UITheme.Apply(Me)
        Me.Icon = My.Resources.madoico
        CheckBox1.Checked = (SettingsManager.Instance.GetIntValue("tushow") = 1)
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        SettingsManager.Instance.SetValue("tushow", If(CheckBox1.Checked, 1, 0))
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
