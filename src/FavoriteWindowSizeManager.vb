''' <summary>
''' Labels the thirty favourite-size menu items from the stored slots.
''' </summary>
Public NotInheritable Class FavoriteWindowSizeManager
    ''' <summary>
    ''' items(n) shows slot n: 未登録 while favsize{n}Width is 0, else favsize{n}detail.
    ''' </summary>
    Public Shared Sub RefreshMenuItems(ByVal items As ToolStripMenuItem())
        For n As Integer = 0 To items.Length - 1
            If SettingsManager.Instance.GetIntValue("favsize" & n & "Width") = 0 Then
                items(n).Text = "未登録"
            Else
                items(n).Text = SettingsManager.Instance.GetValue("favsize" & n & "detail")
            End If
        Next
    End Sub
End Class
