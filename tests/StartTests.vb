'The start sequence (MainForm_Load → appInitialize) against the server stand-in
Module StartTests
    Public Sub StartShowsUnitUserAndLimits()
        Dim f = StartMainForm("START-0001", "株式会社スタート")
        Expect("START-0001", f.lblSerial.Text)
        Expect("AB12CD34", f.lblPass.Text)
        Expect("株式会社スタート", f.lblCompany.Text)
        Expect("03-1234-5678", f.lblPhone.Text)
        Expect("取得できません", f.lblLimit.Text)
        Expect(Root & "hdm_usr/", f.LinkLabel1.Text)
        Expect(GetType(MainForm).Assembly.GetName().Version.ToString(), f.LblVer.Text)
        Expect(_USER_STATUS.NO_GET_LIMIT, gUserStatus)
        Expect(True, f.btn_CHANGEUSER.Enabled)
        Expect(False, f.btn_START.Enabled)
        Expect(True, f.btnOptEU.Enabled, "unpaid option")
        Expect(0, Messages.Count, "messages")
    End Sub

    'A unit registered with another password is refused and the program ends; so does a unit with no pass.ini
    Public Sub StartEndsOnRefusedUnitOrNoSerial()
        RegisterUser("START-0002", "株式会社スタート")
        ' Each case runs in a child process through RunChild because the program ends there. The
        ' message is found in the child's printed output, where the ticker echoes every message
        ' box it closes.
        Expect(True, RunChild("StartTests.StartWithOtherPass").Contains("この機器は別のパスワードで登録されています。"))
        Expect(True, RunChild("StartTests.StartWithoutPassIni").Contains("シリアル番号が取得できませんでした。"))
    End Sub

    Private Sub StartWithOtherPass()
        UseUnit("START-0002", "OTHER")
        Call New MainForm().Show()
    End Sub

    Private Sub StartWithoutPassIni()
        File.Delete(Path.Combine(Bin, "pass.ini"))
        Call New MainForm().Show()
    End Sub

    'btn_OK ends the program
    Public Sub ExitEndsTheProgram()
        RunChild("StartTests.StartAndExit")
    End Sub

    Private Sub StartAndExit()
        ' RegisterUser sets HDM350Info itself, so pass.ini can be written after it.
        RegisterUser("START-0003", "株式会社スタート")
        UseUnit("START-0003")
        Dim f As New MainForm()
        f.Show()
        f.btn_OK.PerformClick()
        ' Reached only if btn_OK did not end the process.
        Throw New Exception("the program did not end")
    End Sub
End Module
