Public Class Regist

    ''' <summary>
    ''' Sends the account to User.php as Main_Load does for a registered user. Only the answer "OK"
    ''' and the password unlocks: the account is then stored encoded and the dialog returns OK.
    ''' </summary>
    Private Sub BT_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_OK.Click
        Dim userok As String
        Try
            Dim url As String = "http://fxrates.example/php/User.php"

            Dim wc2 As New System.Net.WebClient
            Dim param As New System.Collections.Specialized.NameValueCollection
            param.Add("CF_User", TB_User.Text)
            param.Add("CF_Pass", TB_Pass.Text)
            param.Add("CF_RSS", Split(My.Settings.S_RSSUrl, ",")(0))

            Dim resData As Byte() = wc2.UploadValues(url, param)

            wc2.Dispose()

            userok = Trim(System.Text.Encoding.UTF8.GetString(resData))
        Catch ex As Exception
            MsgBox("サーバーに繋がりません。", MsgBoxStyle.Information)
            Exit Sub
        End Try

        If userok = "OK" + TB_Pass.Text Then
            My.Settings.S_User = Main.angou(TB_User.Text)
            My.Settings.S_Pass = Main.angou(TB_Pass.Text)
            My.Settings.Save()
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            MsgBox("アカウントが無効です。", MsgBoxStyle.Critical)
        End If
    End Sub
End Class
