'AccForm.FormCheck's rules and InputCheck's branches
Imports System.Reflection

Module FormCheckTests
    ''' <summary>
    ''' A UserInfo that passes every rule; each case below changes exactly one field, so a failure
    ''' points at that rule alone.
    ''' </summary>
    Private Function Valid() As UserInfo
        Return New UserInfo With {.ComName = "株式会社テスト", .ComKana = "カブシキガイシャ テスト", .TantouName = "山田",
            .TantouKana = "ﾔﾏﾀﾞ", .Post = "100-0001", .PrefCd = "13", .City = "千代田区", .Tel = "0312345678", .Mail = "a.b@example.co.jp"}
    End Function

    'Each rule in order, with the message of the first that fails
    Public Sub FormCheckRefusesEachBadEntry()
        HDM350Info = New HDM350_INFO
        Dim acc As New AccForm()
        ' FormCheck is private, so it is found by reflection, and Invoke copies its ByRef message
        ' back into args(1).
        Dim check = GetType(AccForm).GetMethod("FormCheck", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' The empty key is the control case: an empty SecName must still pass. Limits are tested
        ' one over, such as 129 characters against 128 and ヤマダ plus 30 dashes (33) against 32, and
        ' 29 letters plus two spaces (31) shows that trailing spaces count against the
        ' 30-character limit.
        Dim cases As New Dictionary(Of String, Action(Of UserInfo)) From {
            {"", Sub(u) u.SecName = ""},
            {"会社名を入力してください。", Sub(u) u.ComName = "  "},
            {"会社名を128文字以下で入力してください。", Sub(u) u.ComName = New String("a"c, 129)},
            {"会社カナをカタカナで入力してください。", Sub(u) u.ComKana = "かぶしき"},
            {"部署を64文字以下で入力してください。", Sub(u) u.SecName = New String("a"c, 65)},
            {"担当者名カナを入力してください。", Sub(u) u.TantouKana = ""},
            {"担当者名カナを32文字以下で入力してください。", Sub(u) u.TantouKana = "ヤマダ" & New String("ー"c, 30)},
            {"郵便番号は000-0000の形式で入力してください。", Sub(u) u.Post = "1000001"},
            {"都道府県を選択してください。", Sub(u) u.PrefCd = ""},
            {"電話番号を正しく入力してください。", Sub(u) u.Tel = ""},
            {"FAX番号を正しく入力してください。", Sub(u) u.Fax = "03-1234"},
            {"メールアドレスを正しく入力してください。", Sub(u) u.Mail = "a@example"},
            {"購入場所を30文字以下で入力してください。", Sub(u) u.BuyPlace = New String("a"c, 29) & "  "}}
        For Each c In cases
            Dim ui = Valid()
            c.Value.Invoke(ui)
            Dim args = New Object() {ui, Nothing}
            ' True is expected only for the control case, so every other case must make FormCheck
            ' return False.
            Expect(c.Key = "", check.Invoke(acc, args), c.Key)
            ' The message must match exactly, so any change to a message's wording fails this
            ' test.
            Expect(c.Key, args(1))
        Next
        acc.Dispose()
    End Sub

    Public Sub InputCheckBranches()
        Expect(True, CheckZenKANA("テスト・ショウカイ"))
        Expect(False, CheckZenKANA("ﾃｽﾄ"))
        Expect(True, CheckHanKANA("ﾃｽﾄ ｼｮｳｶｲ"))
        Expect(False, CheckHanKANA("テスト"))
        Expect(False, CheckPOST("100-00012"))
        Expect(True, CheckPhoneNumber("03-1234-5678"))
        Expect(False, CheckPhoneNumber("03-1234-5678-9"))
        Expect(False, CheckMailAddress("a b@example.jp"))
        ' Each checker must reject "" because every pattern needs at least one character.
        For Each check In New Func(Of String, Boolean)() {AddressOf CheckZenKANA, AddressOf CheckHanKANA, AddressOf CheckPOST, AddressOf CheckPhoneNumber, AddressOf CheckMailAddress}
            Expect(False, check(""), "empty")
        Next
    End Sub
End Module
