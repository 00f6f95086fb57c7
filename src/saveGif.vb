''' <summary>
''' Writes the given image to path in GIF format through Image.Save.
''' </summary>
Public Module saveGif
    Public Sub SaveImage(ByVal path As String, ByVal image As Image)
        image.Save(path, Imaging.ImageFormat.Gif)
    End Sub
End Module
