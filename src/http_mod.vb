Imports System.Net
Imports Newtonsoft.Json.Linq

'==============================================================================================================
'
' サーバー(DRAVIRIA_SERVER)との通信
'
'==============================================================================================================
Module http_mod

    'APIへ JSON を送り、JSON の応答を返す(応答がない場合は例外)
    Private Function PostServer(ByVal api As String, ByVal req As JObject) As JObject
        ' Each API call goes through here: the request JSON is posted as UTF-8 to DRAVIRIA_SERVER
        ' plus the API name, and the reply is parsed as a JObject. HTTP errors and replies that
        ' are not a JSON object throw, and callers either catch them or let them reach the form.
        Using wc As New WebClient()
            wc.Encoding = System.Text.Encoding.UTF8
            wc.Headers(HttpRequestHeader.ContentType) = "application/json"
            Return JObject.Parse(wc.UploadString(DRAVIRIA_SERVER & api, req.ToString()))
        End Using
    End Function

    '機器のシリアルを付けた要求
    Private Function SerialRequest() As JObject
        ' HDM350Info must be set first; this is the start of each request that names the machine.
        Return New JObject(New JProperty("serial", HDM350Info.Serial))
    End Function

    'シリアルを付けて問い合わせ、応答の key の内容を target へ入れる(result が False の場合 False)
    Private Function GetInto(ByVal api As String, ByVal key As String, ByVal target As Object) As Boolean
        Dim res = PostServer(api, SerialRequest())
        ' A reply with no result key throws here rather than returning False.
        If Not res("result").Value(Of Boolean)() Then Return False
        ' PopulateObject writes into the existing object, so target must not be Nothing and keys
        ' absent from the reply keep their earlier values; a limit object holding only EndDate
        ' updates EndDate and keeps the old StartDate.
        Newtonsoft.Json.JsonConvert.PopulateObject(res(key).ToString(), target)
        Return True
    End Function

    '==========================================================================================================
    ' インターネット接続の確認 0:接続あり 2:プロキシ認証が必要 -1:接続なし
    '==========================================================================================================
    Public Function checkWebConnect() As Integer
        Try
            ' Any successful response from DocRoot counts as connected, and exceptions other than
            ' WebException are not caught here.
            WebRequest.Create(DocRoot).GetResponse().Close()
            Return 0
        Catch ex As WebException
            ' No response at all (name lookup failure, refused connection, timeout) gives -1, a
            ' 407 asks for proxy credentials, and any other HTTP error still proves the network is
            ' reachable, so a 404 gives 0.
            Dim res = TryCast(ex.Response, HttpWebResponse)
            If res Is Nothing Then Return -1
            If res.StatusCode = HttpStatusCode.ProxyAuthenticationRequired Then Return 2
            Return 0
        End Try
    End Function

    '入力されたプロキシ認証情報で接続を確認する(以降の通信もこの認証情報を使う)
    Public Function checkProxyInfo() As Boolean
        ' DefaultWebProxy is process-wide, so these credentials also apply to later WebRequest and
        ' WebClient traffic through the default proxy.
        If ProxyUser = "" Then
            WebRequest.DefaultWebProxy.Credentials = CredentialCache.DefaultNetworkCredentials
        Else
            WebRequest.DefaultWebProxy.Credentials = New NetworkCredential(ProxyUser, ProxyPass)
        End If
        ' Only a retry that gives 0 succeeds; a second 407 (2) and no connection (-1) both give
        ' False.
        Return checkWebConnect() = 0
    End Function

    'サーバーの応答確認
    Public Function SERVER_TPCONNECT() As Boolean
        Try
            ' Unlike checkWebConnect, an HTTP error status throws from GetResponse and gives
            ' False, so only a successful reply counts.
            WebRequest.Create(DRAVIRIA_SERVER).GetResponse().Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    'サーバーに上位バージョンがあるか
    Public Function checkNewHDM350Exe(ByVal ver As Version) As Boolean
        Dim res = PostServer("version", New JObject())
        Return New Version(res("version").ToString()) > ver
    End Function

    '機器登録
    Public Function checkMachineRegist() As Boolean
        ' Unlike the other calls it handles its own failures: a refusal shows the server's
        ' message, any exception shows the no-response message, and both return False.
        Dim req = SerialRequest()
        req("pass") = HDM350Info.Pass
        Try
            Dim res = PostServer("machine_regist", req)
            If Not res("result").Value(Of Boolean)() Then
                MsgBox(res("message").ToString(), MsgBoxStyle.Exclamation)
                Return False
            End If
            ' gMachineInfo is replaced only on success, so a failure leaves the previous value.
            gMachineInfo = res("machine").ToObject(Of m01_machine)()
            Return True
        Catch ex As Exception
            MsgBox("サーバーからの応答がありません。" & vbCrLf & "終了します。", MsgBoxStyle.Exclamation)
            Return False
        End Try
    End Function

    'ユーザ情報の取得(登録がない場合 False)
    Public Function getUserInfoData(ByVal ui As UserInfo) As Boolean
        Return GetInto("user_info", "user", ui)
    End Function

    'ユーザ情報の登録
    Public Function RegistUserInfo(ByVal ui As UserInfo, ByVal mailFlag As Boolean) As Boolean
        Dim req = SerialRequest()
        req("user") = JObject.FromObject(ui)
        req("mail") = mailFlag
        Return PostServer("user_regist", req)("result").Value(Of Boolean)()
    End Function

    '都道府県マスタの取得
    Public Function getPrefMaster(ByVal list As ArrayList) As Boolean
        ' Appends to the caller's list without clearing it, so a second call duplicates entries
        ' and True then only means the list is non-empty; a reply without prefs throws.
        For Each pref In PostServer("pref", New JObject())("prefs")
            list.Add(pref.ToObject(Of m04_pref)())
        Next
        Return list.Count > 0
    End Function

    '使用期限・保証期限の取得
    Public Function checkLimitServer() As Boolean
        Return GetInto("limit", "limit", gTpLimitInfo)
    End Function

    'APS端末のオプション状態の取得
    Public Function checkApsStatus() As Boolean
        Return GetInto("aps_status", "status", gAPSStatusInfo)
    End Function

    '更新ファイル一覧の取得(tpFirm: タブレットファーム)
    Public Function getDLFileList(ByVal tpFirm As Boolean) As List(Of String)
        Dim req = SerialRequest()
        req("firm") = tpFirm
        ' The names come back in the server's order, and DLForm downloads them in that order.
        Return PostServer("dl_list", req)("files").ToObject(Of List(Of String))()
    End Function

    '更新ファイルのダウンロード
    Public Sub downloadDLFile(ByVal tpFirm As Boolean, ByVal fileName As String, ByVal savePath As String)
        Using wc As New WebClient()
            ' The segment is firm or hdm by the flag, as in base + "dl/firm/tp_firm.zip"; an HTTP
            ' error throws to the caller.
            wc.DownloadFile(DRAVIRIA_SERVER & "dl/" & If(tpFirm, "firm", "hdm") & "/" & fileName, savePath)
        End Using
    End Sub

    'パスワードカードの登録(使用期限の延長) 結果のメッセージを msg に返す
    Public Function registPassCard(ByVal cardNo As String, ByRef msg As String) As Boolean
        Dim req = SerialRequest()
        req("card") = cardNo
        Dim res = PostServer("passcard", req)
        msg = res("message").ToString()
        Return res("result").Value(Of Boolean)()
    End Function

    'オプションソフトの追加申込
    Public Function applyOption(ByVal optType As String) As Boolean
        Dim req = SerialRequest()
        ' Sends the option's name, such as "DPF" from AddOptForm.
        req("opt") = optType
        Return PostServer("opt_apply", req)("result").Value(Of Boolean)()
    End Function
End Module
