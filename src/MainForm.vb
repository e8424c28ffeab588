Imports System.IO
Imports Newtonsoft.Json
Imports System.Text

Public Class MainForm
    ''' <summary>
    ''' Copied into the global gNotifyFlag by FormClear, which runs during Load, so a caller has to
    ''' set it before the form is shown.
    ''' </summary>
    Public NotifyFlag As Boolean = False

    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Turns off the HTTP 100-Continue handshake for requests made after this point in the
        ' process, so request bodies are sent without waiting for an interim server reply.
        System.Net.ServicePointManager.Expect100Continue = False

        'フォームの初期化　画面のクリア
        Me.FormClear()

        'アプリケーションの初期化
        appInitialize()

        '初回のユーザ登録
        If gUserStatus = _USER_STATUS.NO_REGIST_DRAVIRIA Then
            ' On first run, when the device is known but no user record was found, the
            ' registration dialog opens through the button's own handler, which also refreshes the
            ' labels and button states afterwards.
            btn_CHANGEUSER_Click(btn_CHANGEUSER, New EventArgs())
        End If

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The link text is set in appInitialize from HonRoot in every environment, so
        ' Process.Start opens that address in the default browser.
        LinkLabel1.LinkVisited = True
        '既定のブラウザでリンク先を開きます
        System.Diagnostics.Process.Start(LinkLabel1.Text)
    End Sub

    ''' <summary>
    ''' End stops the whole process right after the form closes, so no other open form or pending
    ''' code keeps it alive.
    ''' </summary>
    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        'フォームを閉じる
        Me.Close()
        End
    End Sub

    ''' <summary>
    ''' The dialog runs modally, and Dispose is called because ShowDialog does not release the form
    ''' when it closes.
    ''' </summary>
    Private Sub btn_START_Click(sender As Object, e As EventArgs) Handles btn_START.Click
        'ダウンロードフォーム起動
        Dim df = New DLForm(False)
        df.ShowDialog()
        df.Dispose()

    End Sub

    Private Sub btn_CHANGEUSER_Click(sender As Object, e As EventArgs) Handles btn_CHANGEUSER.Click
        '登録情報画面起動
        Dim accForm = New AccForm()
        ' The dialog's caption and prompt are set from here before it is shown, so the same form
        ' works for both first registration and later edits.
        accForm.btn_OK.Text = "ユーザ情報" & vbCrLf & "登録"
        accForm.lblComment.Text = "HDM350の使用の前に、ユーザ情報の登録を行ってください。"
        accForm.ShowDialog()
        accForm.Dispose()

        '登録されている状態の場合、登録情報
        If gUserStatus >= _USER_STATUS.NO_GET_LIMIT Then
            'パートナー契約期間取得
            If getAppLimit() Then
                ' getAppLimit also sets gUserStatus to NORMAL, OUT_LIMIT or NO_GET_LIMIT, and
                ' UpdateUserStatusControl below uses that result to set the buttons.
                lblLimit.Text = gTpLimitInfo.START_DATE & " ～ " & gTpLimitInfo.END_DATE
                lblWarantee.Text = " ～ " & gTpLimitInfo.WarranEndDate
            Else
                lblLimit.Text = "取得できません"
                lblWarantee.Text = "取得できません"
            End If

        End If

        ' These labels are refilled from gCustomerInfo even when the status check above is
        ' skipped, so they show whatever the global holds after the dialog.
        lblCompany.Text = gCustomerInfo.ComName
        lblPhone.Text = gCustomerInfo.Tel
        lblBuyPlace.Text = gCustomerInfo.BuyPlace

        UpdateUserStatusControl()

    End Sub

    Private Sub btnManual_Click(sender As Object, e As EventArgs) Handles btnManual.Click
        Dim saveFileDialog = New SaveFileDialog
        saveFileDialog.FileName = "HDM350_manual.pdf"
        saveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        saveFileDialog.Filter = "pdfファイル|*.pdf"
        saveFileDialog.FilterIndex = 1
        saveFileDialog.Title = "保存先のファイルを選択してください"
        saveFileDialog.RestoreDirectory = True
        saveFileDialog.OverwritePrompt = True
        saveFileDialog.CheckPathExists = True

        ' If the user cancels the dialog, nothing is downloaded.
        If saveFileDialog.ShowDialog = DialogResult.OK Then
            Try
                ' The download has no credentials, shows progress UI, times out after 60000 ms,
                ' overwrites the chosen file, and does nothing if the user cancels the progress
                ' dialog.
                My.Computer.Network.DownloadFile(HDM350_MANUAL_PDF, saveFileDialog.FileName, "", "", True, 60000, True, FileIO.UICancelOption.DoNothing)
            Catch ex As Exception
                ' Any failure, whether a timeout, a write error or an HTTP error, gets this same
                ' single message.
                MsgBox("サーバーからの応答がありません。", MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' One handler serves the three option buttons. sender is Object, so sender.name is resolved at
    ''' run time and compared with each button's Name to choose the option type and texts before the
    ''' dialog opens.
    ''' </summary>
    Private Sub btnOpt_Click(sender As Object, e As EventArgs) Handles btnOptEU.Click, btnOptDPF.Click, btnOptAIM.Click
        Dim addOptForm = New AddOptForm()
        Select Case sender.name
            Case btnOptEU.Name
                addOptForm.OptType = AddOptForm.OptTypeEnum.EU
                addOptForm.lblSoftName.Text = "■輸入車ソフト追加申込"
                addOptForm.lblComment.Text = "輸入車ソフト追加をご希望のお客様は、振込用紙発行ボタンを押下してください。"
                addOptForm.lblComment.Text &= "弊社より、後日振込用紙を送付させていただきます。"
            Case btnOptDPF.Name
                addOptForm.OptType = AddOptForm.OptTypeEnum.DPF
                addOptForm.lblSoftName.Text = "■国産トラックDPFソフト追加申込"
                addOptForm.lblComment.Text = "国産トラックDPFソフト追加をご希望のお客様は、振込用紙発行ボタンを押下してください。"
                addOptForm.lblComment.Text &= "弊社より、後日振込用紙を送付させていただきます。"
            Case btnOptAIM.Name
                addOptForm.OptType = AddOptForm.OptTypeEnum.AIM
                addOptForm.lblSoftName.Text = "■エーミングモードソフト追加申込"
                addOptForm.lblComment.Text = "エーミングモードソフト追加をご希望のお客様は、振込用紙発行ボタンを押下してください。"
                addOptForm.lblComment.Text &= "弊社より、後日振込用紙を送付させていただきます。"
        End Select
        addOptForm.ShowDialog()
        addOptForm.Dispose()


        ' After the application dialog closes, the button states are rebuilt. An option button
        ' stays enabled only while its status text in gAPSStatusInfo is blank.
        UpdateUserStatusControl()
    End Sub

    Private Sub btn_FirmUPDATE_Click(sender As Object, e As EventArgs) Handles btn_FirmUPDATE.Click
        'ダウンロードフォーム起動(TP FIRMフラグ ON)
        Dim df = New DLForm(True)
        df.ShowDialog()
        df.Dispose()
    End Sub

    Private Sub btnWiFi_Click(sender As Object, e As EventArgs) Handles btnWiFi.Click
        Dim wifiForm = New WifiConfig()
        wifiForm.ShowDialog()
        wifiForm.Dispose()
    End Sub

    Private Sub btnExtend_Click(sender As Object, e As EventArgs) Handles btnExtend.Click
        'パートナー契約延長申込フォーム起動
        Dim setLimitForm = New SetLimit()
        setLimitForm.ShowDialog()
        setLimitForm.Dispose()

        ' Only the period label is refreshed here. The warranty label keeps its earlier text, and
        ' gUserStatus is updated inside getAppLimit.
        If getAppLimit() Then
            lblLimit.Text = gTpLimitInfo.START_DATE & " ～ " & gTpLimitInfo.END_DATE
        End If
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        '機器認識検出
        Dim t As System.Threading.Thread
        Select Case m.Msg
            Case usb_drive.WM_DEVICECHANGE
                ' Each device-change message starts a new thread running usb_drive.thread_GetWMI,
                ' so the drive scan does not block the UI thread.
                t = New System.Threading.Thread( _
                    New System.Threading.ThreadStart( _
                    AddressOf usb_drive.thread_GetWMI))
                t.Start()
                ' Exit Sub means MyBase.WndProc never sees WM_DEVICECHANGE. All other messages
                ' fall through to the base handler.
                Exit Sub
            Case Else
        End Select
        MyBase.WndProc(m)
    End Sub
    '==============================================================================================================
    '
    ' フォーム初期化
    '
    '==============================================================================================================
    Public Sub FormClear()

        ' Every label starts empty here. appInitialize fills them in later, step by step, as each
        ' device and server check succeeds.
        lblCompany.Text = ""
        lblPhone.Text = ""
        lblBuyPlace.Text = ""
        lblSerial.Text = ""
        lblPass.Text = ""
        lblLimit.Text = ""
        LblVer.Text = ""
        LinkLabel1.Text = ""
        lblWarantee.Text = ""
        lblOptEU.Text = ""
        lblOptDPF.Text = ""
        lblOptAIM.Text = ""

        ' The global flags are reset on every clear, so later code reads the state taken from this
        ' form's NotifyFlag.
        gNotifyFlag = NotifyFlag
        gExecute = False
        gExit = False

        ' Registration and download stay disabled until UpdateUserStatusControl runs at the end of
        ' appInitialize.
        btn_CHANGEUSER.Enabled = False
        btn_OK.Enabled = True
        btn_START.Enabled = False
        btnManual.Enabled = True

        '以前の実行用ログ削除
        If IO.File.Exists("hdm350_dl_log.txt") = True Then
            ' This is a relative path, so the file deleted is the one in the process's current
            ' working directory.
            IO.File.Delete("hdm350_dl_log.txt")
        End If


    End Sub


    '==============================================================================================================
    '
    ' ボタンコントロールの制御
    '
    '==============================================================================================================
    Private Sub UpdateUserStatusControl()

        ' Each status maps to a fixed set of enabled buttons. An unlisted status falls into Case
        ' Else, which leaves the previous enabled states as they were.
        btn_OK.Enabled = True
        Select Case gUserStatus
            Case _USER_STATUS.NO_CONNECT '機器接続なし
                btn_CHANGEUSER.Enabled = False
                btn_START.Enabled = False
                btn_FirmUPDATE.Enabled = False
                btnExtend.Enabled = False
                btnWiFi.Enabled = False
            Case _USER_STATUS.NO_ADD_TP 'TPｱﾄﾞｵﾝなし
                btn_CHANGEUSER.Enabled = False
                btn_START.Enabled = False
                btn_FirmUPDATE.Enabled = True
                btnExtend.Enabled = False
                btnWiFi.Enabled = True
            Case _USER_STATUS.NO_REGIST_DRAVIRIA 'ユーザ情報（ASP)へ登録がない
                btn_CHANGEUSER.Enabled = True
                btn_START.Enabled = False
                btn_FirmUPDATE.Enabled = True
                btnExtend.Enabled = False
                btnWiFi.Enabled = True
            Case _USER_STATUS.NO_GET_LIMIT 'ユーザ情報はあるが、Limit取得できていない
                btn_CHANGEUSER.Enabled = True
                btn_START.Enabled = False
                btn_FirmUPDATE.Enabled = True
                btnExtend.Enabled = True
                btnWiFi.Enabled = True
            Case _USER_STATUS.OUT_LIMIT 'パートナー契約期間が過ぎている
                btn_CHANGEUSER.Enabled = True
                btn_START.Enabled = False
                btn_FirmUPDATE.Enabled = True
                btnExtend.Enabled = True
                btnWiFi.Enabled = True
            Case _USER_STATUS.NORMAL
                btn_CHANGEUSER.Enabled = True
                btn_START.Enabled = True
                btn_FirmUPDATE.Enabled = True
                btnExtend.Enabled = True
                btnWiFi.Enabled = True
            Case Else

        End Select
        ' These labels are overwritten with the raw values from gAPSStatusInfo, which replaces any
        ' failure text that appInitialize put on them earlier.
        lblOptEU.Text = gAPSStatusInfo.OptEuro
        lblOptDPF.Text = gAPSStatusInfo.OptTruck
        lblOptAIM.Text = gAPSStatusInfo.OptAiming


        ' An option counts as not yet bought when its status text is blank after Trim. Only then
        ' can its application button be pressed.
        If gAPSStatusInfo.OptEuro.Trim = String.Empty Then
            btnOptEU.Enabled = True
        Else
            btnOptEU.Enabled = False
        End If
        If gAPSStatusInfo.OptTruck.Trim = String.Empty Then
            btnOptDPF.Enabled = True
        Else
            btnOptDPF.Enabled = False
        End If
        If gAPSStatusInfo.OptAiming.Trim = String.Empty Then
            btnOptAIM.Enabled = True
        Else
            btnOptAIM.Enabled = False
        End If

    End Sub

    '==============================================================================================================
    '
    ' 起動時のアプリケーションシーケンス
    '
    '==============================================================================================================
    Sub appInitialize()

        '初期値設定
        gUserStatus = _USER_STATUS.NO_CONNECT
        '環境スイッチされた内容に応じてルートの切り替え
        Select Case EnvSwitch
            ' The environment switch picks the server root. An unrecognised value falls back to
            ' HonRoot, the same as the production case.
            Case _APP_ENV._HONBAN
                DocRoot = HonRoot
            Case _APP_ENV._TEST
                DocRoot = TSTRoot
            Case _APP_ENV._DEVELOP
                DocRoot = DevRoot
            Case Else
                DocRoot = HonRoot
        End Select

        ' The server address and manual URL follow the chosen root, while the user-page link at
        ' the next line always points under HonRoot.
        DRAVIRIA_SERVER = DocRoot & "hdm350/"
        LinkLabel1.Text = HonRoot & "hdm_usr/"
        HDM350_MANUAL_PDF = DocRoot & "hdm_bin/manual/HDM350_manual.pdf"
        '変数初期化
        gMachineInfo = New m01_machine
        gUserInfo = New m02_user
        gCustomerInfo = New UserInfo
        HDM350Info = New HDM350_INFO
        gTpLimitInfo = New TP_LIMIT
        gAPSStatusInfo = New APSStatus

        'インターネット接続の確認
        NetStatus = checkWebConnect()
        ' The result drives startup: 0 continues, 2 asks for proxy credentials and checks them,
        ' and -1 ends the app. Any other value continues. The stored NetStatus is read again later
        ' by getAppLimit and getAPSStatus.
        Select Case NetStatus
            Case 0
            Case 2
                ' The proxy credentials are cleared before the dialog, so checkProxyInfo only sees
                ' what was entered this time.
                ProxyUser = ""
                ProxyPass = ""
                '許可されないとおもうけどfalseの場合NTLMを利用する。
                Dim pa = New ProxyAuth()
                pa.ShowDialog()
                pa.Dispose()
                If checkProxyInfo() = False Then
                    ' If the entered proxy cannot connect, the app ends. Me.Close alone would not
                    ' stop it, because this runs inside Load, and End stops it at once.
                    MsgBox("入力されたプロキシ設定での接続が確認できません。" & vbCrLf & "終了します。", MsgBoxStyle.Critical)
                    Me.Close()
                    End
                End If
            Case -1
                MsgBox("インターネットへの接続が確認できませんでした。" & vbCrLf & "終了します。", MsgBoxStyle.Critical)
                Me.Close()
                End
        End Select

        'サーバーとDRAVIRIA導通の確認
        DRAVIRIA2TPCONNECT = SERVER_TPCONNECT()

        'バージョン表示（文字列) v.1.2.3 データ書き込み
        Dim ass = System.Reflection.Assembly.GetExecutingAssembly()
        Dim assVer As Version = ass.GetName().Version
        ' The full four-part version is shown, for example 1.5.0.6.
        LblVer.Text = assVer.ToString()

        'DLアプリケーションの再起動
        Try
            '上位バージョンがある場合はDLアプリを起動 ver.1.3.0
            If checkNewHDM350Exe(assVer) = True Then
                Dim param As String = "v=" & assVer.Major.ToString() & "." & assVer.Minor.ToString() & "." & assVer.Revision.ToString()
                If EnvSwitch <> _APP_ENV._HONBAN Then
                    ' Both the test and develop environments append " TST", so the launched
                    ' program can tell it is not in production.
                    param = param & " TST"
                End If
                If IO.File.Exists("HDM350Downloader.exe") Then
                    ' The updater is looked up relative to the current directory. After it starts,
                    ' this process ends at once.
                    System.Diagnostics.Process.Start("HDM350Downloader.exe", param)
                    Me.Close()
                    End
                Else
                    ' If the updater is missing, startup continues with the current version after
                    ' the message.
                    MsgBox("HDM350Downloader.exe が見つかりません")
                End If
            End If
        Catch ex As Exception
            ' Any exception during the version check or launch ends the application.
            MsgBox("サーバーからの応答がありません。" & vbCrLf & "終了します。", MsgBoxStyle.Exclamation)
            Me.Close()
            End
        End Try
        ' 必要dllファイル検査,ダウンロード ver.1.3.0
        Try
            Dim appPath As String = GetAppPath()
            Dim dllPath As String = Path.Combine(appPath, "ICSharpCode.SharpZipLib.dll")
            ' The library is fetched only when it is missing from the application folder. An
            ' existing file is never replaced or checked.
            If Not File.Exists(dllPath) Then
                Dim url As String = "https://downloads.example/hdm_bin/ICSharpCode.SharpZipLib.dll"
                Dim webReq As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(url), System.Net.HttpWebRequest)
                Using webRes As System.Net.HttpWebResponse = CType(webReq.GetResponse(), System.Net.HttpWebResponse), _
                    st As System.IO.Stream = webRes.GetResponseStream(), _
                    fs As New FileStream(dllPath, FileMode.Create, FileAccess.Write)
                    ' The response is copied in 1 KB blocks until Read returns 0, which marks the
                    ' end of the stream. Each Write uses readSize so a short final block is not
                    ' padded.
                    Dim buff As Byte() = New Byte(1023) {}
                    While True
                        Dim readSize As Integer = st.Read(buff, 0, buff.Length)
                        If (readSize = 0) Then
                            Exit While
                        End If
                        fs.Write(buff, 0, readSize)
                    End While
                End Using
            End If
        Catch ex As Exception
            '途中まで書き込んだdllは残さない
            File.Delete(Path.Combine(GetAppPath(), "ICSharpCode.SharpZipLib.dll"))
            ' A failed download only shows a warning, and startup carries on without the library.
            MsgBox("ICSharpCode.SharpZipLib.dll をダウンロードできません。", MsgBoxStyle.Exclamation)
        End Try



        '機器未接続時（Serialファイルの読込不可）はインストール状態の確認を行わない→要件変更
        Me.Show()
        ' DoEvents lets the form paint before the slower device and server steps that follow,
        ' because this code still runs inside Load.
        System.Windows.Forms.Application.DoEvents()

        '単体テスト時マウント済みならば、機器が接続されているものとする
        Select Case EnvSwitch
            ' In production the drive value is only shown for checking. Test and develop point it
            ' at the application folder, so a folder there stands in as the connected device.
            Case _APP_ENV._HONBAN
                ShowCheckDlg("USB_TPBOX_DRIVE=" & USB_TPBOX_DRIVE)
            Case _APP_ENV._TEST
                USB_TPBOX_DRIVE = My.Application.Info.DirectoryPath & "\"
            Case _APP_ENV._DEVELOP
                USB_TPBOX_DRIVE = My.Application.Info.DirectoryPath & "\"
            Case Else
                ShowCheckDlg("USB_TPBOX_DRIVE=" & USB_TPBOX_DRIVE)
        End Select

        ' A blank drive is looked up through WMI. A preset path is created if it does not exist,
        ' so later file reads under it do not fail on a missing folder.
        If USB_TPBOX_DRIVE.Trim = "" Then
            USB_TPBOX_DRIVE = usb_drive.getWMIDriveInfo()
        Else
            If Not Directory.Exists(USB_TPBOX_DRIVE) Then
                IO.Directory.CreateDirectory(USB_TPBOX_DRIVE)
            End If
        End If

        ShowCheckDlg("USB_TPBOX_DRIVE=" & USB_TPBOX_DRIVE)

        If USB_TPBOX_DRIVE.Trim() <> "" Then
            ' Status rises step by step: NO_ADD_TP once a drive exists, NO_REGIST_DRAVIRIA once
            ' the serial file is read, then whatever checkRegistInfo and getAppLimit decide.
            gUserStatus = _USER_STATUS.NO_ADD_TP

            'HD-PCツールから本体ソフトインストール完了後に作成されるファイル読み込み ver.1.3.0
            If getSerial() Then
                gUserStatus = _USER_STATUS.NO_REGIST_DRAVIRIA

                lblSerial.Text = HDM350Info.Serial
                lblPass.Text = HDM350Info.Pass


                'DRAVIRIA 2 各種情報取得
                '機器登録
                If checkMachineRegist() = False Then
                    Me.Close()
                    End
                End If
                'ユーザ情報の表示
                checkRegistInfo()

                If gUserStatus >= _USER_STATUS.NO_GET_LIMIT Then
                    'パートナー契約期間取得
                    If getAppLimit() Then
                        lblLimit.Text = gTpLimitInfo.START_DATE & " ～ " & gTpLimitInfo.END_DATE
                        lblWarantee.Text = " ～ " & gTpLimitInfo.WarranEndDate

                    Else
                        lblLimit.Text = "取得できません"
                        lblWarantee.Text = "取得できません"
                    End If

                    'APSステータス取得
                    If getAPSStatus() Then
                        lblOptEU.Text = gAPSStatusInfo.OptEuro
                        lblOptDPF.Text = gAPSStatusInfo.OptTruck
                        lblOptAIM.Text = gAPSStatusInfo.OptAiming
                    Else
                        lblOptEU.Text = "取得できません"
                        lblOptDPF.Text = "取得できません"
                        lblOptAIM.Text = "取得できません"
                    End If
                End If
            Else
                ' A drive without a readable serial file ends the app. With no drive at all, the
                ' app stays open with status NO_CONNECT and most buttons disabled.
                MsgBox("シリアル番号が取得できませんでした。", MsgBoxStyle.Exclamation)
                Me.Close()
                End
            End If
        Else
            MsgBox("機器の接続が確認できません。" & vbCrLf & "HDM350 をUSBケーブルでＰＣに接続してください。", MsgBoxStyle.Exclamation)
        End If

        UpdateUserStatusControl()

    End Sub

    '==============================================================================================================
    '
    ' Passファイルの読込
    '
    '==============================================================================================================
    Private Function getSerial()

        ' The file is read as key=value lines, with keys matched in any letter case. The function
        ' returns True once either a serial or a pass line is found, so it does not need both.
        getSerial = False
        Dim filePath As String = USB_TPBOX_DRIVE & "\" & "pass.ini"
        ShowCheckDlg(filePath & " 存在チェック：" & IO.File.Exists(filePath))

        Try
            If IO.File.Exists(filePath) Then
                '読み込むファイルのオープン
                Using sr As New System.IO.StreamReader( _
                    filePath, System.Text.Encoding.Default)
                    'すべて読み込んで出力する
                    Do While sr.Peek() >= 0
                        Dim pathStr = sr.ReadLine()
                        ShowCheckDlg(pathStr)
                        'Trim を複数回掛けないとせっかくの空トリムが効かない場合がある
                        pathStr = pathStr.Trim()
                        pathStr = pathStr.Trim(vbCr)
                        pathStr = pathStr.Trim(vbCrLf)
                        pathStr = pathStr.Trim(vbLf)
                        If pathStr <> "" Then

                            ' Only the text between the first and second "=" is kept. For example,
                            ' "serial=AB=1" stores "AB".
                            Dim strArray As String() = pathStr.Split("=")
                            ' A non-empty line with no "=" makes strArray(1) throw. The catch then
                            ' ends the read and keeps any values and result already set.
                            ShowCheckDlg(strArray(1))
                            Select Case strArray(0).ToLower()
                                Case "serial"
                                    HDM350Info.Serial = strArray(1)
                                    getSerial = True
                                Case "pass"
                                    HDM350Info.Pass = strArray(1)
                                    getSerial = True
                                Case Else

                            End Select
                        End If
                    Loop
                End Using
            End If

        Catch ex As Exception
            ShowCheckDlg("pass.iniが読み込みできません")
        End Try


    End Function

    '==============================================================================================================
    '
    ' 利用者情報の確認
    '
    '==============================================================================================================
    Private Sub checkRegistInfo()
        ' A fresh object replaces the old one first, so a failed lookup leaves the customer fields
        ' empty rather than stale.
        gCustomerInfo = New UserInfo
        Try
            If getUserInfoData(gCustomerInfo) Then
                ' Finding user data moves the status to NO_GET_LIMIT, which lets the caller go on
                ' to fetch the contract period. The button caption switches between edit and
                ' register to match.
                gUserStatus = _USER_STATUS.NO_GET_LIMIT
                lblCompany.Text = gCustomerInfo.ComName
                lblPhone.Text = gCustomerInfo.Tel
                lblBuyPlace.Text = gCustomerInfo.BuyPlace
                btn_CHANGEUSER.Text = "ユーザ情報" & vbCrLf & "編集"
            Else
                gUserStatus = _USER_STATUS.NO_REGIST_DRAVIRIA
                btn_CHANGEUSER.Text = "ユーザ情報" & vbCrLf & "登録"
            End If
        Catch ex As Exception
            MsgBox("サーバーからの応答がありません。" & vbCrLf & "終了します。", MsgBoxStyle.Exclamation)
            Me.Close()
            End
        End Try
    End Sub

    '==============================================================================================================
    '
    ' アプリケーション有効期限の取得(1.4.1)
    '
    '==============================================================================================================
    Private Function getAppLimit() As Boolean
        ' Online, or when NetStatus is 0 or higher, the server is queried. Otherwise limit.ini
        ' under wifi\dl on the device is read. Any failure ends in one more server query before
        ' the date check.
        getAppLimit = False

        Dim filePath As String = USB_TPBOX_DRIVE & "\" & "wifi\dl\limit.ini"
        gTpLimitInfo = New TP_LIMIT

        Try
            'NETStatus -1 !=0 →インターネット接続あり取得表示可能とする（サーバに応答がなくても）
            If NetStatus >= 0 Then
                '実際にリクエストをだして問い合わせる
                getAppLimit = checkLimitServer()
            Else
                If IO.Directory.Exists(USB_TPBOX_DRIVE & "\" & "wifi\dl\") = True Then
                    '情報ファイルの有無をチェックする
                    If IO.File.Exists(filePath) Then
                        '読み込むファイルのオープン
                        Dim sr As New System.IO.StreamReader( _
                            filePath, System.Text.Encoding.Default)
                        'すべて読み込んで出力する
                        Do While sr.Peek() >= 0
                            Dim pathStr = sr.ReadLine()
                            'Trim を複数回掛けないとせっかくの空トリムが効かない場合がある
                            pathStr = pathStr.Trim()
                            pathStr = pathStr.Trim(vbCr)
                            pathStr = pathStr.Trim(vbCrLf)
                            pathStr = pathStr.Trim(vbLf)
                            If pathStr <> "" Then

                                Dim strArray As String() = pathStr.Split("=")

                                Select Case strArray(0).ToLower()
                                    Case "start_date"
                                        ' Blank values are ignored, so a key with an empty value
                                        ' leaves the field at its default.
                                        If strArray(1).Trim <> "" Then
                                            gTpLimitInfo.StartDate = strArray(1)
                                        End If
                                    Case "end_date"
                                        If strArray(1).Trim <> "" Then
                                            gTpLimitInfo.EndDate = strArray(1)
                                        End If
                                    Case "warran_end_date" '1.5.6
                                        If strArray(1).Trim <> "" Then
                                            gTpLimitInfo.WarranEndDate = strArray(1)
                                        End If
                                    Case "opt_euro"
                                        If strArray(1).Trim <> "" Then
                                            ' An option flag is set only when the value equals
                                            ' TRUE in any letter case. Any other text leaves the
                                            ' flag unchanged.
                                            If UCase(strArray(1)) = "TRUE" Then
                                                gTpLimitInfo.OptEuro = True
                                            End If
                                        End If
                                    Case "opt_truck"
                                        If strArray(1).Trim <> "" Then
                                            If UCase(strArray(1)) = "TRUE" Then
                                                gTpLimitInfo.OptTruck = True
                                            End If
                                        End If

                                    Case Else

                                End Select
                            End If
                        Loop
                        '必要情報が揃っているか検査
                        If gTpLimitInfo.EndDate.Trim() <> "" And _
                            gTpLimitInfo.StartDate.Trim() <> "" And _
                            gTpLimitInfo.WarranEndDate.Trim() <> "" And _
                            Not IsNothing(gTpLimitInfo.OptEuro) And _
                            Not IsNothing(gTpLimitInfo.OptTruck) Then
                            getAppLimit = True
                        End If
                        sr.Close()
                    End If
                Else
                    ' When the folder does not exist, it is created and the server is asked
                    ' instead of reading a file.
                    IO.Directory.CreateDirectory(USB_TPBOX_DRIVE & "\" & "wifi\dl\")
                    getAppLimit = checkLimitServer()
                End If
            End If
            ' This second server query also runs after a failed online query, so one call to
            ' getAppLimit may contact the server twice.
            If Not getAppLimit Then
                getAppLimit = checkLimitServer()
            End If
        Catch ex As Exception
            ' One message covers both device read/write errors and network errors. The function
            ' then returns False.
            MsgBox(USB_TPBOX_DRIVE & "ドライブの読み書きができません。" & vbCrLf & "もしくは、インターネットへの接続ができません。", MsgBoxStyle.Exclamation)
        End Try

        If getAppLimit Then

            Try
                'End日付がまだ過ぎていない
                If DateTime.Compare(Date.Parse(gTpLimitInfo.EndDate), DateTime.Now) >= 0 Then
                    gUserStatus = _USER_STATUS.NORMAL
                Else
                    gUserStatus = _USER_STATUS.OUT_LIMIT
                End If
            Catch ex As Exception
                ' An EndDate that cannot be parsed turns the success into failure and resets the
                ' status to NO_GET_LIMIT.
                getAppLimit = False
                gUserStatus = _USER_STATUS.NO_GET_LIMIT
            End Try
        End If
    End Function

    '==============================================================================================================
    '
    ' APS端末ステータスの取得(1.4.6)
    '
    '==============================================================================================================
    Private Function getAPSStatus() As Boolean
        getAPSStatus = False


        ' The status object is replaced before the query, so a failure leaves every option text
        ' empty. That in turn enables all three option buttons in UpdateUserStatusControl.
        gAPSStatusInfo = New APSStatus
        Try

            'NETStatus -1 !=0 →インターネット接続あり取得表示可能とする（サーバに応答がなくても）
            If NetStatus >= 0 Then
                '実際にリクエストをだして問い合わせる
                If checkApsStatus() Then
                    getAPSStatus = True
                End If

            End If
            ' Whenever the first query fails or was skipped because NetStatus is negative,
            ' checkApsStatus runs again, so it is called once or twice.
            If Not getAPSStatus Then
                getAPSStatus = checkApsStatus()
            End If
        Catch ex As Exception
            ' An exception only shows a message, and the function returns False.
            MsgBox("インターネットへの接続ができません。", MsgBoxStyle.Exclamation)
        End Try

    End Function
End Class
