Public Class renzokuset

    Private Sub renzokuset_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UITheme.Apply(Me)
        Me.Icon = My.Resources.madoico
        TextBox1.Text = SettingsManager.Instance.GetValue("renzokufolder")
        TextBox2.Text = SettingsManager.Instance.GetValue("renzokukankaku")
        TextBox3.Text = SettingsManager.Instance.GetValue("renzokukaisu")
        TextBox4.Text = SettingsManager.Instance.GetValue("settouji")
    End Sub

    ''' <summary>
    ''' The run's own checks came before this dialog, so an empty folder or a non-positive interval
    ''' or count is refused here instead of reaching the timers.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim kankaku, kaisu As Integer
        If TextBox1.Text = "" OrElse Not Integer.TryParse(TextBox2.Text, kankaku) OrElse kankaku < 1 OrElse Not Integer.TryParse(TextBox3.Text, kaisu) OrElse kaisu < 1 Then
            MessageBox.Show("保存先フォルダ、撮影間隔、撮影回数を正しく入力してください。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        SettingsManager.Instance.SetValue("renzokufolder", TextBox1.Text)
        SettingsManager.Instance.SetValue("renzokukankaku", kankaku)
        SettingsManager.Instance.SetValue("renzokukaisu", kaisu)
        SettingsManager.Instance.SetValue("settouji", TextBox4.Text)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
