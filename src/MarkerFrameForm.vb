''' <summary>
''' The frame around the cursor; MainForm's Timer6 centres it on the cursor by its Width and Height.
''' </summary>
Public Class MarkerFrameForm

    Private Sub MarkerFrameForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UITheme.Apply(Me)
        Me.Icon = My.Resources.madoico
        ' The themed background is the see-through key, so only the red edge drawn below shows.
        Me.TransparencyKey = Me.BackColor
    End Sub

    ''' <summary>
    ''' Each time it is shown, the frame starts around the cursor, where Timer6 would put it.
    ''' </summary>
    Private Sub MarkerFrameForm_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        If Visible Then SetDesktopLocation(Cursor.Position.X - Width \ 2, Cursor.Position.Y - Height \ 2)
    End Sub

    Private Sub MarkerFrameForm_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
        Using p As New Pen(Color.Red, 4)
            e.Graphics.DrawRectangle(p, 2, 2, ClientSize.Width - 4, ClientSize.Height - 4)
        End Using
    End Sub
End Class
