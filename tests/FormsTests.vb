'The forms MainForm opens (ProxyAuth, WifiConfig, SetLimit, AddOptForm), against the server stand-in
Module FormsTests
    'Start behind a proxy that asks for credentials: ProxyAuth refuses an empty user, then the start goes through
    Public Sub ProxyCredentialsLetTheStartThrough()
        UseUnit("FORMS-0001")
        RegisterUser("FORMS-0001", "株式会社フォーム")
        Dim proxy = System.Net.WebRequest.DefaultWebProxy
        Try
            HDM350Server.Server.ProxyAuthorization = "Basic " & Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("user:pass"))
            System.Net.WebRequest.DefaultWebProxy = New StandInProxy()
            OnDialog(Of ProxyAuth)(
                Sub(pa)
                    pa.btn_OK.PerformClick()
                    pa.txtUser.Text = "user"
                    pa.txtPass.Text = "pass"
                    pa.btn_OK.PerformClick()
                End Sub)
            Dim f As New MainForm()
            f.Show()
            Expect("ユーザー名を入力してください。", String.Join("|", Messages))
            Expect("株式会社フォーム", f.lblCompany.Text)
        Finally
            HDM350Server.Server.ProxyAuthorization = ""
            System.Net.WebRequest.DefaultWebProxy = proxy
        End Try
    End Sub

    'PerformClick does nothing on a hidden button (Panel3, Panel4) under Mono: raise its Click as a click does
    Private Sub Click(ByVal b As Button)
        GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(b, {EventArgs.Empty})
    End Sub

    'btnWiFi: an empty network name is refused; what is saved in the unit's wifi folder is shown next time
    Public Sub WifiSettingsAreSavedAndShown()
        Dim f = StartMainForm("FORMS-0001", "株式会社フォーム")
        If Directory.Exists(Path.Combine(Bin, "wifi")) Then Directory.Delete(Path.Combine(Bin, "wifi"), True)
        OnDialog(Of WifiConfig)(
            Sub(w)
                w.btn_OK.PerformClick()
                w.txtSSID.Text = "HDM-NET"
                w.txtKey.Text = "ab=12"
                w.btn_OK.PerformClick()
            End Sub)
        Click(f.btnWiFi)
        Dim shown = ""
        OnDialog(Of WifiConfig)(
            Sub(w)
                shown = w.txtSSID.Text & "/" & w.txtKey.Text
                w.btn_CANCEL.PerformClick()
            End Sub)
        Click(f.btnWiFi)
        Expect("HDM-NET/ab=12", shown)
        Expect("ssid=HDM-NET" & vbCrLf & "key=ab=12" & vbCrLf, File.ReadAllText(Path.Combine(Bin, "wifi", "wifi.ini")))
        Expect("ネットワーク名(SSID)を入力してください。", String.Join("|", Messages))
    End Sub

    'btnExtend: an empty card number is refused before sending; the stand-in refuses the card and the form says so
    Public Sub PassCardIsSentAndRefused()
        Dim f = StartMainForm("FORMS-0001", "株式会社フォーム")
        OnDialog(Of SetLimit)(
            Sub(s)
                s.btn_OK.PerformClick()
                s.txtCardNo.Text = "1234-5678-9012"
                s.btn_OK.PerformClick()
                s.btn_CANCEL.PerformClick()
            End Sub)
        Click(f.btnExtend)
        Expect("パスワードカードの番号を入力してください。|パスワードカードを登録できません。", String.Join("|", Messages))
    End Sub

    'btnOptEU: AddOptForm shows the option; 振込用紙発行 sends the application, which stays unpaid
    Public Sub OptionApplicationIsSent()
        Dim f = StartMainForm("FORMS-0001", "株式会社フォーム")
        Dim softName = ""
        OnDialog(Of AddOptForm)(
            Sub(opt)
                softName = opt.lblSoftName.Text
                opt.btn_OK.PerformClick()
            End Sub)
        Click(f.btnOptEU)
        Expect("■輸入車ソフト追加申込", softName)
        Expect(True, HDM350Server.Server.Applications.Contains("FORMS-0001 EU"), "application sent")
        Expect(1, Messages.Count, "accepted message")
        Expect(True, f.btnOptEU.Enabled, "unpaid option")
    End Sub

    'The stand-in as the proxy: WebProxy never proxies localhost (its IsBypassed is True for loopback)
    Private Class StandInProxy
        Implements System.Net.IWebProxy
        Public Property Credentials As System.Net.ICredentials Implements System.Net.IWebProxy.Credentials
        Public Function GetProxy(ByVal dest As Uri) As Uri Implements System.Net.IWebProxy.GetProxy
            Return New Uri(Root)
        End Function
        Public Function IsBypassed(ByVal host As Uri) As Boolean Implements System.Net.IWebProxy.IsBypassed
            Return False
        End Function
    End Class
End Module
