Imports ICSharpCode.SharpZipLib.Zip

'==============================================================================================================
'
' 更新ファイルのダウンロード(機器のドライブへ保存し、zip は展開する)
'
'==============================================================================================================
Public Class DLForm
    'タブレットファームの更新(TP FIRMフラグ)
    Dim TpFirm As Boolean
    '実行ログ(作業フォルダ: MainForm.FormClear が起動時に削除する)
    Const LOG_FILE As String = "hdm350_dl_log.txt"

    ''' <summary>
    ''' tpFirm chooses both the server's file list and the download path segment (firm or hdm) for
    ''' the whole run.
    ''' </summary>
    Public Sub New(ByVal tpFirm As Boolean)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        Me.TpFirm = tpFirm
        lblStatus.Text = ""

    End Sub

    ''' <summary>
    ''' The whole download runs on the UI thread once the form is visible, and ShowStep's DoEvents
    ''' keeps the cancel button responsive between steps. gExit is cleared first so that a cancel
    ''' left over from an earlier run does not stop this one.
    ''' </summary>
    Private Sub DLForm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        '-------------------------------------------------------------
        '画面表示後にダウンロード開始
        '-------------------------------------------------------------
        gExecute = True
        gExit = False
        Dim msg As String
        Dim style = MsgBoxStyle.Information
        Try
            msg = DownloadFiles()
        Catch ex As Exception
            ' サーバー・ドライブのエラーはメッセージで終える
            ShowStep("エラー: " & ex.Message)
            msg = "更新ファイルのダウンロードに失敗しました。" & vbCrLf & ex.Message
            style = MsgBoxStyle.Exclamation
        End Try
        lblStatus.Text = msg
        MsgBox(msg, style)
        gExecute = False
        ' From here the same button closes the form instead of cancelling, hence the new caption.
        btn_CANCEL.Text = "閉じる"
    End Sub

    ''' <summary>
    ''' Returns the final message, while exceptions from the list request, a download or an
    ''' extraction propagate to DLForm_Shown and files already written stay on the drive. Example:
    ''' with a.zip and b.txt listed and cancel clicked during a.zip, a.zip is downloaded and
    ''' unpacked, then the loop stops before b.txt.
    ''' </summary>
    Private Function DownloadFiles() As String
        ShowStep(If(TpFirm, "TPファーム", "HDM350") & "の更新を開始します。")
        Dim files = http_mod.getDLFileList(TpFirm)
        ' Value rises by one per finished file up to this count; an empty list leaves both at 0
        ' and goes straight to the completion message.
        ProgressBar1.Maximum = files.Count
        For Each fileName In files
            'キャンセルは処理中のファイルの後で止める
            If gExit Then
                ShowStep("キャンセルしました。")
                Return "ダウンロードをキャンセルしました。"
            End If
            ' With no device the drive is "" and the path becomes "\name", the root of the current
            ' drive.
            Dim savePath = USB_TPBOX_DRIVE & "\" & fileName
            ShowStep(fileName & " をダウンロードしています。")
            http_mod.downloadDLFile(TpFirm, fileName, savePath)
            If fileName.ToLower().EndsWith(".zip") Then
                ShowStep(fileName & " を展開しています。")
                Dim fz As New FastZip()
                ' Unpacks into the drive root, keeping the archive's folders; the empty filter
                ' selects every entry, and the .zip itself stays on the drive.
                fz.ExtractZip(savePath, USB_TPBOX_DRIVE, "")
            End If
            ProgressBar1.Value += 1
        Next
        ShowStep("完了しました。")
        Return "更新ファイルのダウンロードが完了しました。"
    End Function

    '経過の表示とログへの追記
    Private Sub ShowStep(ByVal msg As String)
        lblStatus.Text = msg
        IO.File.AppendAllText(LOG_FILE, Now.ToString("yyyy/MM/dd HH:mm:ss") & " " & msg & vbCrLf)
        ' Lets pending events run, including a click on btn_CANCEL, so the label repaints and a
        ' cancel is seen before the next step.
        Application.DoEvents()
    End Sub

    Private Sub btn_CANCEL_Click(sender As Object, e As EventArgs) Handles btn_CANCEL.Click
        '処理中はキャンセル、終了後は画面を閉じる
        If gExecute Then
            ' Only a request: the file in progress is finished first, and the loop stops before
            ' the next one.
            gExit = True
        Else
            Me.Close()
        End If
    End Sub
End Class
