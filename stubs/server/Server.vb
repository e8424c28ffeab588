'Stand-in for the maker's server (the document root and DRAVIRIA_SERVER, DocRoot & "hdm350/"): a small
'HTTP server on HttpListener, bound to localhost, that answers http_mod's calls on what it is sent and keeps
'what is registered while it runs. Its files (update sets, manual) lie under data/, served by their path.
'The licence side (usage limit, password card) always refuses; billing (option status) answers unpaid.
'Start: mono HDM350Server.exe [prefix, default http://localhost:8350/]
'With ProxyAuthorization set (by a test in its process) it also stands in for a proxy that asks for
'credentials (407) until they are sent.
Imports System.Net
Imports Newtonsoft.Json.Linq

''' <summary>
''' Start reads server.json into Data, starts the listener and hands it to a background thread that
''' takes one request at a time until GetContext throws, turning any exception from Handle into a
''' 500. Handle first applies the proxy check, then sends POSTs under /hdm350/ to Api with the name
''' after that prefix ("/hdm350/dl_list" gives "dl_list"), serves other paths as files under
''' DataDir, and answers 404 otherwise. Machines, Users and Applications are kept only in memory,
''' shared between the serving thread and callers.
''' </summary>
Public Module Server
    Public DataDir As String
    Public Data As JObject
    'プロキシとして要求する認証ヘッダ("" は要求しない)
    Public ProxyAuthorization As String = ""
    Private ReadOnly Machines As New Dictionary(Of String, String)
    Private ReadOnly Users As New Dictionary(Of String, JObject)
    Public ReadOnly Applications As New List(Of String)

    Sub Main(ByVal args As String())
        Dim prefix = If(args.Length > 0, args(0), "http://localhost:8350/")
        Start(prefix, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data"))
        Console.WriteLine("HDM350 server stand-in on " & prefix)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    Public Function Start(ByVal prefix As String, ByVal dir As String) As HttpListener
        DataDir = dir
        Data = JObject.Parse(File.ReadAllText(Path.Combine(dir, "server.json")))
        Dim listener As New HttpListener()
        listener.Prefixes.Add(prefix)
        listener.Start()
        Dim t As New Threading.Thread(Sub() Serve(listener))
        t.IsBackground = True
        t.Start()
        Return listener
    End Function

    Private Sub Serve(ByVal listener As HttpListener)
        While listener.IsListening
            Dim ctx As HttpListenerContext
            Try
                ctx = listener.GetContext()
            Catch ex As HttpListenerException
                Return
            End Try
            Try
                Handle(ctx.Request, ctx.Response)
            Catch ex As Exception
                Console.WriteLine(ex.ToString())
                ctx.Response.StatusCode = 500
            End Try
            ctx.Response.Close()
        End While
    End Sub

    Private Sub Handle(ByVal req As HttpListenerRequest, ByVal res As HttpListenerResponse)
        If ProxyAuthorization <> "" AndAlso req.Headers("Proxy-Authorization") <> ProxyAuthorization Then
            res.StatusCode = 407
            res.AddHeader("Proxy-Authenticate", "Basic realm=""proxy""")
            Return
        End If
        Dim urlPath = req.Url.AbsolutePath
        Dim body As Byte()
        If req.HttpMethod = "POST" AndAlso urlPath.StartsWith("/hdm350/") Then
            Dim json = JObject.Parse(New StreamReader(req.InputStream, Text.Encoding.UTF8).ReadToEnd())
            body = Text.Encoding.UTF8.GetBytes(Api(urlPath.Substring(8), json).ToString())
            res.ContentType = "application/json; charset=utf-8"
        ElseIf File.Exists(DataDir & urlPath) Then
            body = File.ReadAllBytes(DataDir & urlPath)
        ElseIf urlPath = "/" OrElse urlPath = "/hdm350/" Then
            body = Text.Encoding.UTF8.GetBytes("OK")
        Else
            res.StatusCode = 404
            Return
        End If
        res.OutputStream.Write(body, 0, body.Length)
    End Sub

    Private Function Result(ByVal ok As Boolean, Optional ByVal message As String = "") As JObject
        Return New JObject(New JProperty("result", ok), New JProperty("message", message))
    End Function

    Private Function Api(ByVal name As String, ByVal req As JObject) As JObject
        Dim serial = CStr(req("serial"))
        Dim res As JObject
        Select Case name
            Case "version"
                Return New JObject(New JProperty("version", Data("version")))
            Case "pref"
                Return New JObject(New JProperty("prefs", Data("prefs")))
            Case "machine_regist"
                If String.IsNullOrEmpty(serial) Then Return Result(False, "シリアル番号がありません。")
                If Machines.ContainsKey(serial) AndAlso Machines(serial) <> CStr(req("pass")) Then
                    Return Result(False, "この機器は別のパスワードで登録されています。")
                End If
                Machines(serial) = CStr(req("pass"))
                res = Result(True)
                res("machine") = New JObject(New JProperty("Serial", serial), New JProperty("RegistYmd", Date.Today.ToString("yyyy/MM/dd")))
                Return res
            Case "user_info"
                If Not Users.ContainsKey(serial) Then Return Result(False)
                res = Result(True)
                res("user") = Users(serial)
                Return res
            Case "user_regist"
                If Not Machines.ContainsKey(serial) Then Return Result(False, "機器が登録されていません。")
                Dim user = CType(req("user"), JObject)
                Dim old As JObject = Nothing
                If Users.TryGetValue(serial, old) Then
                    '同意日は最初の登録日、アンケートは送られた時のみ更新
                    user("M02AgreeYmd") = old("M02AgreeYmd")
                    If CStr(user("Question1")) = "" Then
                        For Each key In {"Question1", "Answer1", "Question2", "Answer2"}
                            user(key) = old(key)
                        Next
                    End If
                Else
                    user("M02AgreeYmd") = Date.Today.ToString("yyyy/MM/dd")
                End If
                Users(serial) = user
                If CBool(req("mail")) Then
                    Console.WriteLine("registration mail to " & CStr(user("Mail")) & ": " & CStr(user("ComName")) & " " & serial)
                End If
                Return Result(True)
            Case "limit"
                Return Result(False, "使用期限を取得できません。")
            Case "passcard"
                Return Result(False, "パスワードカードを登録できません。")
            Case "aps_status"
                res = Result(True)
                res("status") = New JObject(New JProperty("OptEuro", ""), New JProperty("OptTruck", ""), New JProperty("OptAiming", ""))
                Return res
            Case "opt_apply"
                Applications.Add(serial & " " & CStr(req("opt")))
                Console.WriteLine("option application: " & serial & " " & CStr(req("opt")))
                Return Result(True)
            Case "dl_list"
                Dim dir = Path.Combine(DataDir, "hdm350", "dl", If(CBool(req("firm")), "firm", "hdm"))
                Return New JObject(New JProperty("files", New JArray(Directory.GetFiles(dir).Select(AddressOf Path.GetFileName).OrderBy(Function(f) f))))
            Case Else
                Return Result(False, "unknown: " & name)
        End Select
    End Function
End Module
