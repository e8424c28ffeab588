'==============================================================================================================
'
' 機器のWi-Fi設定(機器の wifi フォルダの wifi.ini: ssid=, key=)
'
'==============================================================================================================
Public Class WifiConfig
    ''' <summary>
    ''' Computed when the form is created, so a drive change while it is open is missed; with no
    ''' device it becomes "\wifi" on the current drive.
    ''' </summary>
    Private ReadOnly WifiDir As String = USB_TPBOX_DRIVE & "\" & "wifi"
    Private ReadOnly FilePath As String = WifiDir & "\" & "wifi.ini"

    Private Sub WifiConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '設定ファイルの内容を表示する
        If IO.File.Exists(FilePath) Then
            For Each line In IO.File.ReadAllLines(FilePath, System.Text.Encoding.Default)
                ' Splits at the first = only, so "key=a=b" gives "a=b"; names are matched
                ' case-insensitively after trimming, and values are kept untrimmed.
                Dim strArray As String() = line.Split({"="c}, 2)
                Select Case strArray(0).Trim().ToLower()
                    Case "ssid"
                        txtSSID.Text = strArray(1)
                    Case "key"
                        txtKey.Text = strArray(1)
                End Select
            Next
        End If
    End Sub

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        If txtSSID.Text.Trim = "" Then
            MsgBox("ネットワーク名(SSID)を入力してください。", MsgBoxStyle.Exclamation)
            Return
        End If
        'フォルダがない場合は作成して保存する
        IO.Directory.CreateDirectory(WifiDir)
        ' Rewrites the whole file in the same default code page that Load reads, so any other
        ' lines in it are dropped.
        IO.File.WriteAllText(FilePath, "ssid=" & txtSSID.Text & vbCrLf & "key=" & txtKey.Text & vbCrLf, System.Text.Encoding.Default)
        Me.Close()
    End Sub

    Private Sub btn_CANCEL_Click(sender As Object, e As EventArgs) Handles btn_CANCEL.Click
        '画面を閉じる
        Me.Close()
    End Sub
End Class
