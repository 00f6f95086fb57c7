' Sends images to the cloud service's API, either as a stored upload or as a tweet. Each public
' call first writes the image to a PNG in the temp folder. It then Base64-encodes that file into a
' form post along with the stored access credentials, and deletes the file in a Finally block
' whatever the outcome. The reply is read as comma-separated text whose second field must be "1"
' for success. Failures are shown to the user in a message box and returned as False rather than
' thrown.
Imports System.IO
Imports System.Convert
Imports System.Net
Imports System.Text
Imports System.Diagnostics
Imports Microsoft.VisualBasic.FileIO
Imports System.Collections.Specialized

Public Class ServerService
    ''' <summary>
    ''' Returns True only when the reply's second field is "1". With AutoServerUrlCopy set to 1, the
    ''' reply's fifth field goes to the clipboard, so a reply of "a,1,b,c,d" copies "d".
    ''' </summary>
    Public Function imageUpload(picimage As Image, savefilename As String, publicflg As String) As Boolean
        'tempに一時的に保存
        Dim tempStr As String = TempSave(picimage)

        ' An empty flag is sent as "0"; any other value is passed through unchanged.
        If publicflg = "" Then
            '指定がない場合、公開にする
            publicflg = "0"
        End If
        Dim Url As String = CloudUrl("api/imageUpload.php")
        Try
            ' Restricts outgoing connections to TLS 1.1 and 1.2 before the request; this
            ' ServicePointManager setting applies to the whole process.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12

            Using wc As New WebClient()
                Dim col As New NameValueCollection
                col.Add("AccessKey", SettingsManager.Instance.GetValue("AccessKey"))
                col.Add("AccessToken", SettingsManager.Instance.GetValue("AccessToken"))
                col.Add("DevAccessKey", "YOUR_DEV_ACCESS_KEY")
                col.Add("DevAccessToken", "YOUR_DEV_ACCESS_TOKEN")
                col.Add("Name", savefilename & ".png")
                col.Add("File", base64Encode(tempStr))
                col.Add("Public", publicflg)
                Dim ret As Byte() = wc.UploadValues(Url, col)
                Dim retstr As String() = System.Text.Encoding.UTF8.GetString(ret).Split(","c)
                If retstr.Length > 1 AndAlso retstr(1) = "1" Then
                    If SettingsManager.Instance.GetIntValue("AutoServerUrlCopy") = 1 Then
                        ' A success reply with fewer than five fields copies nothing but still
                        ' returns True.
                        If retstr.Length > 4 Then
                            Clipboard.SetText(retstr(4))
                        End If
                    End If
                    Return True
                Else
                    MessageBox.Show("サンプルクラウドへのアップロードに失敗しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("サンプルクラウドとの通信でエラーが発生しました。" & vbCrLf & ex.Message, "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Finally
            ' Deletion errors are swallowed, so a leftover temp file never changes the result.
            Try
                File.Delete(tempStr)
            Catch ex As Exception

            End Try
        End Try
    End Function

    Public Function imageTweet(picimage As Image, tweetcomment As String) As Boolean
        'tempに一時的に保存
        Dim tempStr As String = TempSave(picimage)

        Dim Url As String = CloudUrl("api/tweetImage.php")
        Try
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12

            Using wc As New WebClient()
                Dim col As New NameValueCollection
                col.Add("AccessKey", SettingsManager.Instance.GetValue("AccessKey"))
                col.Add("AccessToken", SettingsManager.Instance.GetValue("AccessToken"))
                col.Add("DevAccessKey", "YOUR_DEV_ACCESS_KEY")
                col.Add("DevAccessToken", "YOUR_DEV_ACCESS_TOKEN")
                col.Add("File", base64Encode(tempStr))
                col.Add("TweetComment", tweetcomment)
                Dim ret As Byte() = wc.UploadValues(Url, col)
                Dim retstr As String() = System.Text.Encoding.UTF8.GetString(ret).Split(","c)
                ' When the second field is not "1", the user also sees the service's usage page,
                ' opened through ExternalLauncher after the message.
                If retstr.Length > 1 AndAlso retstr(1) = "1" Then
                    Return True
                Else
                    MessageBox.Show("Twitterへの投稿に失敗しました。サンプルクラウドのウェブサイトでTwitter連携の設定が行われていない可能性があります。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    ExternalLauncher.Open(CloudUrl("doc/use.php"))

                    Return False
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Twitterへの投稿でエラーが発生しました。" & vbCrLf & ex.Message, "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Finally
            Try
                File.Delete(tempStr)
            Catch ex As Exception

            End Try
        End Try

    End Function

    ''' <summary>
    ''' The cloud service's address of path: below the CloudServerUrl setting, or below the service's own
    ''' address while that setting is empty.
    ''' </summary>
    Public Shared Function CloudUrl(path As String) As String
        Dim base As String = SettingsManager.Instance.GetValue("CloudServerUrl")
        If base = "" Then base = "https://cloud.photo-service.example/"
        ' No separator is inserted, so a base setting without a trailing slash runs straight into
        ' path.
        Return base & path
    End Function

    Public Function base64Encode(filename As String) As String
        ' The whole file is read into memory, so the posted text is about four thirds of the file
        ' size.
        Dim b As Byte() = System.IO.File.ReadAllBytes(filename)
        Return Convert.ToBase64String(b)
    End Function

    Public Function TempSave(picimage As Image) As String
        Dim dirname As String = System.IO.Path.GetTempPath
        Dim nowDate As Date = Date.Now
        ' The name comes from the current time to the second, inside the system temp folder. The
        ' caller is responsible for deleting the returned path.
        Dim timestampStr As String = nowDate.ToString("yyyyMMddHHmmss")
        Dim savename As String = dirname & timestampStr & ".png"

        picimage.Save(savename, Imaging.ImageFormat.Png)

        Return savename
    End Function
End Class
