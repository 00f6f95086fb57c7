Imports System.Drawing.Imaging
Imports System.Reflection

Public Class GifWebcapTests
    ''' <summary>Opens a window through its menu item.</summary>
    Private Function Open(Of T As Form)(ByVal item As ToolStripMenuItem) As T
        Ui.Post(Sub() item.PerformClick())
        Return Ui.OpenForm(Of T)()
    End Function

    ''' <summary>Waits for Mono's message box, closes it and returns its text.</summary>
    Private Function CloseMessage() As String
        Dim box As Form = Nothing
        Assert.True(Ui.WaitFor(Function()
                                   box = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = "MessageBoxForm")
                                   Return box IsNot Nothing
                               End Function, 10000))
        Return Ui.Run(Function()
                          box.Close()
                          Return CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                      End Function)
    End Function

    <Fact>
    Public Sub GifWindowWritesOneFramePerImage()
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        For i As Integer = 1 To 3
            Using b As New Bitmap(40, 30), g As Graphics = Graphics.FromImage(b)
                g.Clear(Color.FromArgb(i * 80, 0, 0))
                b.Save(Path.Combine(dir, "a" & i & ".png"), ImageFormat.Png)
            End Using
        Next
        Dim gif As String = Path.Combine(dir, "out.gif")
        Dim f As AnimatedGifForm = Open(Of AnimatedGifForm)(Ui.Main.GIFアニメーションの作成NToolStripMenuItem)
        Ui.Post(Sub()
                    f.TextBox1.Text = dir
                    f.MakeGif(gif)
                End Sub)
        Assert.Equal("GIFアニメーションを保存しました。", CloseMessage())
        Assert.True(Ui.WaitFor(Function() f.IsDisposed))
        Using img As Image = Image.FromFile(gif)
            Assert.Equal(3, img.GetFrameCount(FrameDimension.Time))
        End Using
        Directory.Delete(dir, True)
    End Sub

    <Fact>
    Public Sub WebcapRefusesEmptyAddress()
        Dim w As webcap = Open(Of webcap)(Ui.Main.ウェブページのキャプチャPToolStripMenuItem)
        Ui.Post(Sub() w.Button4.PerformClick())
        Assert.Equal("URL が入力されていません。", CloseMessage())
        Ui.Run(Sub() w.Close())
    End Sub
End Class
