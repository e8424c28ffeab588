'What MainForm asks of the host under Mono: the manual's save dialog and download, the device change
'message, the _HONBAN start without a unit, and a newer version on the server
Imports System.Reflection

Module HostTests
    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    'btnManual: Mono's save dialog (a DialogForm whose owner is the SaveFileDialog) answered with a file,
    'the manual is downloaded there (stubs/MonoNetwork.vb)
    Public Sub ManualIsSavedWhereChosen()
        Dim f = StartMainForm("MAN-0001", "株式会社ホスト")
        Dim saved = Path.Combine(Path.GetTempPath(), "hdm350-manual-test.pdf")
        File.Delete(saved)
        Dim answer As New Timer With {.Interval = 100}
        AddHandler answer.Tick,
            Sub()
                For Each d In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name = "DialogForm" AndAlso x.Visible).ToList()
                    answer.Stop()
                    Dim dialog = d.GetType().GetField("owner", Flags).GetValue(d)
                    CType(GetType(FileDialog).GetField("fileNameComboBox", Flags).GetValue(dialog), ComboBox).Text = saved
                    CType(GetType(FileDialog).GetField("openSaveButton", Flags).GetValue(dialog), Button).PerformClick()
                Next
            End Sub
        answer.Start()
        f.btnManual.PerformClick()
        answer.Dispose()
        Expect(True, File.ReadAllBytes(saved).SequenceEqual(File.ReadAllBytes(Path.Combine(Bin, "data", "hdm_bin", "manual", "HDM350_manual.pdf"))), "manual saved")
        File.Delete(saved)
    End Sub

    'WM_DEVICECHANGE: the drive taken again on a thread, "" under Mono (no WMI)
    Public Sub DeviceChangeTakesDriveAgain()
        Dim f = StartMainForm("USB-0001", "株式会社ホスト")
        Expect(False, USB_TPBOX_DRIVE = "", "drive at start")
        Dim m = Message.Create(f.Handle, usb_drive.WM_DEVICECHANGE, IntPtr.Zero, IntPtr.Zero)
        GetType(MainForm).GetMethod("WndProc", Flags).Invoke(f, New Object() {m})
        WaitUntil(Function() USB_TPBOX_DRIVE = "")
        Expect("", USB_TPBOX_DRIVE)
    End Sub

    '_HONBAN: no unit found (WMI) is reported and the buttons stay off
    Public Sub HonbanStartWithoutUnit()
        EnvSwitch = _APP_ENV._HONBAN
        Dim f As New MainForm()
        f.Show()
        Expect("機器の接続が確認できません。" & vbCrLf & "HDM350 をUSBケーブルでＰＣに接続してください。", String.Join("|", Messages))
        Expect(_USER_STATUS.NO_CONNECT, gUserStatus)
        Expect(False, f.btn_CHANGEUSER.Enabled)
        Expect(False, f.btn_FirmUPDATE.Enabled)
    End Sub

    'A newer version on the server without HDM350Downloader.exe is reported and the start goes on;
    'with the downloader stand-in in the working folder it is started and the program ends;
    'no answer to the version check ends the program
    Public Sub NewerVersionOrNoAnswer()
        Dim version = HDM350Server.Server.Data("version")
        Dim downloader = Path.GetFullPath("HDM350Downloader.exe")
        Dim args = Path.GetFullPath("downloader-args.txt")
        HDM350Server.Server.Data("version") = "99.0.0.0"
        Try
            Dim f = StartMainForm("VER-0001", "株式会社ホスト")
            Expect("HDM350Downloader.exe が見つかりません", String.Join("|", Messages))
            Expect("VER-0001", f.lblSerial.Text)
            MakeScript(downloader, "echo ""$*"" >> """ & args & """")
            RunChild("HostTests.NewerVersion")
            WaitUntil(Function() File.Exists(args))
            Expect("v=1.0.0 TST" & vbLf, File.ReadAllText(args))
        Finally
            HDM350Server.Server.Data("version") = version
            File.Delete(downloader)
            File.Delete(args)
        End Try
        Expect(True, RunChild("HostTests.NoAnswer").Contains("サーバーからの応答がありません。"), "no answer")
    End Sub

    Private Sub NewerVersion()
        Dim f As New MainForm()
        f.Show()
        Throw New Exception("the program did not end")
    End Sub

    Private Sub NoAnswer()
        DevRoot = Root & "none/"
        Dim f As New MainForm()
        f.Show()
        Throw New Exception("the program did not end")
    End Sub
End Module
