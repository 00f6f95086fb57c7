''' <summary>
''' Buttons for what Alt + arrow (move) and Ctrl + arrow (size) do in MainForm_KeyDown, one pixel
''' per click.
''' </summary>
Public Class MoveResizeHandleForm

    Private Sub MoveResizeHandleForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UITheme.Apply(Me)
        Me.Icon = My.Resources.madoico
    End Sub

    ''' <summary>
    ''' The × hides the window as unticking its 表示 menu item does, so the two stay in step.
    ''' </summary>
    Private Sub MoveResizeHandleForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            MainForm.位置サイズ変更補助ボタンVToolStripMenuItem.PerformClick()
        End If
    End Sub

    Private Sub MoveBy(ByVal dx As Integer, ByVal dy As Integer)
        MainForm.SetDesktopLocation(MainForm.DesktopLocation.X + dx, MainForm.DesktopLocation.Y + dy)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        MoveBy(-1, 0)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        MoveBy(1, 0)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        MoveBy(0, -1)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        MoveBy(0, 1)
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        MainForm.Width = MainForm.Width - 1
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        MainForm.Width = MainForm.Width + 1
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        MainForm.Height = MainForm.Height - 1
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        MainForm.Height = MainForm.Height + 1
    End Sub
End Class
