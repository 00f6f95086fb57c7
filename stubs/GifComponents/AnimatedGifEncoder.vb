' Stand-in for Gif.Components (AnimatedGifEncoder), the GIF encoder this program used, which no
' package registry serves. It has only the members AnimatedGifForm calls and hands the encoding to
' SixLabors.ImageSharp.
Imports System.IO
Imports SixLabors.ImageSharp
Imports SixLabors.ImageSharp.Formats.Gif
Imports SixLabors.ImageSharp.PixelFormats

Public Class AnimatedGifEncoder
    Private _file As String
    Private _delay As Integer
    Private _repeat As Integer = -1
    Private _gif As Image(Of Rgba32)

    ''' <summary>Starts a GIF to be written to file by Finish.</summary>
    Public Function Start(ByVal file As String) As Boolean
        _file = file
        Return True
    End Function

    ''' <summary>Delay between frames in milliseconds (kept in hundredths of a second).</summary>
    Public Sub SetDelay(ByVal ms As Integer)
        _delay = CInt(Math.Round(ms / 10.0F))
    End Sub

    ''' <summary>-1 plays once (the default), 0 repeats forever, n repeats n times.</summary>
    Public Sub SetRepeat(ByVal iter As Integer)
        _repeat = iter
    End Sub

    ''' <summary>Adds a frame; the first frame sets the size, later ones are drawn at the top left of it.</summary>
    Public Function AddFrame(ByVal im As System.Drawing.Image) As Boolean
        Dim w As Integer = If(_gif Is Nothing, im.Width, _gif.Width)
        Dim h As Integer = If(_gif Is Nothing, im.Height, _gif.Height)
        Dim frame As Image(Of Rgba32)
        Using bmp As New System.Drawing.Bitmap(w, h), ms As New MemoryStream()
            Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp)
                g.DrawImage(im, 0, 0, im.Width, im.Height)
            End Using
            bmp.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
            ms.Position = 0
            frame = Image.Load(Of Rgba32)(ms)
        End Using
        frame.Frames.RootFrame.Metadata.GetGifMetadata().FrameDelay = _delay
        If _gif Is Nothing Then
            _gif = frame
        Else
            _gif.Frames.AddFrame(frame.Frames.RootFrame)
            frame.Dispose()
        End If
        Return True
    End Function

    ''' <summary>Writes the GIF to the file given to Start.</summary>
    Public Function Finish() As Boolean
        If _gif Is Nothing Then Return False
        _gif.Metadata.GetGifMetadata().RepeatCount = CUShort(If(_repeat < 0, 1, _repeat))
        _gif.SaveAsGif(_file)
        _gif.Dispose()
        _gif = Nothing
        Return True
    End Function
End Class
