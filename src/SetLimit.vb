'==============================================================================================================
'
' パスワードカードの登録(パートナー契約の延長) シリアルとカード番号をサーバーへ送り、結果を表示する
'
'==============================================================================================================
Public Class SetLimit
    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        If txtCardNo.Text.Trim = "" Then
            MsgBox("パスワードカードの番号を入力してください。", MsgBoxStyle.Exclamation)
            Return
        End If
        Dim msg As String = ""
        Try
            ' registPassCard fills msg from the server's message before reading result, so success
            ' and refusal both show the server's text, and a reply missing either key throws and
            ' is shown as no response.
            If http_mod.registPassCard(txtCardNo.Text.Trim, msg) Then
                MsgBox(msg, MsgBoxStyle.Information)
                Me.Close()
            Else
                MsgBox(msg, MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            MsgBox("サーバーからの応答がありません。", MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub btn_CANCEL_Click(sender As Object, e As EventArgs) Handles btn_CANCEL.Click
        '画面を閉じる
        Me.Close()
    End Sub
End Class
