'==============================================================================================================
'
' データクラス
'
'==============================================================================================================

'ユーザ情報
Public Class UserInfo
    ''' <summary>
    ''' Field names double as JSON keys, since RegistUserInfo sends them through JObject.FromObject
    ''' and getUserInfoData fills them with PopulateObject, so renaming one breaks the exchange.
    ''' </summary>
    Public SerialNo As String = ""
    Public ComName As String = ""
    Public ComKana As String = ""
    Public SecName As String = ""
    Public TantouName As String = ""
    Public TantouKana As String = ""
    Public Post As String = ""
    Public PrefCd As String = ""
    Public PrefNm As String = ""
    Public City As String = ""
    Public Tel As String = ""
    Public Fax As String = ""
    Public Mail As String = ""
    Public BuyPlace As String = ""
    Public M02AgreeYmd As String = ""
    Public Question1 As String = ""
    Public Answer1 As String = ""
    Public Question2 As String = ""
    Public Answer2 As String = ""

    ''' <summary>
    ''' Copies all 19 fields one by one, so a field added to the class must be added here or copies
    ''' will keep its old value; a src of Nothing throws.
    ''' </summary>
    Public Sub copyFrom(ByVal src As UserInfo)
        SerialNo = src.SerialNo
        ComName = src.ComName
        ComKana = src.ComKana
        SecName = src.SecName
        TantouName = src.TantouName
        TantouKana = src.TantouKana
        Post = src.Post
        PrefCd = src.PrefCd
        PrefNm = src.PrefNm
        City = src.City
        Tel = src.Tel
        Fax = src.Fax
        Mail = src.Mail
        BuyPlace = src.BuyPlace
        M02AgreeYmd = src.M02AgreeYmd
        Question1 = src.Question1
        Answer1 = src.Answer1
        Question2 = src.Question2
        Answer2 = src.Answer2
    End Sub
End Class

'都道府県マスタ(ComboBox の項目: 名称を表示)
Public Class m04_pref
    Public Id As String = ""
    Public Name As String = ""

    ''' <summary>
    ''' The ComboBox shows ToString, so Name is what appears while Id stays with the selected item.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Name
    End Function
End Class

'機器のシリアルとパスワード(pass.ini)
Public Class HDM350_INFO
    ''' <summary>
    ''' Serial goes into each request built by SerialRequest, while Pass is sent only by
    ''' checkMachineRegist.
    ''' </summary>
    Public Serial As String = ""
    Public Pass As String = ""
End Class

'使用期限・保証期限(START_DATE, END_DATE は StartDate, EndDate の別名)
Public Class TP_LIMIT
    ''' <summary>
    ''' Filled in place by checkLimitServer through PopulateObject, so these names must match the
    ''' keys of the server's limit object, and gTpLimitInfo must already exist; dates stay as the
    ''' strings received.
    ''' </summary>
    Public StartDate As String = ""
    Public EndDate As String = ""
    Public WarranEndDate As String = ""
    Public OptEuro As Boolean = False
    Public OptTruck As Boolean = False

    ''' <summary>
    ''' Get-only, so populating from JSON never writes them and they always mirror StartDate and
    ''' EndDate.
    ''' </summary>
    Public ReadOnly Property START_DATE As String
        Get
            Return StartDate
        End Get
    End Property

    Public ReadOnly Property END_DATE As String
        Get
            Return EndDate
        End Get
    End Property
End Class

'APS端末のオプション状態
Public Class APSStatus
    ''' <summary>
    ''' Kept as strings, so whatever text the server sends, an empty string included, is stored
    ''' unchanged.
    ''' </summary>
    Public OptEuro As String = ""
    Public OptTruck As String = ""
    Public OptAiming As String = ""
End Class

'機器登録の結果
Public Class m01_machine
    ''' <summary>
    ''' Created by checkMachineRegist with ToObject from the reply's machine object.
    ''' </summary>
    Public Serial As String = ""
    Public RegistYmd As String = ""
End Class

'利用者
Public Class m02_user
End Class
