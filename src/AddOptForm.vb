'==============================================================================================================
'
' オプションソフトの追加申込(振込用紙は後日送付)
'
'==============================================================================================================
Public Class AddOptForm
    Public Enum OptTypeEnum
        EU
        DPF
        AIM
    End Enum
    ''' <summary>
    ''' Set by the caller before showing the form; the member name (EU, DPF or AIM) is the text sent
    ''' as the option type, so renaming a member changes what the server receives.
    ''' </summary>
    Public OptType As OptTypeEnum

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        '振込用紙発行の申込をサーバーへ送る
        Try
            If http_mod.applyOption(OptType.ToString()) Then
                MsgBox("お申込みを受け付けました。" & vbCrLf & "後日、振込用紙を送付させていただきます。", MsgBoxStyle.Information)
                Me.Close()
            Else
                MsgBox("お申込みを受け付けできませんでした。", MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            ' Any exception from sending or parsing the reply lands here, and the form stays open
            ' so the user can retry.
            MsgBox("サーバーからの応答がありません。", MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub btn_CANCEL_Click(sender As Object, e As EventArgs) Handles btn_CANCEL.Click
        '画面を閉じる
        Me.Close()
    End Sub
End Class
