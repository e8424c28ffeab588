'The start sequence (MainForm_Load → appInitialize) against the server stand-in
Module StartTests
    Public Sub StartShowsUnitUserAndLimits()
        UseUnit("START-0001")
        RegisterUser("START-0001", "株式会社スタート")
        Dim f As New MainForm()
        f.Show()
        Expect("START-0001", f.lblSerial.Text)
        Expect("AB12CD34", f.lblPass.Text)
        Expect("株式会社スタート", f.lblCompany.Text)
        Expect("03-1234-5678", f.lblPhone.Text)
        Expect("取得できません", f.lblLimit.Text)
        Expect(GetType(MainForm).Assembly.GetName().Version.ToString(), f.LblVer.Text)
        Expect(_USER_STATUS.NO_GET_LIMIT, gUserStatus)
        Expect(True, f.btn_CHANGEUSER.Enabled)
        Expect(False, f.btn_START.Enabled)
        Expect(True, f.btnOptEU.Enabled, "unpaid option")
        Expect(0, Messages.Count, "messages")
    End Sub
End Module
