Public Class PinListForm

    Private Sub PinListForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UITheme.Apply(Me)
        Me.Icon = My.Resources.madoico
    End Sub

    ''' <summary>
    ''' The × hides the window as unticking its 表示 menu item does, so the two stay in step.
    ''' </summary>
    Private Sub PinListForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            MainForm.ピンPToolStripMenuItem.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' The default pinreg is kept between openings, so its automatic names go on counting.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        pinreg.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Sends the main window back to the chosen pin; pinreg stores X, Y, width, height as
    ''' subitems 1 to 4.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click, ListView1.DoubleClick
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        Dim s As ListViewItem.ListViewSubItemCollection = ListView1.SelectedItems(0).SubItems
        MainForm.Width = CInt(s(3).Text)
        MainForm.Height = CInt(s(4).Text)
        MainForm.SetDesktopLocation(CInt(s(1).Text), CInt(s(2).Text))
    End Sub
End Class
