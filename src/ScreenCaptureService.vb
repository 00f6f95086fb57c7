''' <summary>
''' Takes the screen images: the capture panel's screen rectangle, the primary screen, or the
''' clipboard's bitmap. The cursor is drawn in when the cursorOn function says so at capture time;
''' the debug overlay (debugOn) is drawn by MainForm.DrawDebugOverlay.
''' </summary>
Public Class ScreenCaptureService
    ''' <summary>
    ''' Chooses between copying pixels straight from the screen and sending Ctrl+Print Screen, then
    ''' reading the clipboard image.
    ''' </summary>
    Public Enum CaptureMethod
        CopyFromScreen
        PrintScreen
    End Enum

    Private ReadOnly Panel1 As Panel
    Private ReadOnly _cursorOn As Func(Of Boolean)

    ''' <summary>
    ''' Stores the panel whose screen rectangle is captured and the cursor callback, which is asked
    ''' again at every capture.
    ''' </summary>
    Public Sub New(ByVal panel As Panel, ByVal cursorOn As Func(Of Boolean), ByVal debugOn As Func(Of Boolean))
        Panel1 = panel
        _cursorOn = cursorOn
    End Sub

    Public Function CaptureArea(ByVal method As CaptureMethod) As Bitmap
        If method = CaptureMethod.PrintScreen Then Return prtAreaCap()

        ' The panel's client area is turned into screen coordinates; for example, a 300×200 client
        ' area whose corner sits at screen (110,140) is copied from there.
        Dim rect As Rectangle = Panel1.RectangleToScreen(Panel1.ClientRectangle)
        Dim myimg As Bitmap = New Bitmap(rect.Width, rect.Height, Imaging.PixelFormat.Format32bppArgb)
        Using g As Graphics = Graphics.FromImage(myimg)
            g.CopyFromScreen(rect.X, rect.Y, 0, 0, rect.Size, CopyPixelOperation.SourceCopy)
        End Using
        ' The cursor is drawn onto the copy r, which is what gets returned.
        Dim r As New Bitmap(myimg)
        myimg.Dispose()
        Dim g2 As Graphics = Graphics.FromImage(r)
        If _cursorOn() Then
            Dim cp As Point
            ' The screen cursor position is turned into panel coordinates, so the cursor lands
            ' where it appeared inside the captured area.
            cp = Panel1.PointToClient(Cursor.Position)
            ' Only the location is set; the rectangle's size stays zero.
            Dim cursorRect As New Rectangle

            cursorRect.X = cp.X
            cursorRect.Y = cp.Y
            Cursors.Default.Draw(g2, cursorRect)

        End If
        g2.Dispose()
        Return r
    End Function

    Public Function CaptureDesktop(ByVal method As CaptureMethod) As Bitmap
        If method = CaptureMethod.PrintScreen Then Return prtDeskCap()

        ' Only the primary screen's bounds are used, so other monitors are not part of the image.
        Dim myimg As Bitmap = New Bitmap(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width, System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height, Imaging.PixelFormat.Format32bppArgb)
        Using g As Graphics = Graphics.FromImage(myimg)
            g.CopyFromScreen(System.Windows.Forms.Screen.PrimaryScreen.Bounds.X, System.Windows.Forms.Screen.PrimaryScreen.Bounds.Y, 0, 0,
                                System.Windows.Forms.Screen.PrimaryScreen.Bounds.Size, CopyPixelOperation.SourceCopy)
        End Using
        Dim r As New Bitmap(myimg)
        myimg.Dispose()
        Dim g2 As Graphics = Graphics.FromImage(r)
        ' The image's origin is the primary screen's corner, so the cursor is drawn at its screen
        ' position as it is.
        DrawDesktopCursor(g2)
        g2.Dispose()
        Return r
    End Function

    Private Function prtAreaCap() As Bitmap
        Dim rect As Rectangle = Panel1.RectangleToScreen(Panel1.ClientRectangle)
        ' SendWait waits for the keystroke to be processed before the clipboard is read; the
        ' capture replaces what the clipboard held.
        System.Windows.Forms.SendKeys.SendWait("^{PRTSC}")
        Dim cboardImg As Image = Clipboard.GetImage()
        Dim r As New Bitmap(rect.Width, rect.Height)
        Dim g As Graphics = Graphics.FromImage(r)
        ' The panel's screen coordinates are used directly as the source rectangle within the
        ' clipboard image.
        Dim sr As New Rectangle(rect.X, rect.Y, rect.Width, rect.Height)
        Dim dr As New Rectangle(0, 0, sr.Width, sr.Height)
        g.DrawImage(cboardImg, dr, sr, GraphicsUnit.Pixel)
        Dim r2 As New Bitmap(r)
        Dim g2 As Graphics = Graphics.FromImage(r2)
        If _cursorOn() Then
            Dim cp As Point
            cp = Panel1.PointToClient(Cursor.Position)
            Dim cursorRect As New Rectangle

            cursorRect.X = cp.X
            cursorRect.Y = cp.Y
            Cursors.Default.Draw(g2, cursorRect)

        End If
        g.Dispose()
        g2.Dispose()
        r.Dispose()
        cboardImg.Dispose()
        Return r2
    End Function

    Private Function prtDeskCap() As Bitmap
        System.Windows.Forms.SendKeys.SendWait("^{PRTSC}")
        Dim cboardImg As Image = Clipboard.GetImage()
        ' The whole clipboard image is copied at its own size.
        Dim r As New Bitmap(cboardImg.Width, cboardImg.Height)
        Dim g As Graphics = Graphics.FromImage(r)
        Dim sr As New Rectangle(0, 0, cboardImg.Width, cboardImg.Height)
        Dim dr As New Rectangle(0, 0, sr.Width, sr.Height)
        g.DrawImage(cboardImg, dr, sr, GraphicsUnit.Pixel)
        Dim r2 As New Bitmap(r)
        Dim g2 As Graphics = Graphics.FromImage(r2)
        DrawDesktopCursor(g2)
        g.Dispose()
        g2.Dispose()
        r.Dispose()
        cboardImg.Dispose()
        Return r2
    End Function

    Private Sub DrawDesktopCursor(ByVal g2 As Graphics)
        If _cursorOn() Then
            Dim cp As Point
            cp = Cursor.Position

            Dim cursorRect As New Rectangle

            cursorRect.X = cp.X
            cursorRect.Y = cp.Y
            Cursors.Default.Draw(g2, cursorRect)

        End If
    End Sub

    ''' <summary>
    ''' Nothing when the clipboard holds no bitmap.
    ''' </summary>
    Public Function CaptureFromClipboard() As Bitmap
        ' The clipboard bitmap is returned as a new Bitmap copy.
        Dim ido As IDataObject = Clipboard.GetDataObject()
        If ido IsNot Nothing AndAlso ido.GetDataPresent(DataFormats.Bitmap) Then
            Dim img As Image = CType(ido.GetData(DataFormats.Bitmap, True), Image)
            Return New Bitmap(img)
        End If
        Return Nothing
    End Function
End Class
