Public Class picsave

    Private Sub picsave_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UITheme.Apply(Me)
        Me.Icon = My.Resources.madoico
    End Sub

    ''' <summary>
    ''' Opens in defaultfolder with the defaulttype filter chosen; autofilename 1 fills in the name
    ''' from the fnametemp template.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        SaveFileDialog1.InitialDirectory = SettingsManager.Instance.GetValue("defaultfolder")
        ' The filter is "label|pattern|..." with the defaulttype labels, so label k sits at 2(k-1).
        SaveFileDialog1.FilterIndex = Array.IndexOf(SaveFileDialog1.Filter.Split("|"c), SettingsManager.Instance.GetValue("defaulttype")) \ 2 + 1
        If SettingsManager.Instance.GetValue("autofilename") = 1 Then
            SaveFileDialog1.FileName = MainForm.createFileName()
        End If
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            SaveAs(SaveFileDialog1.FileName, SaveFileDialog1.FilterIndex)
            If SettingsManager.Instance.GetValue("dialogclose") = 1 Then
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the shown image to path in the format of filterIndex (1 PNG, 2 JPG, 3 BMP, 4 GIF,
    ''' 5 TIFF). SaveJpg adds ".jpg" itself, so the JPG path loses its extension first.
    ''' </summary>
    Public Sub SaveAs(ByVal path As String, ByVal filterIndex As Integer)
        Select Case filterIndex
            Case 1 : PictureBox1.Image.Save(path, Imaging.ImageFormat.Png)
            Case 2 : SaveJpg.SaveImage(IO.Path.ChangeExtension(path, Nothing), PictureBox1.Image, SettingsManager.Instance.GetValue("jpgquality"))
            Case 3 : PictureBox1.Image.Save(path, Imaging.ImageFormat.Bmp)
            Case 4 : saveGif.SaveImage(path, PictureBox1.Image)
            Case 5 : PictureBox1.Image.Save(path, Imaging.ImageFormat.Tiff)
        End Select
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Clipboard.SetImage(PictureBox1.Image)
    End Sub
End Class
