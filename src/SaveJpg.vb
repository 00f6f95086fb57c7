Imports System.Drawing.Imaging

''' <summary>
''' Saves an image as a JPEG file by choosing the installed JPEG encoder and handing it the quality
''' as its one encoder parameter.
''' </summary>
Public Module SaveJpg
    ''' <summary>
    ''' Writes pathWithoutExtension + ".jpg" at the given JPEG quality (0–100).
    ''' </summary>
    Public Sub SaveImage(ByVal pathWithoutExtension As String, ByVal image As Image, ByVal quality As Long)
        ' First throws if no installed encoder matches the JPEG format ID.
        Dim codec As ImageCodecInfo = ImageCodecInfo.GetImageEncoders().First(Function(c) c.FormatID = ImageFormat.Jpeg.Guid)
        Using parameters As New EncoderParameters(1)
            parameters.Param(0) = New EncoderParameter(Encoder.Quality, quality)
            image.Save(pathWithoutExtension & ".jpg", codec, parameters)
        End Using
    End Sub
End Module
