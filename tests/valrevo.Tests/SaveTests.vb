''' <summary>
''' Checks the image-saving paths: the save form writing each of its five formats, JPEG quality
''' affecting file size, and the continuous-capture settings form storing its four fields.
''' </summary>
Public Class SaveTests
    <Fact>
    Public Sub SaveDialogWritesEachOfTheFiveFormats()
        Dim dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
        Dim exts = {"png", "jpg", "bmp", "gif", "tiff"}
        ' Leading bytes of the PNG, JPEG, BMP, GIF and little-endian TIFF signatures, in the same
        ' order as exts.
        Dim heads = {"89-50-4E-47", "FF-D8-FF", "42-4D", "47-49-46", "49-49-2A"}
        Ui.Run(Sub()
                   Using f As New picsave()
                       f.PictureBox1.Image = New Bitmap(40, 30)
                       For i = 1 To 5
                           ' Format numbers 1 to 5 follow the order of exts.
                           f.SaveAs(Path.Combine(dir, "a." & exts(i - 1)), i)
                       Next
                   End Using
               End Sub)
        For i = 0 To 4
            Assert.StartsWith(heads(i), BitConverter.ToString(File.ReadAllBytes(Path.Combine(dir, "a." & exts(i)))))
        Next
    End Sub

    <Fact>
    Public Sub SaveJpgLowerQualityGivesSmallerFile()
        Dim bmp As New Bitmap(64, 64)
        For x = 0 To 63
            For y = 0 To 63
                ' A gradient with varied colours gives JPEG detail to discard, so quality 10
                ' yields a smaller file than 95.
                bmp.SetPixel(x, y, Color.FromArgb(x * 4, y * 4, (x * y) Mod 256))
            Next
        Next
        Dim p As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        ' SaveJpg is given the path without an extension, and the files are then read as p &
        ' "hi.jpg" and p & "lo.jpg".
        SaveJpg.SaveImage(p & "hi", bmp, 95)
        SaveJpg.SaveImage(p & "lo", bmp, 10)
        Assert.True(New FileInfo(p & "lo.jpg").Length < New FileInfo(p & "hi.jpg").Length)
    End Sub

    <Fact>
    Public Sub RenzokusetOkSavesItsFourValues()
        Ui.Run(Sub()
                   Dim f As New renzokuset()
                   f.Show()
                   f.TextBox1.Text = "/tmp/ren/"
                   f.TextBox2.Text = "500"
                   f.TextBox3.Text = "3"
                   f.TextBox4.Text = "shot"
                   f.Button1.PerformClick()
               End Sub)
        Dim s As SettingsManager = SettingsManager.Instance
        ' All four values are read back as strings, the numeric fields included.
        Assert.Equal({"/tmp/ren/", "500", "3", "shot"}, {"renzokufolder", "renzokukankaku", "renzokukaisu", "settouji"}.Select(Function(k) s.GetValue(k).ToString()))
    End Sub
End Class
