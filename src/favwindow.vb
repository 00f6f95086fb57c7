''' <summary>
''' Stores the main window's size and place in the chosen favourite slot (0 to 29) under the keys
''' the fav0 to fav29 menu items read, then relabels those items.
''' </summary>
Public Class favwindow

    Private Sub favwindow_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UITheme.Apply(Me)
        Me.Icon = My.Resources.madoico
        ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim n As Integer = ComboBox1.SelectedIndex
        SettingsManager.Instance.SetValue("favsize" & n & "Width", MainForm.Width)
        SettingsManager.Instance.SetValue("favsize" & n & "height", MainForm.Height)
        SettingsManager.Instance.SetValue("favpos" & n & "x", MainForm.DesktopLocation.X)
        SettingsManager.Instance.SetValue("favpos" & n & "y", MainForm.DesktopLocation.Y)
        ' An empty name would leave the menu item blank, so the slot's own name is used instead.
        SettingsManager.Instance.SetValue("favsize" & n & "detail", If(TextBox1.Text = "", ComboBox1.Text, TextBox1.Text))
        MainForm.refav()
        MessageBox.Show(ComboBox1.Text & "に登録しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Close()
    End Sub
End Class
