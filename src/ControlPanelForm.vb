Public Class ControlPanelForm

    Private Sub ControlPanelForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UITheme.Apply(Me)
        Me.Icon = My.Resources.madoico
        ' The main window also sets these menu items directly (runrefresh), so each box follows
        ' its item's CheckedChanged rather than only the item's Click.
        For Each pair In MenuItems()
            Dim box As CheckBox = pair.Key, item As ToolStripMenuItem = pair.Value
            box.Checked = item.Checked
            AddHandler item.CheckedChanged, Sub() box.Checked = item.Checked
        Next
    End Sub

    ''' <summary>
    ''' The × hides the window as unticking its 表示 menu item does, so the two stay in step.
    ''' </summary>
    Private Sub ControlPanelForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            MainForm.窓フォトコントローラCToolStripMenuItem.PerformClick()
        End If
    End Sub

    Private Function MenuItems() As Dictionary(Of CheckBox, ToolStripMenuItem)
        Return New Dictionary(Of CheckBox, ToolStripMenuItem) From {
            {CheckBox1, MainForm.activationAToolStripMenuItem},
            {CheckBox2, MainForm.マウスカーソルもキャプチャするMToolStripMenuItem},
            {CheckBox3, MainForm.マウスカーソルの周囲に枠を表示WToolStripMenuItem}}
    End Function

    ''' <summary>
    ''' A box ticked here clicks its menu item, which toggles the item (CheckOnClick) and runs what
    ''' the menu does. A box set from the item already matches it, so nothing is clicked back.
    ''' </summary>
    Private Sub CheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged, CheckBox2.CheckedChanged, CheckBox3.CheckedChanged
        Dim item As ToolStripMenuItem = MenuItems()(sender)
        If item.Checked <> sender.Checked Then item.PerformClick()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        MainForm.範囲内をキャプチャRToolStripMenuItem.PerformClick()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        MainForm.デスクトップ全体をキャプチャDToolStripMenuItem.PerformClick()
    End Sub
End Class
