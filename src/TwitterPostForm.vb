''' <summary>
''' Lets the user post the shown picture with the typed text through ServerService.imageTweet, but
''' only when both stored credential values are non-empty. CheckBox1 writes "0" or "1" to the
''' TweetWindow setting as soon as it changes, and when it is checked the form also closes after a
''' successful post. The form copies MainForm's TopMost state when it loads.
''' </summary>
Public Class TwitterPostForm
    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Dim sf = New SettingsForm()
        sf.Show()
        ' These two calls go to the settings window only after it has been shown.
        sf.ServerSetting()
        sf.Button7.PerformClick()
    End Sub

    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
        ' TextLength counts UTF-16 chars, so a character outside the BMP, such as most emoji, adds
        ' 2 to the count.
        Label15.Text = TextBox5.TextLength.ToString + "文字"
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        ' Or evaluates both lookups without short-circuiting, and an empty value for either key
        ' stops the post.
        If SettingsManager.Instance.GetValue("AccessToken") = "" Or SettingsManager.Instance.GetValue("AccessKey") = "" Then
            MessageBox.Show("サンプルサービスのアカウント設定が行われていません。設定画面からおこなってください。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Dim ss As New ServerService

        ' On failure nothing is shown here and the form stays open.
        If ss.imageTweet(PictureBox1.Image, TextBox5.Text) Then
            MessageBox.Show("Twitterに投稿しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If CheckBox1.Checked Then
                Me.Close()
            End If
        End If

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            SettingsManager.Instance.SetValue("TweetWindow", "0")
            MessageBox.Show("こんな画面を出してごめんなさい。設定画面から、またこの画面を出せるように設定できます。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            SettingsManager.Instance.SetValue("TweetWindow", "1")
        End If
    End Sub

    Private Sub TwitterPostForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UITheme.Apply(Me)
        Me.Icon = My.Resources.madoico
        ' The TopMost state is copied once at load, so later changes to MainForm are not followed.
        If MainForm.TopMost = True Then
            Me.TopMost = True
        Else
            Me.TopMost = False
        End If
    End Sub

End Class
