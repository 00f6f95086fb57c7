''' <summary>
''' Places the main window so that Panel1, the capture area, covers the X, Y, width and height
''' entered here, in screen coordinates as the title bar shows them.
''' </summary>
Public Class ManualSizeForm

    Private Sub ManualSizeForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UITheme.Apply(Me)
        Me.Icon = My.Resources.madoico
        Dim r As Rectangle = MainForm.Panel1.RectangleToScreen(MainForm.Panel1.ClientRectangle)
        NumericUpDown1.Value = r.X
        NumericUpDown2.Value = r.Y
        NumericUpDown3.Value = r.Width
        NumericUpDown4.Value = r.Height
    End Sub

    ''' <summary>
    ''' The frame and menu around Panel1 keep their size, so the window moves and grows by the
    ''' difference between Panel1's rectangle and the one wanted.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim r As Rectangle = MainForm.Panel1.RectangleToScreen(MainForm.Panel1.ClientRectangle)
        Dim b As Rectangle = MainForm.Bounds
        MainForm.Bounds = New Rectangle(b.X + NumericUpDown1.Value - r.X, b.Y + NumericUpDown2.Value - r.Y,
                                        b.Width + NumericUpDown3.Value - r.Width, b.Height + NumericUpDown4.Value - r.Height)
    End Sub
End Class
