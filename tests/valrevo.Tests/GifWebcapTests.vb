Imports System.Drawing.Imaging

''' <summary>
''' Opens the GIF and web-page capture windows from their menu items and checks one outcome of each.
''' A folder of three PNGs must become a three-frame GIF, and an empty address must be refused with
''' a message. Open posts the click so a window that shows a message box cannot hold up the test,
''' then waits for the form.
''' </summary>
Public Class GifWebcapTests
    ''' <summary>Opens a window through its menu item.</summary>
    Private Function Open(Of T As Form)(ByVal item As ToolStripMenuItem) As T
        Ui.Post(Sub() item.PerformClick())
        Return Ui.OpenForm(Of T)()
    End Function

    <Fact>
    Public Sub GifWindowWritesOneFramePerImage()
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        For i As Integer = 1 To 3
            Using b As New Bitmap(40, 30), g As Graphics = Graphics.FromImage(b)
                ' Red levels 80, 160 and 240 keep each frame different.
                g.Clear(Color.FromArgb(i * 80, 0, 0))
                b.Save(Path.Combine(dir, "a" & i & ".png"), ImageFormat.Png)
            End Using
        Next
        Dim gif As String = Path.Combine(dir, "out.gif")
        Dim f As AnimatedGifForm = Open(Of AnimatedGifForm)(Ui.Main.GIFアニメーションの作成NToolStripMenuItem)
        Ui.Post(Sub()
                    f.TextBox1.Text = dir
                    ' MakeGif is posted because it ends in a message box, which TakeMessage reads.
                    f.MakeGif(gif)
                End Sub)
        Assert.Equal("GIFアニメーションを保存しました。", Ui.TakeMessage())
        ' The window closes itself after saving.
        Assert.True(Ui.WaitFor(Function() f.IsDisposed))
        Using img As Image = Image.FromFile(gif)
            ' The frame count along the time dimension must equal the number of PNGs.
            Assert.Equal(3, img.GetFrameCount(FrameDimension.Time))
        End Using
        Directory.Delete(dir, True)
    End Sub

    <Fact>
    Public Sub WebcapRefusesEmptyAddress()
        Dim w As webcap = Open(Of webcap)(Ui.Main.ウェブページのキャプチャPToolStripMenuItem)
        Ui.Post(Sub() w.Button4.PerformClick())
        Assert.Equal("URL が入力されていません。", Ui.TakeMessage())
        Ui.Run(Sub() w.Close())
    End Sub
End Class
