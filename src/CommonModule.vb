Imports System.Configuration

'==============================================================================================================
'
' アプリケーション共通の値とヘルパー
'
'==============================================================================================================
Module CommonModule
    '利用者の状態(値が大きいほど登録が進んでいる: NO_GET_LIMIT 以上は登録済み)
    Public Enum _USER_STATUS
        NO_CONNECT = -1 '機器接続なし
        NO_ADD_TP = 0 'TPｱﾄﾞｵﾝなし
        NO_REGIST_DRAVIRIA = 1 'ユーザ情報(ASP)へ登録がない
        ''' <summary>
        ''' Shares the value 1 with NO_REGIST_DRAVIRIA, so the two compare equal and a test for one
        ''' also matches the other.
        ''' </summary>
        UNINITIALIZED = 1 '初回アクティベート前
        NO_GET_LIMIT = 2 'ユーザ情報はあるが、Limit取得できていない
        OUT_LIMIT = 3 'パートナー契約期間が過ぎている
        NORMAL = 4
    End Enum

    '接続先の環境
    Public Enum _APP_ENV
        _HONBAN
        _TEST
        _DEVELOP
    End Enum

    ''' <summary>
    ''' Starts at NO_CONNECT (-1), the lowest status, so no registered state is assumed until
    ''' something sets it.
    ''' </summary>
    Public gUserStatus As _USER_STATUS = _USER_STATUS.NO_CONNECT
    Public gNotifyFlag As Boolean = False
    ''' <summary>
    ''' DLForm uses gExecute as its running flag and gExit as a cancel request: the cancel button
    ''' sets gExit only while gExecute is True, and the download loop checks gExit before each file.
    ''' </summary>
    Public gExecute As Boolean = False
    Public gExit As Boolean = False

    '接続先は設定ファイル(App.config)から
    Public EnvSwitch As _APP_ENV = If(ConfigurationManager.AppSettings("EnvSwitch") Is Nothing, _APP_ENV._HONBAN, [Enum].Parse(GetType(_APP_ENV), ConfigurationManager.AppSettings("EnvSwitch")))
    Public HonRoot As String = ConfigurationManager.AppSettings("HonRoot")
    Public TSTRoot As String = ConfigurationManager.AppSettings("TSTRoot")
    Public DevRoot As String = ConfigurationManager.AppSettings("DevRoot")
    Public DocRoot As String = ""
    ''' <summary>
    ''' http_mod builds each request URL as this value plus an API name, so it must hold an absolute
    ''' base ending in a slash (base + "version") before any server call.
    ''' </summary>
    Public DRAVIRIA_SERVER As String = ""
    Public HDM350_MANUAL_PDF As String = ""

    Public gMachineInfo As m01_machine
    Public gUserInfo As m02_user
    Public gCustomerInfo As UserInfo
    Public HDM350Info As HDM350_INFO
    Public gTpLimitInfo As TP_LIMIT
    Public gAPSStatusInfo As APSStatus

    'インターネット接続状態(checkWebConnect の結果)
    Public NetStatus As Integer = 0
    ''' <summary>
    ''' Filled by ProxyAuth; an empty user makes checkProxyInfo fall back to the default network
    ''' credentials.
    ''' </summary>
    Public ProxyUser As String = ""
    Public ProxyPass As String = ""
    'サーバーとDRAVIRIAの導通
    Public DRAVIRIA2TPCONNECT As Boolean = False
    '機器のドライブ(未接続は "")
    Public USB_TPBOX_DRIVE As String = ""

    'プログラムのフォルダ
    Public Function GetAppPath() As String
        ' This is the folder of the built assembly, not the working directory that DLForm's
        ' relative log path uses.
        Return IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)
    End Function

    '確認用メッセージ(通知フラグ ON の時のみ表示)
    Public Sub ShowCheckDlg(ByVal msg As String)
        If gNotifyFlag Then
            MsgBox(msg, MsgBoxStyle.Information)
        End If
    End Sub
End Module
