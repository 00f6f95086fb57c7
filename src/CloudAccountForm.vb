''' <summary>
''' Creates an account on the cloud service with a single button and closes when it succeeds, while
''' Button2 closes without asking. A reply that fails the check, or an exception while talking to
''' the service, shows a message and leaves the stored AccessKey and AccessToken as they were. The
''' dialog stays open after a failure, so the user can try again.
''' </summary>
Public Class CloudAccountForm

    Private Sub CloudAccountForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UITheme.Apply(Me)
        Me.Icon = My.Resources.madoico
    End Sub

    ''' <summary>
    ''' Asks the cloud service for a new account. Its reply is comma-separated: field 1 "1" on
    ''' success, field 2 the AccessKey and field 3 the AccessToken, which replace the stored ones.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Using wc As New System.Net.WebClient()
                ' UploadValues with an empty collection still sends a POST; the whole reply body
                ' comes back as bytes and is decoded as UTF-8 on the next line.
                Dim ret As Byte() = wc.UploadValues(ServerService.CloudUrl("api/createAccount.php"), New System.Collections.Specialized.NameValueCollection)
                Dim retstr As String() = System.Text.Encoding.UTF8.GetString(ret).Split(","c)
                ' Length > 3 needs at least four fields, so index 3 exists; field 0 is not read.
                ' Example: the reply "x,1,K,T" splits into four fields and stores K and T.
                If retstr.Length > 3 AndAlso retstr(1) = "1" Then
                    SettingsManager.Instance.SetValue("AccessKey", retstr(2))
                    SettingsManager.Instance.SetValue("AccessToken", retstr(3))
                    MessageBox.Show("アカウントを作成しました。アクセスキーとアクセストークンを設定に保存しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                Else
                    MessageBox.Show("solsaviaクラウドのアカウント作成に失敗しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("solsaviaクラウドとの通信でエラーが発生しました。" & vbCrLf & ex.Message, "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
