''' <summary>
''' Lets the user set the main window's opacity. The track bar starts from the stored "sct" value,
''' and each scroll applies Value / 10 to MainForm at once, so 7 gives 0.7. OK stores the value
''' unless it is 0.
''' </summary>
Public Class OpacitySettingForm

    Private Sub TrackBar1_Scroll(sender As Object, e As EventArgs) Handles TrackBar1.Scroll
        MainForm.Opacity = TrackBar1.Value / 10
    End Sub

    Private Sub OpacitySettingForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UITheme.Apply(Me)
        Me.Icon = My.Resources.madoico
        TrackBar1.Value = CInt(SettingsManager.Instance.GetValue("sct"))
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' A value of 0 is refused and the form stays open, so this form never stores 0.
        If TrackBar1.Value = 0 Then
            MessageBox.Show("不透明度が 0 になっているため、設定できません。不透明度を上げてください。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        SettingsManager.Instance.SetValue("sct", TrackBar1.Value)

        Me.Close()
    End Sub
End Class
