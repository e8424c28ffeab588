'==============================================================================================================
'
' プロキシ認証情報の入力(入力内容は ProxyUser / ProxyPass に残し、checkProxyInfo で確認する)
'
'==============================================================================================================
Public Class ProxyAuth
    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        If txtUser.Text.Trim = "" Then
            MsgBox("ユーザー名を入力してください。", MsgBoxStyle.Exclamation)
            Return
        End If
        ' Only the user name is trimmed, so the password keeps any spaces as typed; Cancel leaves
        ' both earlier values untouched.
        ProxyUser = txtUser.Text.Trim
        ProxyPass = txtPass.Text
        Me.Close()
    End Sub

    Private Sub btn_CANCEL_Click(sender As Object, e As EventArgs) Handles btn_CANCEL.Click
        '未入力のまま閉じる(checkProxyInfo は既定の資格情報を使う)
        Me.Close()
    End Sub
End Class
