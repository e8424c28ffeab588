'User registration through AccForm, as MainForm opens it, against the server stand-in
Module RegistrationTests
    Private Sub Fill(ByVal acc As AccForm, ByVal comName As String)
        acc.lblComName.Text = comName
        acc.lblComKana.Text = "カブシキガイシャテスト"
        acc.lblTantouName.Text = "山田太郎"
        acc.lblTantouKana.Text = "ﾔﾏﾀﾞﾀﾛｳ"
        acc.lblPost.Text = "100-0001"
        acc.cmbPref.SelectedIndex = 12
        acc.lblCity.Text = "千代田区1-1"
        acc.lblTel.Text = "03-1234-5678"
        acc.lblMail.Text = "taro@example.com"
        acc.lblBuyPlace.Text = "販売店"
    End Sub

    'First start with no user: AccForm opens with the prefectures, refuses an empty company name,
    'registers a valid entry and the program ends with the activation message
    Public Sub FirstRegistrationRegistersAndEnds()
        Dim output = RunChild("RegistrationTests.FirstRegistration")
        Expect(True, output.Contains("個人情報保護方針の確認と同意をお願いします。"), "consent asked")
        Expect(True, output.Contains("会社名を入力してください。"), "empty company refused")
        Expect(True, output.Contains("アクティベートを行います。"), "activation message")
        Expect(True, File.ReadAllText(Path.Combine(Bin, "opened-urls.txt")).Contains("privacy_docs.pdf"), "policy opened")
        HDM350Info = New HDM350_INFO With {.Serial = "REG-0001"}
        Dim ui As New UserInfo
        Expect(True, getUserInfoData(ui), "registered")
        Expect("株式会社テスト", ui.ComName)
        Expect("13", ui.PrefCd)
        Expect("東京都", ui.PrefNm)
        Expect("指定工場（分解整備）", ui.Answer1)
        Expect(Date.Today.ToString("yyyy/MM/dd"), ui.M02AgreeYmd)
    End Sub

    Private Sub FirstRegistration()
        UseUnit("REG-0001")
        OnDialog(Of AccForm)(
            Sub(acc)
                Expect(47, acc.cmbPref.Items.Count, "prefectures")
                Expect("北海道", acc.cmbPref.Items(0).ToString())
                acc.btn_OK.PerformClick()
                acc.cbAgree.Checked = True
                acc.btn_OK.PerformClick()
                Fill(acc, "株式会社テスト")
                acc.cmbQuestion1.SelectedIndex = 1
                acc.btn_OK.PerformClick()
            End Sub)
        Dim f As New MainForm()
        f.Show()
        Throw New Exception("the program did not end")
    End Sub

    'btn_CHANGEUSER: AccForm filled with what is registered, the survey toggles, Enter moves to the next
    'field, the change is saved and MainForm shows it; with no answer from the server it still opens
    Public Sub EditUserIsFilledAndSaved()
        Dim f = StartMainForm("EDIT-0001", "株式会社編集前")
        Dim filled = ""
        OnDialog(Of AccForm)(
            Sub(acc)
                filled = acc.lblComName.Text & "/" & acc.lblTel.Text & "/" & acc.cbAgree.Visible & "/" & acc.PanelQuestion.Visible
                acc.btn_DispQuestion.PerformClick()
                Expect(True, acc.PanelQuestion.Visible, "survey shown")
                acc.ActiveControl = acc.lblCity
                GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(acc, {New KeyEventArgs(Keys.Enter)})
                Expect("lblTel", acc.ActiveControl.Name, "Enter moves on")
                Fill(acc, "株式会社編集後")
                acc.btn_OK.PerformClick()
            End Sub)
        f.btn_CHANGEUSER.PerformClick()
        Expect("株式会社編集前/03-1234-5678/False/False", filled)
        Expect("株式会社編集後", f.lblCompany.Text)
        Expect(_USER_STATUS.NO_GET_LIMIT, gUserStatus)
        Dim ui As New UserInfo
        Expect(True, getUserInfoData(ui))
        Expect("株式会社編集後", ui.ComName)
        'No answer from the server: reported, and the form still opens
        DRAVIRIA_SERVER = "http://localhost:8359/hdm350/"
        OnDialog(Of AccForm)(Sub(acc) acc.Close())
        f.btn_CHANGEUSER.PerformClick()
        Expect(True, Messages.Contains("サーバーからの応答がありません。"), "no answer reported")
    End Sub
End Module
