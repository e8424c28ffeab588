'DLForm as MainForm opens it (btn_START: False, btn_FirmUPDATE: True) against the server stand-in
Module DLFormTests
    Private Const LogFile As String = "hdm350_dl_log.txt"

    'Opens DLForm, closes it with its button once the work is over; returns the log
    Private Function Run(ByVal tpFirm As Boolean) As String
        File.Delete(LogFile)
        HDM350Info = New HDM350_INFO With {.Serial = "DL-0001"}
        OnDialog(Of DLForm)(AddressOf CloseWhenDone)
        Dim df = New DLForm(tpFirm)
        df.ShowDialog()
        df.Dispose()
        Expect(False, gExecute, "gExecute")
        Dim log = File.ReadAllText(LogFile)
        File.Delete(LogFile)
        Return log
    End Function

    Private Sub CloseWhenDone(ByVal df As DLForm)
        If gExecute Then
            OnDialog(Of DLForm)(AddressOf CloseWhenDone)
        Else
            df.btn_CANCEL.PerformClick()
        End If
    End Sub

    'Each set is downloaded and unpacked into the device folder, its steps logged
    Public Sub UpdatesAreUnpackedIntoDevice()
        Dim dir = Path.Combine(Path.GetTempPath(), "hdm350-dl-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        USB_TPBOX_DRIVE = dir & "\"
        Dim log = Run(False)
        Expect(True, log.Contains("hdm350_update.zip を展開しています。"), "log: " & log)
        Expect(True, File.Exists(Path.Combine(dir, "hdm350", "version.txt")), "hdm unpacked")
        Expect(False, File.Exists(Path.Combine(dir, "firm", "firm_version.txt")), "firm not yet")
        log = Run(True)
        Expect(True, log.Contains("tp_firm.zip を展開しています。"), "log: " & log)
        Expect(True, File.Exists(Path.Combine(dir, "firm", "firm_version.txt")), "firm unpacked")
        Expect(True, Messages.All(Function(m) m = "更新ファイルのダウンロードが完了しました。"), "messages")
        Expect(2, Messages.Count, "messages")
        Directory.Delete(dir, True)
    End Sub

    'Server unreachable: the failure is reported and logged
    Public Sub UnreachableServerIsReported()
        DRAVIRIA_SERVER = "http://localhost:8359/hdm350/"
        Dim log = Run(False)
        Expect(True, log.Contains("エラー"), "log: " & log)
        Expect(1, Messages.Count, "messages")
        Expect(True, Messages(0).StartsWith("更新ファイルのダウンロードに失敗しました。"), Messages(0))
    End Sub
End Module
