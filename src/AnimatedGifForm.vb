Imports Gif.Components

Public Class AnimatedGifForm

    Private Sub AnimatedGifForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UITheme.Apply(Me)
        Me.Icon = My.Resources.madoico
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Only OK copies the chosen folder into TextBox1; Cancel keeps whatever path was there,
        ' and MakeGif reads the box again rather than a stored copy.
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            TextBox1.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The folder is checked before the save dialog opens, so a missing folder is reported
        ' without first asking for an output file name.
        If Not IO.Directory.Exists(TextBox1.Text) Then
            MessageBox.Show("フォルダが見つかりません。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            MakeGif(SaveFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Writes one animated GIF to path, one frame per image in TextBox1's folder in name order.
    ''' </summary>
    Friend Sub MakeGif(ByVal path As String)
        ' GetFiles lists the top folder only. The extension is lowercased before the test, so .PNG
        ' counts. The ordinal sort compares character codes, so img10.png comes before img2.png
        ' because '1' is below '2'.
        Dim files As String() = IO.Directory.GetFiles(TextBox1.Text).Where(Function(f) {".bmp", ".gif", ".jpg", ".jpeg", ".png"}.Contains(IO.Path.GetExtension(f).ToLower())).OrderBy(Function(f) f, StringComparer.Ordinal).ToArray()
        ' An empty folder returns here, before encoder.Start is called with the output path.
        If files.Length = 0 Then
            MessageBox.Show("フォルダに画像がありません。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim encoder As New AnimatedGifEncoder()
        encoder.Start(path)
        encoder.SetDelay(NumericUpDown1.Value)
        ' 0 repeats forever, -1 plays once.
        encoder.SetRepeat(If(CheckBox1.Checked, 0, -1))
        For Each f As String In files
            ' Each image is disposed right after AddFrame, so only one decoded frame is held at a
            ' time and each source file is released before the next one is opened.
            Using img As Image = Image.FromFile(f)
                encoder.AddFrame(img)
            End Using
        Next
        encoder.Finish()
        MessageBox.Show("GIFアニメーションを保存しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Close()
    End Sub
End Class
