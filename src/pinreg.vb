''' <summary>
''' Saves the main window's desktop position and size as a named row in the pin list form's
''' ListView, then closes. On load it copies the main window's topmost setting and clears the name
''' box.
''' </summary>
Public Class pinreg
    '登録ボタン
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Static keeps the counter between clicks on the same form instance, so unnamed pins get
        ' successive numbers.
        Static n As Integer = 1

        Dim pinName As String = TextBox1.Text
        If pinName = "" Then   '名前のないときは、自動的に名前をつける
            pinName = "ピン" & n
            n = n + 1
        End If

        Dim lvi As New ListViewItem    '窓フォトからロケーションとサイズを取り出す
        lvi.Text = pinName
        ' Subitems follow the name in the order X, Y, width, height.
        lvi.SubItems.Add(MainForm.DesktopLocation.X.ToString)
        lvi.SubItems.Add(MainForm.DesktopLocation.Y.ToString)
        lvi.SubItems.Add(MainForm.Width.ToString())
        lvi.SubItems.Add(MainForm.Height.ToString())
        'ピン画面のリストビューにリストビューアイテムを登録する
        PinListForm.ListView1.Items.Add(lvi)
        Me.Close()
    End Sub
    'ピンの登録フォームロード時
    Private Sub pinreg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UITheme.Apply(Me)
        Me.Icon = My.Resources.madoico
        ' Together these two checks copy MainForm.TopMost onto this form.
        If MainForm.TopMost = True And Me.TopMost = False Then
            Me.TopMost = True
        End If
        If MainForm.TopMost = False And Me.TopMost = True Then
            Me.TopMost = False
        End If
        TextBox1.Clear()
        TextBox1.Focus()
    End Sub

End Class
