Imports System.Text.RegularExpressions

'==============================================================================================================
'
' 入力チェック(空文字はすべて False)
'
'==============================================================================================================
Module InputCheck
    '全角カタカナ(長音・中点・空白を含む)
    Public Function CheckZenKANA(ByVal str As String) As Boolean
        ' U+30A0 to U+30FF is the katakana block with the middle dot and prolonged sound mark,
        ' plus ideographic and ASCII spaces; "テスト・ショウカイ" passes, "ﾃｽﾄ" fails.
        Return Regex.IsMatch(str, "^[\u30A0-\u30FF\u3000 ]+$")
    End Function

    '半角カタカナ(空白を含む)
    Public Function CheckHanKANA(ByVal str As String) As Boolean
        ' U+FF65 to U+FF9F covers half-width katakana with its voicing marks.
        Return Regex.IsMatch(str, "^[\uFF65-\uFF9F ]+$")
    End Function

    '郵便番号 000-0000
    Public Function CheckPOST(ByVal str As String) As Boolean
        Return Regex.IsMatch(str, "^[0-9]{3}-[0-9]{4}$")
    End Function

    '電話番号(ハイフン区切り、またはハイフンなし 10～11桁)
    Public Function CheckPhoneNumber(ByVal str As String) As Boolean
        ' Either hyphenated groups after a leading 0, such as 03-1234-5678, or a 0 followed by 9
        ' or 10 digits; a fourth group fails.
        Return Regex.IsMatch(str, "^0[0-9]{1,4}-[0-9]{1,4}-[0-9]{3,4}$|^0[0-9]{9,10}$")
    End Function

    'メールアドレス
    Public Function CheckMailAddress(ByVal str As String) As Boolean
        Return Regex.IsMatch(str, "^[A-Za-z0-9._+-]+@[A-Za-z0-9-]+(\.[A-Za-z0-9-]+)+$")
    End Function
End Module
